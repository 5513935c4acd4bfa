Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    Partial Public Class pIns_Opt_MaterielDataTable
        Inherits Global.System.Data.TypedTableBase(Of pIns_Opt_MaterielRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCFC = New Global.System.Data.DataColumn("CFC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFC)
            Me.columnMateriel = New Global.System.Data.DataColumn("Materiel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMateriel)
            Me.columnInsLayerName = New Global.System.Data.DataColumn("InsItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "InsLayerNameColumn")
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnInsLayerName")
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_UserColumnName", "InsItemName")
            MyBase.Columns.Add(Me.columnInsLayerName)
            Me.columnIsSoudure = New Global.System.Data.DataColumn("IsSoudure", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSoudure)
            Me.columnOptTriListInsert = New Global.System.Data.DataColumn("OptTriListInsert", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptTriListInsert)
            Me.columnInsToLayer = New Global.System.Data.DataColumn("InsToLayer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsToLayer)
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
            Me.columnFolderPath = New Global.System.Data.DataColumn("FolderPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFolderPath)
            Me.columnInsItemUse = New Global.System.Data.DataColumn("InsItemUse", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsItemUse)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCFC, Me.columnMateriel}, true))
            Me.columnCFC.AllowDBNull = false
            Me.columnCFC.DefaultValue = CType("",String)
            Me.columnCFC.MaxLength = 10
            Me.columnMateriel.AllowDBNull = false
            Me.columnMateriel.DefaultValue = CType("",String)
            Me.columnMateriel.MaxLength = 255
            Me.columnInsLayerName.DefaultValue = CType("0",String)
            Me.columnInsLayerName.MaxLength = 50
            Me.columnIsSoudure.DefaultValue = False
            Me.columnOptTriListInsert.DefaultValue = CType(0,Short)
            Me.columnInsToLayer.DefaultValue = False
            Me.columnOptRotate.DefaultValue = True
            Me.columnOptMirror.DefaultValue = True
            Me.columnOptMove.DefaultValue = False
            Me.columnOptMoveRef.DefaultValue = False
            Me.columnOptExplode.DefaultValue = False
            Me.columnXRef.DefaultValue = CType(0,Double)
            Me.columnYRef.DefaultValue = CType(0,Double)
            Me.columnOSMODE.DefaultValue = CType(4133,Integer)
            Me.columnAUTOSNAP.DefaultValue = CType(63,Short)
            Me.columnPOLARANG.DefaultValue = CType(90,Double)
            Me.columnPOLARMODE.DefaultValue = CType(0,Short)
            Me.columnOSNAPCOORD.DefaultValue = CType(0,Short)
            Me.columnAcOsmode.DefaultValue = False
            Me.columnAcPTSmode.DefaultValue = False
            Me.columnAcPolarAng.DefaultValue = False
            Me.columnFolderPath.DefaultValue = CType("",String)
            Me.columnFolderPath.MaxLength = 255
            Me.columnInsItemUse.DefaultValue = CType(0,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewpIns_Opt_MaterielRow() As pIns_Opt_MaterielRow
            Return CType(Me.NewRow,pIns_Opt_MaterielRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New pIns_Opt_MaterielRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(pIns_Opt_MaterielRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.pIns_Opt_MaterielRowChangedEvent) Is Nothing) Then
                RaiseEvent pIns_Opt_MaterielRowChanged(Me, New pIns_Opt_MaterielRowChangeEvent(CType(e.Row,pIns_Opt_MaterielRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.pIns_Opt_MaterielRowChangingEvent) Is Nothing) Then
                RaiseEvent pIns_Opt_MaterielRowChanging(Me, New pIns_Opt_MaterielRowChangeEvent(CType(e.Row,pIns_Opt_MaterielRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.pIns_Opt_MaterielRowDeletedEvent) Is Nothing) Then
                RaiseEvent pIns_Opt_MaterielRowDeleted(Me, New pIns_Opt_MaterielRowChangeEvent(CType(e.Row,pIns_Opt_MaterielRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.pIns_Opt_MaterielRowDeletingEvent) Is Nothing) Then
                RaiseEvent pIns_Opt_MaterielRowDeleting(Me, New pIns_Opt_MaterielRowChangeEvent(CType(e.Row,pIns_Opt_MaterielRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovepIns_Opt_MaterielRow(ByVal row As pIns_Opt_MaterielRow)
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
            attribute2.FixedValue = "pIns_Opt_MaterielDataTable"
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
    Partial Public Class pIns_Opt_TypeDataTable
        Inherits Global.System.Data.TypedTableBase(Of pIns_Opt_TypeRow)
        
        Private columnCFC As Global.System.Data.DataColumn
        
        Private columnMateriel As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnInsLayerName As Global.System.Data.DataColumn
        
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
        
        Private columnIsSoudure As Global.System.Data.DataColumn
        
        Private columnFolderPath As Global.System.Data.DataColumn
        
        Private columnInsItemUse As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "pIns_Opt_Type"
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
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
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
        Public ReadOnly Property IsSoudureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsSoudure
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As pIns_Opt_TypeRow
            Get
                Return CType(Me.Rows(index),pIns_Opt_TypeRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_TypeRowChanging As pIns_Opt_TypeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_TypeRowChanged As pIns_Opt_TypeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_TypeRowDeleting As pIns_Opt_TypeRowChangeEventHandler
        
    End Class
    
End Class
