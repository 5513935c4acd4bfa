Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    Partial Public Class pIns_Reference_ArticleDataTable
        Inherits Global.System.Data.TypedTableBase(Of pIns_Reference_ArticleRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewpIns_Reference_ArticleRow() As pIns_Reference_ArticleRow
            Return CType(Me.NewRow,pIns_Reference_ArticleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New pIns_Reference_ArticleRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(pIns_Reference_ArticleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.pIns_Reference_ArticleRowChangedEvent) Is Nothing) Then
                RaiseEvent pIns_Reference_ArticleRowChanged(Me, New pIns_Reference_ArticleRowChangeEvent(CType(e.Row,pIns_Reference_ArticleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.pIns_Reference_ArticleRowChangingEvent) Is Nothing) Then
                RaiseEvent pIns_Reference_ArticleRowChanging(Me, New pIns_Reference_ArticleRowChangeEvent(CType(e.Row,pIns_Reference_ArticleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.pIns_Reference_ArticleRowDeletedEvent) Is Nothing) Then
                RaiseEvent pIns_Reference_ArticleRowDeleted(Me, New pIns_Reference_ArticleRowChangeEvent(CType(e.Row,pIns_Reference_ArticleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.pIns_Reference_ArticleRowDeletingEvent) Is Nothing) Then
                RaiseEvent pIns_Reference_ArticleRowDeleting(Me, New pIns_Reference_ArticleRowChangeEvent(CType(e.Row,pIns_Reference_ArticleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovepIns_Reference_ArticleRow(ByVal row As pIns_Reference_ArticleRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsPinsert = New DsPinsert()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "pIns_Reference_ArticleDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class pIns_Opt_MaterielDataTable
        Inherits Global.System.Data.TypedTableBase(Of pIns_Opt_MaterielRow)
        
        Private columnCFC As Global.System.Data.DataColumn
        
        Private columnMateriel As Global.System.Data.DataColumn
        
        Private columnInsLayerName As Global.System.Data.DataColumn
        
        Private columnIsSoudure As Global.System.Data.DataColumn
        
        Private columnOptTriListInsert As Global.System.Data.DataColumn
        
        Private columnInsToLayer As Global.System.Data.DataColumn
        
        Private columnOptRotate As Global.System.Data.DataColumn
        
        Private columnOptMirror As Global.System.Data.DataColumn
        
        Private columnOptMove As Global.System.Data.DataColumn
        
        Private columnOptMoveRef As Global.System.Data.DataColumn
        
        Private columnOptExplode As Global.System.Data.DataColumn
        
        Private columnXRef As Global.System.Data.DataColumn
        
        Private columnYRef As Global.System.Data.DataColumn
        
        Private columnOSMODE As Global.System.Data.DataColumn
        
        Private columnAUTOSNAP As Global.System.Data.DataColumn
        
        Private columnPOLARANG As Global.System.Data.DataColumn
        
        Private columnPOLARMODE As Global.System.Data.DataColumn
        
        Private columnOSNAPCOORD As Global.System.Data.DataColumn
        
        Private columnAcOsmode As Global.System.Data.DataColumn
        
        Private columnAcPTSmode As Global.System.Data.DataColumn
        
        Private columnAcPolarAng As Global.System.Data.DataColumn
        
        Private columnFolderPath As Global.System.Data.DataColumn
        
        Private columnInsItemUse As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "pIns_Opt_Materiel"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MaterielColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMateriel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InsLayerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsLayerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IsSoudureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsSoudure
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OptTriListInsertColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptTriListInsert
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InsToLayerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsToLayer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OptRotateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptRotate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OptMirrorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptMirror
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OptMoveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptMove
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OptMoveRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptMoveRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OptExplodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptExplode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property XRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property YRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OSMODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOSMODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AUTOSNAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTOSNAP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property POLARANGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOLARANG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property POLARMODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOLARMODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OSNAPCOORDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOSNAPCOORD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AcOsmodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcOsmode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AcPTSmodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcPTSmode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AcPolarAngColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcPolarAng
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FolderPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFolderPath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InsItemUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsItemUse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As pIns_Opt_MaterielRow
            Get
                Return CType(Me.Rows(index),pIns_Opt_MaterielRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_MaterielRowChanging As pIns_Opt_MaterielRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_MaterielRowChanged As pIns_Opt_MaterielRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_MaterielRowDeleting As pIns_Opt_MaterielRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_MaterielRowDeleted As pIns_Opt_MaterielRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddpIns_Opt_MaterielRow(ByVal row As pIns_Opt_MaterielRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddpIns_Opt_MaterielRow( _
                    ByVal CFC As String,  _
                    ByVal Materiel As String,  _
                    ByVal InsItemName As String,  _
                    ByVal IsSoudure As Boolean,  _
                    ByVal OptTriListInsert As Short,  _
                    ByVal InsToLayer As Boolean,  _
                    ByVal OptRotate As Boolean,  _
                    ByVal OptMirror As Boolean,  _
                    ByVal OptMove As Boolean,  _
                    ByVal OptMoveRef As Boolean,  _
                    ByVal OptExplode As Boolean,  _
                    ByVal XRef As Double,  _
                    ByVal YRef As Double,  _
                    ByVal OSMODE As Integer,  _
                    ByVal AUTOSNAP As Short,  _
                    ByVal POLARANG As Double,  _
                    ByVal POLARMODE As Short,  _
                    ByVal OSNAPCOORD As Short,  _
                    ByVal AcOsmode As Boolean,  _
                    ByVal AcPTSmode As Boolean,  _
                    ByVal AcPolarAng As Boolean,  _
                    ByVal FolderPath As String,  _
                    ByVal InsItemUse As Integer) As pIns_Opt_MaterielRow
            Dim rowpIns_Opt_MaterielRow As pIns_Opt_MaterielRow = CType(Me.NewRow,pIns_Opt_MaterielRow)
            Dim columnValuesArray() As Object = New Object() {CFC, Materiel, InsItemName, IsSoudure, OptTriListInsert, InsToLayer, OptRotate, OptMirror, OptMove, OptMoveRef, OptExplode, XRef, YRef, OSMODE, AUTOSNAP, POLARANG, POLARMODE, OSNAPCOORD, AcOsmode, AcPTSmode, AcPolarAng, FolderPath, InsItemUse}
            rowpIns_Opt_MaterielRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowpIns_Opt_MaterielRow)
            Return rowpIns_Opt_MaterielRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByCFCMateriel(ByVal CFC As String, ByVal Materiel As String) As pIns_Opt_MaterielRow
            Return CType(Me.Rows.Find(New Object() {CFC, Materiel}),pIns_Opt_MaterielRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As pIns_Opt_MaterielDataTable = CType(MyBase.Clone,pIns_Opt_MaterielDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New pIns_Opt_MaterielDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCFC = MyBase.Columns("CFC")
            Me.columnMateriel = MyBase.Columns("Materiel")
            Me.columnInsLayerName = MyBase.Columns("InsItemName")
            Me.columnIsSoudure = MyBase.Columns("IsSoudure")
            Me.columnOptTriListInsert = MyBase.Columns("OptTriListInsert")
            Me.columnInsToLayer = MyBase.Columns("InsToLayer")
            Me.columnOptRotate = MyBase.Columns("OptRotate")
            Me.columnOptMirror = MyBase.Columns("OptMirror")
            Me.columnOptMove = MyBase.Columns("OptMove")
            Me.columnOptMoveRef = MyBase.Columns("OptMoveRef")
            Me.columnOptExplode = MyBase.Columns("OptExplode")
            Me.columnXRef = MyBase.Columns("XRef")
            Me.columnYRef = MyBase.Columns("YRef")
            Me.columnOSMODE = MyBase.Columns("OSMODE")
            Me.columnAUTOSNAP = MyBase.Columns("AUTOSNAP")
            Me.columnPOLARANG = MyBase.Columns("POLARANG")
            Me.columnPOLARMODE = MyBase.Columns("POLARMODE")
            Me.columnOSNAPCOORD = MyBase.Columns("OSNAPCOORD")
            Me.columnAcOsmode = MyBase.Columns("AcOsmode")
            Me.columnAcPTSmode = MyBase.Columns("AcPTSmode")
            Me.columnAcPolarAng = MyBase.Columns("AcPolarAng")
            Me.columnFolderPath = MyBase.Columns("FolderPath")
            Me.columnInsItemUse = MyBase.Columns("InsItemUse")
        End Sub
        
    End Class
    
End Class
