Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsPinsert"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    Private tablepIns_Type As pIns_TypeDataTable
    
    Private tablepIns_TypeSymbole As pIns_TypeSymboleDataTable
    
    Private tablepIns_Opt_ListInsert As pIns_Opt_ListInsertDataTable
    
    Private tablepIns_Materiel As pIns_MaterielDataTable
    
    Private tablepIns_Reference_Article As pIns_Reference_ArticleDataTable
    
    Private tablepIns_Opt_Materiel As pIns_Opt_MaterielDataTable
    
    Private tablepIns_Opt_Type As pIns_Opt_TypeDataTable
    
    Private tablepIns_Opt_TypeSymbole As pIns_Opt_TypeSymboleDataTable
    
    Private tablePins_ListInsert As Pins_ListInsertDataTable
    
    Private relationpIns_MaterielToType As Global.System.Data.DataRelation
    
    Private relationpIns_TypeToTypeSymbole As Global.System.Data.DataRelation
    
    Private relationpIns_MaterielToOptions As Global.System.Data.DataRelation
    
    Private relationpIns_TypeToOptions As Global.System.Data.DataRelation
    
    Private relationpIns_TypeSymboleToOptions As Global.System.Data.DataRelation
    
    Private relationListInsertToOptions As Global.System.Data.DataRelation
    
    Private relationListInsertToReference As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("pIns_Type")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_TypeDataTable(ds.Tables("pIns_Type")))
            End If
            If (Not (ds.Tables("pIns_TypeSymbole")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_TypeSymboleDataTable(ds.Tables("pIns_TypeSymbole")))
            End If
            If (Not (ds.Tables("pIns_Opt_ListInsert")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Opt_ListInsertDataTable(ds.Tables("pIns_Opt_ListInsert")))
            End If
            If (Not (ds.Tables("pIns_Materiel")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_MaterielDataTable(ds.Tables("pIns_Materiel")))
            End If
            If (Not (ds.Tables("pIns_Reference_Article")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Reference_ArticleDataTable(ds.Tables("pIns_Reference_Article")))
            End If
            If (Not (ds.Tables("pIns_Opt_Materiel")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Opt_MaterielDataTable(ds.Tables("pIns_Opt_Materiel")))
            End If
            If (Not (ds.Tables("pIns_Opt_Type")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Opt_TypeDataTable(ds.Tables("pIns_Opt_Type")))
            End If
            If (Not (ds.Tables("pIns_Opt_TypeSymbole")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Opt_TypeSymboleDataTable(ds.Tables("pIns_Opt_TypeSymbole")))
            End If
            If (Not (ds.Tables("pIns_ListInsert")) Is Nothing) Then
                MyBase.Tables.Add(New Pins_ListInsertDataTable(ds.Tables("pIns_ListInsert")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property pIns_Type() As pIns_TypeDataTable
        Get
            Return Me.tablepIns_Type
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property pIns_TypeSymbole() As pIns_TypeSymboleDataTable
        Get
            Return Me.tablepIns_TypeSymbole
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property pIns_Opt_ListInsert() As pIns_Opt_ListInsertDataTable
        Get
            Return Me.tablepIns_Opt_ListInsert
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property pIns_Materiel() As pIns_MaterielDataTable
        Get
            Return Me.tablepIns_Materiel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property pIns_Reference_Article() As pIns_Reference_ArticleDataTable
        Get
            Return Me.tablepIns_Reference_Article
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property pIns_Opt_Materiel() As pIns_Opt_MaterielDataTable
        Get
            Return Me.tablepIns_Opt_Materiel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property pIns_Opt_Type() As pIns_Opt_TypeDataTable
        Get
            Return Me.tablepIns_Opt_Type
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property pIns_Opt_TypeSymbole() As pIns_Opt_TypeSymboleDataTable
        Get
            Return Me.tablepIns_Opt_TypeSymbole
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Pins_ListInsert() As Pins_ListInsertDataTable
        Get
            Return Me.tablePins_ListInsert
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsPinsert = CType(MyBase.Clone,DsPinsert)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("pIns_Type")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_TypeDataTable(ds.Tables("pIns_Type")))
            End If
            If (Not (ds.Tables("pIns_TypeSymbole")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_TypeSymboleDataTable(ds.Tables("pIns_TypeSymbole")))
            End If
            If (Not (ds.Tables("pIns_Opt_ListInsert")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Opt_ListInsertDataTable(ds.Tables("pIns_Opt_ListInsert")))
            End If
            If (Not (ds.Tables("pIns_Materiel")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_MaterielDataTable(ds.Tables("pIns_Materiel")))
            End If
            If (Not (ds.Tables("pIns_Reference_Article")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Reference_ArticleDataTable(ds.Tables("pIns_Reference_Article")))
            End If
            If (Not (ds.Tables("pIns_Opt_Materiel")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Opt_MaterielDataTable(ds.Tables("pIns_Opt_Materiel")))
            End If
            If (Not (ds.Tables("pIns_Opt_Type")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Opt_TypeDataTable(ds.Tables("pIns_Opt_Type")))
            End If
            If (Not (ds.Tables("pIns_Opt_TypeSymbole")) Is Nothing) Then
                MyBase.Tables.Add(New pIns_Opt_TypeSymboleDataTable(ds.Tables("pIns_Opt_TypeSymbole")))
            End If
            If (Not (ds.Tables("pIns_ListInsert")) Is Nothing) Then
                MyBase.Tables.Add(New Pins_ListInsertDataTable(ds.Tables("pIns_ListInsert")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablepIns_Type = CType(MyBase.Tables("pIns_Type"),pIns_TypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepIns_Type) Is Nothing) Then
                Me.tablepIns_Type.InitVars
            End If
        End If
        Me.tablepIns_TypeSymbole = CType(MyBase.Tables("pIns_TypeSymbole"),pIns_TypeSymboleDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepIns_TypeSymbole) Is Nothing) Then
                Me.tablepIns_TypeSymbole.InitVars
            End If
        End If
        Me.tablepIns_Opt_ListInsert = CType(MyBase.Tables("pIns_Opt_ListInsert"),pIns_Opt_ListInsertDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepIns_Opt_ListInsert) Is Nothing) Then
                Me.tablepIns_Opt_ListInsert.InitVars
            End If
        End If
        Me.tablepIns_Materiel = CType(MyBase.Tables("pIns_Materiel"),pIns_MaterielDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepIns_Materiel) Is Nothing) Then
                Me.tablepIns_Materiel.InitVars
            End If
        End If
        Me.tablepIns_Reference_Article = CType(MyBase.Tables("pIns_Reference_Article"),pIns_Reference_ArticleDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepIns_Reference_Article) Is Nothing) Then
                Me.tablepIns_Reference_Article.InitVars
            End If
        End If
        Me.tablepIns_Opt_Materiel = CType(MyBase.Tables("pIns_Opt_Materiel"),pIns_Opt_MaterielDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepIns_Opt_Materiel) Is Nothing) Then
                Me.tablepIns_Opt_Materiel.InitVars
            End If
        End If
        Me.tablepIns_Opt_Type = CType(MyBase.Tables("pIns_Opt_Type"),pIns_Opt_TypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepIns_Opt_Type) Is Nothing) Then
                Me.tablepIns_Opt_Type.InitVars
            End If
        End If
        Me.tablepIns_Opt_TypeSymbole = CType(MyBase.Tables("pIns_Opt_TypeSymbole"),pIns_Opt_TypeSymboleDataTable)
        If (initTable = true) Then
            If (Not (Me.tablepIns_Opt_TypeSymbole) Is Nothing) Then
                Me.tablepIns_Opt_TypeSymbole.InitVars
            End If
        End If
        Me.tablePins_ListInsert = CType(MyBase.Tables("pIns_ListInsert"),Pins_ListInsertDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePins_ListInsert) Is Nothing) Then
                Me.tablePins_ListInsert.InitVars
            End If
        End If
        Me.relationpIns_MaterielToType = Me.Relations("pIns_MaterielToType")
        Me.relationpIns_TypeToTypeSymbole = Me.Relations("pIns_TypeToTypeSymbole")
        Me.relationpIns_MaterielToOptions = Me.Relations("pIns_MaterielToOptions")
        Me.relationpIns_TypeToOptions = Me.Relations("pIns_TypeToOptions")
        Me.relationpIns_TypeSymboleToOptions = Me.Relations("pIns_TypeSymboleToOptions")
        Me.relationListInsertToOptions = Me.Relations("ListInsertToOptions")
        Me.relationListInsertToReference = Me.Relations("ListInsertToReference")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DsPinsert"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsPinsert.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablepIns_Type = New pIns_TypeDataTable()
        MyBase.Tables.Add(Me.tablepIns_Type)
        Me.tablepIns_TypeSymbole = New pIns_TypeSymboleDataTable()
        MyBase.Tables.Add(Me.tablepIns_TypeSymbole)
        Me.tablepIns_Opt_ListInsert = New pIns_Opt_ListInsertDataTable()
        MyBase.Tables.Add(Me.tablepIns_Opt_ListInsert)
        Me.tablepIns_Materiel = New pIns_MaterielDataTable()
        MyBase.Tables.Add(Me.tablepIns_Materiel)
        Me.tablepIns_Reference_Article = New pIns_Reference_ArticleDataTable()
        MyBase.Tables.Add(Me.tablepIns_Reference_Article)
        Me.tablepIns_Opt_Materiel = New pIns_Opt_MaterielDataTable()
        MyBase.Tables.Add(Me.tablepIns_Opt_Materiel)
        Me.tablepIns_Opt_Type = New pIns_Opt_TypeDataTable()
        MyBase.Tables.Add(Me.tablepIns_Opt_Type)
        Me.tablepIns_Opt_TypeSymbole = New pIns_Opt_TypeSymboleDataTable()
        MyBase.Tables.Add(Me.tablepIns_Opt_TypeSymbole)
        Me.tablePins_ListInsert = New Pins_ListInsertDataTable()
        MyBase.Tables.Add(Me.tablePins_ListInsert)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("pIns_MaterielToType", New Global.System.Data.DataColumn() {Me.tablepIns_Materiel.CFCColumn, Me.tablepIns_Materiel.MaterielColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Type.CFCColumn, Me.tablepIns_Type.MaterielColumn})
        Me.tablepIns_Type.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("pIns_TypeToTypeSymbole", New Global.System.Data.DataColumn() {Me.tablepIns_Type.CFCColumn, Me.tablepIns_Type.MaterielColumn, Me.tablepIns_Type.TypeColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_TypeSymbole.CFCColumn, Me.tablepIns_TypeSymbole.MaterielColumn, Me.tablepIns_TypeSymbole.TypeColumn})
        Me.tablepIns_TypeSymbole.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("pIns_MaterielToOptions", New Global.System.Data.DataColumn() {Me.tablepIns_Materiel.CFCColumn, Me.tablepIns_Materiel.MaterielColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Opt_Materiel.CFCColumn, Me.tablepIns_Opt_Materiel.MaterielColumn})
        Me.tablepIns_Opt_Materiel.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("pIns_TypeToOptions", New Global.System.Data.DataColumn() {Me.tablepIns_Type.CFCColumn, Me.tablepIns_Type.MaterielColumn, Me.tablepIns_Type.TypeColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Opt_Type.CFCColumn, Me.tablepIns_Opt_Type.MaterielColumn, Me.tablepIns_Opt_Type.TypeColumn})
        Me.tablepIns_Opt_Type.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("pIns_TypeSymboleToOptions", New Global.System.Data.DataColumn() {Me.tablepIns_TypeSymbole.CFCColumn, Me.tablepIns_TypeSymbole.MaterielColumn, Me.tablepIns_TypeSymbole.TypeColumn, Me.tablepIns_TypeSymbole.TypeSymboleColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Opt_TypeSymbole.CFCColumn, Me.tablepIns_Opt_TypeSymbole.MaterielColumn, Me.tablepIns_Opt_TypeSymbole.TypeColumn, Me.tablepIns_Opt_TypeSymbole.TypeSymboleColumn})
        Me.tablepIns_Opt_TypeSymbole.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationpIns_MaterielToType = New Global.System.Data.DataRelation("pIns_MaterielToType", New Global.System.Data.DataColumn() {Me.tablepIns_Materiel.CFCColumn, Me.tablepIns_Materiel.MaterielColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Type.CFCColumn, Me.tablepIns_Type.MaterielColumn}, false)
        Me.Relations.Add(Me.relationpIns_MaterielToType)
        Me.relationpIns_TypeToTypeSymbole = New Global.System.Data.DataRelation("pIns_TypeToTypeSymbole", New Global.System.Data.DataColumn() {Me.tablepIns_Type.CFCColumn, Me.tablepIns_Type.MaterielColumn, Me.tablepIns_Type.TypeColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_TypeSymbole.CFCColumn, Me.tablepIns_TypeSymbole.MaterielColumn, Me.tablepIns_TypeSymbole.TypeColumn}, false)
        Me.Relations.Add(Me.relationpIns_TypeToTypeSymbole)
        Me.relationpIns_MaterielToOptions = New Global.System.Data.DataRelation("pIns_MaterielToOptions", New Global.System.Data.DataColumn() {Me.tablepIns_Materiel.CFCColumn, Me.tablepIns_Materiel.MaterielColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Opt_Materiel.CFCColumn, Me.tablepIns_Opt_Materiel.MaterielColumn}, false)
        Me.Relations.Add(Me.relationpIns_MaterielToOptions)
        Me.relationpIns_TypeToOptions = New Global.System.Data.DataRelation("pIns_TypeToOptions", New Global.System.Data.DataColumn() {Me.tablepIns_Type.CFCColumn, Me.tablepIns_Type.MaterielColumn, Me.tablepIns_Type.TypeColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Opt_Type.CFCColumn, Me.tablepIns_Opt_Type.MaterielColumn, Me.tablepIns_Opt_Type.TypeColumn}, false)
        Me.Relations.Add(Me.relationpIns_TypeToOptions)
        Me.relationpIns_TypeSymboleToOptions = New Global.System.Data.DataRelation("pIns_TypeSymboleToOptions", New Global.System.Data.DataColumn() {Me.tablepIns_TypeSymbole.CFCColumn, Me.tablepIns_TypeSymbole.MaterielColumn, Me.tablepIns_TypeSymbole.TypeColumn, Me.tablepIns_TypeSymbole.TypeSymboleColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Opt_TypeSymbole.CFCColumn, Me.tablepIns_Opt_TypeSymbole.MaterielColumn, Me.tablepIns_Opt_TypeSymbole.TypeColumn, Me.tablepIns_Opt_TypeSymbole.TypeSymboleColumn}, false)
        Me.Relations.Add(Me.relationpIns_TypeSymboleToOptions)
        Me.relationListInsertToOptions = New Global.System.Data.DataRelation("ListInsertToOptions", New Global.System.Data.DataColumn() {Me.tablePins_ListInsert.FolderPathColumn, Me.tablePins_ListInsert.DwgNameColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Opt_ListInsert.FolderPathColumn, Me.tablepIns_Opt_ListInsert.DwgNameColumn}, false)
        Me.Relations.Add(Me.relationListInsertToOptions)
        Me.relationListInsertToReference = New Global.System.Data.DataRelation("ListInsertToReference", New Global.System.Data.DataColumn() {Me.tablePins_ListInsert.FolderPathColumn, Me.tablePins_ListInsert.DwgNameColumn}, New Global.System.Data.DataColumn() {Me.tablepIns_Reference_Article.FolderPathColumn, Me.tablepIns_Reference_Article.DwgNameColumn}, false)
        Me.Relations.Add(Me.relationListInsertToReference)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializepIns_Type() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializepIns_TypeSymbole() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializepIns_Opt_ListInsert() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializepIns_Materiel() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializepIns_Reference_Article() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializepIns_Opt_Materiel() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializepIns_Opt_Type() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializepIns_Opt_TypeSymbole() As Boolean
        Return false
    End Function
    
End Class
