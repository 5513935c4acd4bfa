Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class pIns_TypeSymboleDataTable
        Inherits Global.System.Data.TypedTableBase(Of pIns_TypeSymboleRow)
        
        Private columnCFC As Global.System.Data.DataColumn
        
        Private columnMateriel As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnTypeSymbole As Global.System.Data.DataColumn
        
        Private columnDefVue As Global.System.Data.DataColumn
        
        Private columnCurVue As Global.System.Data.DataColumn
        
        Private columnDefFiltre As Global.System.Data.DataColumn
        
        Private columnCurFiltre As Global.System.Data.DataColumn
        
        Private columnCreate As Global.System.Data.DataColumn
        
        Private columnFilterSymbole As Global.System.Data.DataColumn
        
        Private columnURL As Global.System.Data.DataColumn
        
        Private columnURLlabel As Global.System.Data.DataColumn
        
        Private columnNotList As Global.System.Data.DataColumn
        
        Private columnFolderPath As Global.System.Data.DataColumn
        
        Private columnInsLayerName As Global.System.Data.DataColumn
        
        Private columnIsSoudure As Global.System.Data.DataColumn
        
        Private columnInsItemUse As Global.System.Data.DataColumn
        
        Private columnInsToLayer As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "pIns_TypeSymbole"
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
        Public ReadOnly Property TypeSymboleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeSymbole
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DefVueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefVue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CurVueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurVue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DefFiltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefFiltre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CurFiltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurFiltre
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
        Public ReadOnly Property FilterSymboleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFilterSymbole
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As pIns_TypeSymboleRow
            Get
                Return CType(Me.Rows(index),pIns_TypeSymboleRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_TypeSymboleRowChanging As pIns_TypeSymboleRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_TypeSymboleRowChanged As pIns_TypeSymboleRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_TypeSymboleRowDeleting As pIns_TypeSymboleRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_TypeSymboleRowDeleted As pIns_TypeSymboleRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddpIns_TypeSymboleRow(ByVal row As pIns_TypeSymboleRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddpIns_TypeSymboleRow(ByVal CFC As String, ByVal Materiel As String, ByVal Type As String, ByVal TypeSymbole As String, ByVal DefVue As String, ByVal CurVue As String, ByVal DefFiltre As String, ByVal CurFiltre As String, ByVal Create As String, ByVal FilterSymbole As String, ByVal URL As String, ByVal URLlabel As String, ByVal NotList As Boolean, ByVal FolderPath As String, ByVal InsItemName As String, ByVal IsSoudure As Boolean, ByVal InsItemUse As Integer, ByVal InsToLayer As Boolean) As pIns_TypeSymboleRow
            Dim rowpIns_TypeSymboleRow As pIns_TypeSymboleRow = CType(Me.NewRow,pIns_TypeSymboleRow)
            Dim columnValuesArray() As Object = New Object() {CFC, Materiel, Type, TypeSymbole, DefVue, CurVue, DefFiltre, CurFiltre, Create, FilterSymbole, URL, URLlabel, NotList, FolderPath, InsItemName, IsSoudure, InsItemUse, InsToLayer}
            rowpIns_TypeSymboleRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowpIns_TypeSymboleRow)
            Return rowpIns_TypeSymboleRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByCFCMaterielTypeTypeSymbole(ByVal CFC As String, ByVal Materiel As String, ByVal Type As String, ByVal TypeSymbole As String) As pIns_TypeSymboleRow
            Return CType(Me.Rows.Find(New Object() {CFC, Materiel, Type, TypeSymbole}),pIns_TypeSymboleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As pIns_TypeSymboleDataTable = CType(MyBase.Clone,pIns_TypeSymboleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New pIns_TypeSymboleDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCFC = MyBase.Columns("CFC")
            Me.columnMateriel = MyBase.Columns("Materiel")
            Me.columnType = MyBase.Columns("Type")
            Me.columnTypeSymbole = MyBase.Columns("TypeSymbole")
            Me.columnDefVue = MyBase.Columns("DefVue")
            Me.columnCurVue = MyBase.Columns("CurVue")
            Me.columnDefFiltre = MyBase.Columns("DefFiltre")
            Me.columnCurFiltre = MyBase.Columns("CurFiltre")
            Me.columnCreate = MyBase.Columns("Create")
            Me.columnFilterSymbole = MyBase.Columns("FilterSymbole")
            Me.columnURL = MyBase.Columns("URL")
            Me.columnURLlabel = MyBase.Columns("URLlabel")
            Me.columnNotList = MyBase.Columns("NotList")
            Me.columnFolderPath = MyBase.Columns("FolderPath")
            Me.columnInsLayerName = MyBase.Columns("InsItemName")
            Me.columnIsSoudure = MyBase.Columns("IsSoudure")
            Me.columnInsItemUse = MyBase.Columns("InsItemUse")
            Me.columnInsToLayer = MyBase.Columns("InsToLayer")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCFC = New Global.System.Data.DataColumn("CFC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFC)
            Me.columnMateriel = New Global.System.Data.DataColumn("Materiel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMateriel)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnTypeSymbole = New Global.System.Data.DataColumn("TypeSymbole", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeSymbole)
            Me.columnDefVue = New Global.System.Data.DataColumn("DefVue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefVue)
            Me.columnCurVue = New Global.System.Data.DataColumn("CurVue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurVue)
            Me.columnDefFiltre = New Global.System.Data.DataColumn("DefFiltre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefFiltre)
            Me.columnCurFiltre = New Global.System.Data.DataColumn("CurFiltre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurFiltre)
            Me.columnCreate = New Global.System.Data.DataColumn("Create", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreate)
            Me.columnFilterSymbole = New Global.System.Data.DataColumn("FilterSymbole", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilterSymbole)
            Me.columnURL = New Global.System.Data.DataColumn("URL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnURL)
            Me.columnURLlabel = New Global.System.Data.DataColumn("URLlabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnURLlabel)
            Me.columnNotList = New Global.System.Data.DataColumn("NotList", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotList)
            Me.columnFolderPath = New Global.System.Data.DataColumn("FolderPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFolderPath)
            Me.columnInsLayerName = New Global.System.Data.DataColumn("InsItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "InsLayerNameColumn")
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnInsLayerName")
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_UserColumnName", "InsItemName")
            MyBase.Columns.Add(Me.columnInsLayerName)
            Me.columnIsSoudure = New Global.System.Data.DataColumn("IsSoudure", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSoudure)
            Me.columnInsItemUse = New Global.System.Data.DataColumn("InsItemUse", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsItemUse)
            Me.columnInsToLayer = New Global.System.Data.DataColumn("InsToLayer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsToLayer)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCFC, Me.columnMateriel, Me.columnType, Me.columnTypeSymbole}, true))
            Me.columnCFC.AllowDBNull = false
            Me.columnCFC.DefaultValue = CType("SS_S",String)
            Me.columnCFC.MaxLength = 10
            Me.columnMateriel.AllowDBNull = false
            Me.columnMateriel.DefaultValue = CType("",String)
            Me.columnMateriel.MaxLength = 50
            Me.columnType.AllowDBNull = false
            Me.columnType.DefaultValue = CType("",String)
            Me.columnType.MaxLength = 50
            Me.columnTypeSymbole.AllowDBNull = false
            Me.columnTypeSymbole.DefaultValue = CType("",String)
            Me.columnTypeSymbole.MaxLength = 50
            Me.columnDefVue.DefaultValue = CType("D",String)
            Me.columnDefVue.MaxLength = 5
            Me.columnCurVue.DefaultValue = CType("",String)
            Me.columnCurVue.MaxLength = 5
            Me.columnDefFiltre.DefaultValue = CType("",String)
            Me.columnDefFiltre.MaxLength = 20
            Me.columnCurFiltre.DefaultValue = CType("",String)
            Me.columnCurFiltre.MaxLength = 20
            Me.columnCreate.DefaultValue = CType("USER",String)
            Me.columnCreate.MaxLength = 10
            Me.columnFilterSymbole.DefaultValue = CType("",String)
            Me.columnFilterSymbole.MaxLength = 25
            Me.columnURL.DefaultValue = CType("",String)
            Me.columnURL.MaxLength = 536870910
            Me.columnURLlabel.DefaultValue = CType("",String)
            Me.columnURLlabel.MaxLength = 255
            Me.columnNotList.DefaultValue = CType(false,Boolean)
            Me.columnFolderPath.DefaultValue = CType("",String)
            Me.columnFolderPath.MaxLength = 255
            Me.columnInsLayerName.DefaultValue = CType("",String)
            Me.columnInsLayerName.MaxLength = 255
            Me.columnIsSoudure.DefaultValue = CType(false,Boolean)
            Me.columnInsItemUse.DefaultValue = CType(0,Integer)
            Me.columnInsToLayer.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewpIns_TypeSymboleRow() As pIns_TypeSymboleRow
            Return CType(Me.NewRow,pIns_TypeSymboleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New pIns_TypeSymboleRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(pIns_TypeSymboleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.pIns_TypeSymboleRowChangedEvent) Is Nothing) Then
                RaiseEvent pIns_TypeSymboleRowChanged(Me, New pIns_TypeSymboleRowChangeEvent(CType(e.Row,pIns_TypeSymboleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.pIns_TypeSymboleRowChangingEvent) Is Nothing) Then
                RaiseEvent pIns_TypeSymboleRowChanging(Me, New pIns_TypeSymboleRowChangeEvent(CType(e.Row,pIns_TypeSymboleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.pIns_TypeSymboleRowDeletedEvent) Is Nothing) Then
                RaiseEvent pIns_TypeSymboleRowDeleted(Me, New pIns_TypeSymboleRowChangeEvent(CType(e.Row,pIns_TypeSymboleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.pIns_TypeSymboleRowDeletingEvent) Is Nothing) Then
                RaiseEvent pIns_TypeSymboleRowDeleting(Me, New pIns_TypeSymboleRowChangeEvent(CType(e.Row,pIns_TypeSymboleRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovepIns_TypeSymboleRow(ByVal row As pIns_TypeSymboleRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
