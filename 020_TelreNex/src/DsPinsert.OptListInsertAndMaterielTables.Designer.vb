Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    Partial Public Class pIns_Opt_ListInsertDataTable
        Inherits Global.System.Data.TypedTableBase(Of pIns_Opt_ListInsertRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnFolderPath = New Global.System.Data.DataColumn("FolderPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFolderPath)
            Me.columnDwgName = New Global.System.Data.DataColumn("DwgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDwgName)
            Me.columnInsToLayer = New Global.System.Data.DataColumn("InsToLayer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsToLayer)
            Me.columnInsLayerName = New Global.System.Data.DataColumn("InsItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "InsLayerNameColumn")
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnInsLayerName")
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_UserColumnName", "InsItemName")
            MyBase.Columns.Add(Me.columnInsLayerName)
            Me.columnDynBlockName = New Global.System.Data.DataColumn("DynBlockName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDynBlockName)
            Me.columnIsSoudure = New Global.System.Data.DataColumn("IsSoudure", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSoudure)
            Me.columnIsDynamic = New Global.System.Data.DataColumn("IsDynamic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDynamic)
            Me.columnOptRotate = New Global.System.Data.DataColumn("OptRotate", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptRotate)
            Me.columnOptMirror = New Global.System.Data.DataColumn("OptMirror", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptMirror)
            Me.columnOptMove = New Global.System.Data.DataColumn("OptMove", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptMove)
            Me.columnOptMoveRef = New Global.System.Data.DataColumn("OptMoveRef", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptMoveRef)
            Me.columnOptExplode = New Global.System.Data.DataColumn("OptExplode", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptExplode)
            Me.columnXRef = New Global.System.Data.DataColumn("XRef", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXRef)
            Me.columnYRef = New Global.System.Data.DataColumn("YRef", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYRef)
            Me.columnOSMODE = New Global.System.Data.DataColumn("OSMODE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOSMODE)
            Me.columnAUTOSNAP = New Global.System.Data.DataColumn("AUTOSNAP", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTOSNAP)
            Me.columnPOLARANG = New Global.System.Data.DataColumn("POLARANG", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOLARANG)
            Me.columnPOLARMODE = New Global.System.Data.DataColumn("POLARMODE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOLARMODE)
            Me.columnOSNAPCOORD = New Global.System.Data.DataColumn("OSNAPCOORD", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOSNAPCOORD)
            Me.columnAcOsmode = New Global.System.Data.DataColumn("AcOsmode", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcOsmode)
            Me.columnAcPTSmode = New Global.System.Data.DataColumn("AcPTSmode", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcPTSmode)
            Me.columnAcPolarAng = New Global.System.Data.DataColumn("AcPolarAng", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcPolarAng)
            Me.columnInsItemUse = New Global.System.Data.DataColumn("InsItemUse", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsItemUse)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PrimaryKey", New Global.System.Data.DataColumn() {Me.columnFolderPath, Me.columnDwgName}, true))
            Me.columnFolderPath.AllowDBNull = false
            Me.columnFolderPath.DefaultValue = CType("", String)
            Me.columnFolderPath.MaxLength = 255
            Me.columnDwgName.AllowDBNull = false
            Me.columnDwgName.DefaultValue = CType("", String)
            Me.columnDwgName.MaxLength = 255
            Me.columnInsToLayer.DefaultValue = false
            Me.columnInsLayerName.DefaultValue = CType("", String)
            Me.columnInsLayerName.MaxLength = 50
            Me.columnDynBlockName.DefaultValue = CType("", String)
            Me.columnDynBlockName.MaxLength = 50
            Me.columnIsSoudure.DefaultValue = false
            Me.columnIsDynamic.DefaultValue = false
            Me.columnOptRotate.DefaultValue = true
            Me.columnOptMirror.DefaultValue = true
            Me.columnOptMove.DefaultValue = false
            Me.columnOptMoveRef.DefaultValue = false
            Me.columnOptExplode.DefaultValue = false
            Me.columnXRef.DefaultValue = CType(0,Double)
            Me.columnYRef.DefaultValue = CType(0,Double)
            Me.columnOSMODE.DefaultValue = CType(4133,Integer)
            Me.columnAUTOSNAP.DefaultValue = CType(63,Short)
            Me.columnPOLARANG.DefaultValue = CType(90,Double)
            Me.columnPOLARMODE.DefaultValue = CType(0,Short)
            Me.columnOSNAPCOORD.DefaultValue = CType(0,Short)
            Me.columnAcOsmode.DefaultValue = false
            Me.columnAcPTSmode.DefaultValue = false
            Me.columnAcPolarAng.DefaultValue = false
            Me.columnInsItemUse.DefaultValue = CType(0,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewpIns_Opt_ListInsertRow() As pIns_Opt_ListInsertRow
            Return CType(Me.NewRow,pIns_Opt_ListInsertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New pIns_Opt_ListInsertRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(pIns_Opt_ListInsertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent pIns_Opt_ListInsertRowChanged(Me, New pIns_Opt_ListInsertRowChangeEvent(CType(e.Row,pIns_Opt_ListInsertRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent pIns_Opt_ListInsertRowChanging(Me, New pIns_Opt_ListInsertRowChangeEvent(CType(e.Row,pIns_Opt_ListInsertRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent pIns_Opt_ListInsertRowDeleted(Me, New pIns_Opt_ListInsertRowChangeEvent(CType(e.Row,pIns_Opt_ListInsertRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent pIns_Opt_ListInsertRowDeleting(Me, New pIns_Opt_ListInsertRowChangeEvent(CType(e.Row,pIns_Opt_ListInsertRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovepIns_Opt_ListInsertRow(ByVal row As pIns_Opt_ListInsertRow)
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
            attribute2.FixedValue = "pIns_Opt_ListInsertDataTable"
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
    Partial Public Class pIns_MaterielDataTable
        Inherits Global.System.Data.TypedTableBase(Of pIns_MaterielRow)
        
        Private columnCFC As Global.System.Data.DataColumn
        
        Private columnMateriel As Global.System.Data.DataColumn
        
        Private columnURL As Global.System.Data.DataColumn
        
        Private columnURLlabel As Global.System.Data.DataColumn
        
        Private columnNotList As Global.System.Data.DataColumn
        
        Private columnCreate As Global.System.Data.DataColumn
        
        Private columnFolderPath As Global.System.Data.DataColumn
        
        Private columnInsLayerName As Global.System.Data.DataColumn
        
        Private columnIsSoudure As Global.System.Data.DataColumn
        
        Private columnInsItemUse As Global.System.Data.DataColumn
        
        Private columnInsToLayer As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "pIns_Materiel"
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
        Public ReadOnly Property URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnURL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property URLlabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnURLlabel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NotListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotList
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CreateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreate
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
        Public ReadOnly Property InsItemUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsItemUse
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As pIns_MaterielRow
            Get
                Return CType(Me.Rows(index),pIns_MaterielRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_MaterielRowChanging As pIns_MaterielRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_MaterielRowChanged As pIns_MaterielRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_MaterielRowDeleting As pIns_MaterielRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_MaterielRowDeleted As pIns_MaterielRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddpIns_MaterielRow(ByVal row As pIns_MaterielRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddpIns_MaterielRow(ByVal CFC As String, ByVal Materiel As String, ByVal URL As String, ByVal URLlabel As String, ByVal NotList As Boolean, ByVal Create As String, ByVal FolderPath As String, ByVal InsItemName As String, ByVal IsSoudure As Boolean, ByVal InsItemUse As Integer, ByVal InsToLayer As Boolean) As pIns_MaterielRow
            Dim rowpIns_MaterielRow As pIns_MaterielRow = CType(Me.NewRow,pIns_MaterielRow)
            Dim columnValuesArray() As Object = New Object() {CFC, Materiel, URL, URLlabel, NotList, Create, FolderPath, InsItemName, IsSoudure, InsItemUse, InsToLayer}
            rowpIns_MaterielRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowpIns_MaterielRow)
            Return rowpIns_MaterielRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByCFCMateriel(ByVal CFC As String, ByVal Materiel As String) As pIns_MaterielRow
            Return CType(Me.Rows.Find(New Object() {CFC, Materiel}),pIns_MaterielRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As pIns_MaterielDataTable = CType(MyBase.Clone,pIns_MaterielDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New pIns_MaterielDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCFC = MyBase.Columns("CFC")
            Me.columnMateriel = MyBase.Columns("Materiel")
            Me.columnURL = MyBase.Columns("URL")
            Me.columnURLlabel = MyBase.Columns("URLlabel")
            Me.columnNotList = MyBase.Columns("NotList")
            Me.columnCreate = MyBase.Columns("Create")
            Me.columnFolderPath = MyBase.Columns("FolderPath")
            Me.columnInsLayerName = MyBase.Columns("InsItemName")
            Me.columnIsSoudure = MyBase.Columns("IsSoudure")
            Me.columnInsItemUse = MyBase.Columns("InsItemUse")
            Me.columnInsToLayer = MyBase.Columns("InsToLayer")
        End Sub
        
    End Class
    
End Class
