Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsCatalogue"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsCatalogue
    Inherits Global.System.Data.DataSet
    
    Private tableArticle_Tarifs As Article_TarifsDataTable
    
    Private tableArticle_Texte As Article_TexteDataTable
    
    Private tableArticle_Prix As Article_PrixDataTable
    
    Private tableArticle_Unité As Article_UnitéDataTable
    
    Private tableArticle_Dimension As Article_DimensionDataTable
    
    Private tableArticle_Tabelles As Article_TabellesDataTable
    
    Private tableArticle_Tarifs_Settings As Article_Tarifs_SettingsDataTable
    
    Private tableTblListCatalogue As TblListCatalogueDataTable
    
    Private relationTarifToTexte As Global.System.Data.DataRelation
    
    Private relationTexteToPrix As Global.System.Data.DataRelation
    
    Private relationTarifToDimension As Global.System.Data.DataRelation
    
    Private relationTarifToTabelles As Global.System.Data.DataRelation
    
    Private relationTarifToSettings As Global.System.Data.DataRelation
    
    Private relationTabellesToPrix As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("Article Tarifs")) Is Nothing) Then
                MyBase.Tables.Add(New Article_TarifsDataTable(ds.Tables("Article Tarifs")))
            End If
            If (Not (ds.Tables("Article Texte")) Is Nothing) Then
                MyBase.Tables.Add(New Article_TexteDataTable(ds.Tables("Article Texte")))
            End If
            If (Not (ds.Tables("Article Prix")) Is Nothing) Then
                MyBase.Tables.Add(New Article_PrixDataTable(ds.Tables("Article Prix")))
            End If
            If (Not (ds.Tables("Article Unité")) Is Nothing) Then
                MyBase.Tables.Add(New Article_UnitéDataTable(ds.Tables("Article Unité")))
            End If
            If (Not (ds.Tables("Article Dimension")) Is Nothing) Then
                MyBase.Tables.Add(New Article_DimensionDataTable(ds.Tables("Article Dimension")))
            End If
            If (Not (ds.Tables("Article Tabelles")) Is Nothing) Then
                MyBase.Tables.Add(New Article_TabellesDataTable(ds.Tables("Article Tabelles")))
            End If
            If (Not (ds.Tables("Article Tarifs Settings")) Is Nothing) Then
                MyBase.Tables.Add(New Article_Tarifs_SettingsDataTable(ds.Tables("Article Tarifs Settings")))
            End If
            If (Not (ds.Tables("TblListCatalogue")) Is Nothing) Then
                MyBase.Tables.Add(New TblListCatalogueDataTable(ds.Tables("TblListCatalogue")))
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
    Public ReadOnly Property Article_Tarifs() As Article_TarifsDataTable
        Get
            Return Me.tableArticle_Tarifs
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Article_Texte() As Article_TexteDataTable
        Get
            Return Me.tableArticle_Texte
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Article_Prix() As Article_PrixDataTable
        Get
            Return Me.tableArticle_Prix
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Article_Unité() As Article_UnitéDataTable
        Get
            Return Me.tableArticle_Unité
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Article_Dimension() As Article_DimensionDataTable
        Get
            Return Me.tableArticle_Dimension
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Article_Tabelles() As Article_TabellesDataTable
        Get
            Return Me.tableArticle_Tabelles
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Article_Tarifs_Settings() As Article_Tarifs_SettingsDataTable
        Get
            Return Me.tableArticle_Tarifs_Settings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblListCatalogue() As TblListCatalogueDataTable
        Get
            Return Me.tableTblListCatalogue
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
        Dim cln As DsCatalogue = CType(MyBase.Clone,DsCatalogue)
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
            If (Not (ds.Tables("Article Tarifs")) Is Nothing) Then
                MyBase.Tables.Add(New Article_TarifsDataTable(ds.Tables("Article Tarifs")))
            End If
            If (Not (ds.Tables("Article Texte")) Is Nothing) Then
                MyBase.Tables.Add(New Article_TexteDataTable(ds.Tables("Article Texte")))
            End If
            If (Not (ds.Tables("Article Prix")) Is Nothing) Then
                MyBase.Tables.Add(New Article_PrixDataTable(ds.Tables("Article Prix")))
            End If
            If (Not (ds.Tables("Article Unité")) Is Nothing) Then
                MyBase.Tables.Add(New Article_UnitéDataTable(ds.Tables("Article Unité")))
            End If
            If (Not (ds.Tables("Article Dimension")) Is Nothing) Then
                MyBase.Tables.Add(New Article_DimensionDataTable(ds.Tables("Article Dimension")))
            End If
            If (Not (ds.Tables("Article Tabelles")) Is Nothing) Then
                MyBase.Tables.Add(New Article_TabellesDataTable(ds.Tables("Article Tabelles")))
            End If
            If (Not (ds.Tables("Article Tarifs Settings")) Is Nothing) Then
                MyBase.Tables.Add(New Article_Tarifs_SettingsDataTable(ds.Tables("Article Tarifs Settings")))
            End If
            If (Not (ds.Tables("TblListCatalogue")) Is Nothing) Then
                MyBase.Tables.Add(New TblListCatalogueDataTable(ds.Tables("TblListCatalogue")))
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
        Me.tableArticle_Tarifs = CType(MyBase.Tables("Article Tarifs"),Article_TarifsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArticle_Tarifs) Is Nothing) Then
                Me.tableArticle_Tarifs.InitVars
            End If
        End If
        Me.tableArticle_Texte = CType(MyBase.Tables("Article Texte"),Article_TexteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArticle_Texte) Is Nothing) Then
                Me.tableArticle_Texte.InitVars
            End If
        End If
        Me.tableArticle_Prix = CType(MyBase.Tables("Article Prix"),Article_PrixDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArticle_Prix) Is Nothing) Then
                Me.tableArticle_Prix.InitVars
            End If
        End If
        Me.tableArticle_Unité = CType(MyBase.Tables("Article Unité"),Article_UnitéDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArticle_Unité) Is Nothing) Then
                Me.tableArticle_Unité.InitVars
            End If
        End If
        Me.tableArticle_Dimension = CType(MyBase.Tables("Article Dimension"),Article_DimensionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArticle_Dimension) Is Nothing) Then
                Me.tableArticle_Dimension.InitVars
            End If
        End If
        Me.tableArticle_Tabelles = CType(MyBase.Tables("Article Tabelles"),Article_TabellesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArticle_Tabelles) Is Nothing) Then
                Me.tableArticle_Tabelles.InitVars
            End If
        End If
        Me.tableArticle_Tarifs_Settings = CType(MyBase.Tables("Article Tarifs Settings"),Article_Tarifs_SettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArticle_Tarifs_Settings) Is Nothing) Then
                Me.tableArticle_Tarifs_Settings.InitVars
            End If
        End If
        Me.tableTblListCatalogue = CType(MyBase.Tables("TblListCatalogue"),TblListCatalogueDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblListCatalogue) Is Nothing) Then
                Me.tableTblListCatalogue.InitVars
            End If
        End If
        Me.relationTarifToTexte = Me.Relations("TarifToTexte")
        Me.relationTexteToPrix = Me.Relations("TexteToPrix")
        Me.relationTarifToDimension = Me.Relations("TarifToDimension")
        Me.relationTarifToTabelles = Me.Relations("TarifToTabelles")
        Me.relationTarifToSettings = Me.Relations("TarifToSettings")
        Me.relationTabellesToPrix = Me.Relations("TabellesToPrix")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DsCatalogue"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsCatalogue.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableArticle_Tarifs = New Article_TarifsDataTable()
        MyBase.Tables.Add(Me.tableArticle_Tarifs)
        Me.tableArticle_Texte = New Article_TexteDataTable()
        MyBase.Tables.Add(Me.tableArticle_Texte)
        Me.tableArticle_Prix = New Article_PrixDataTable()
        MyBase.Tables.Add(Me.tableArticle_Prix)
        Me.tableArticle_Unité = New Article_UnitéDataTable()
        MyBase.Tables.Add(Me.tableArticle_Unité)
        Me.tableArticle_Dimension = New Article_DimensionDataTable()
        MyBase.Tables.Add(Me.tableArticle_Dimension)
        Me.tableArticle_Tabelles = New Article_TabellesDataTable()
        MyBase.Tables.Add(Me.tableArticle_Tabelles)
        Me.tableArticle_Tarifs_Settings = New Article_Tarifs_SettingsDataTable()
        MyBase.Tables.Add(Me.tableArticle_Tarifs_Settings)
        Me.tableTblListCatalogue = New TblListCatalogueDataTable()
        MyBase.Tables.Add(Me.tableTblListCatalogue)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("TarifToTexte", New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs.TarifColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Texte.TarifColumn})
        Me.tableArticle_Texte.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("TexteToPrix", New Global.System.Data.DataColumn() {Me.tableArticle_Texte.TarifColumn, Me.tableArticle_Texte.NoArticleColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Prix.TarifColumn, Me.tableArticle_Prix.NoArticleColumn})
        Me.tableArticle_Prix.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("TarifToDimension", New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs.TarifColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Dimension.TarifColumn})
        Me.tableArticle_Dimension.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("TarifToTabelles", New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs.TarifColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Tabelles.TarifColumn})
        Me.tableArticle_Tabelles.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("TarifToSettings", New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs.TarifColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs_Settings.TarifColumn})
        Me.tableArticle_Tarifs_Settings.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationTarifToTexte = New Global.System.Data.DataRelation("TarifToTexte", New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs.TarifColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Texte.TarifColumn}, false)
        Me.Relations.Add(Me.relationTarifToTexte)
        Me.relationTexteToPrix = New Global.System.Data.DataRelation("TexteToPrix", New Global.System.Data.DataColumn() {Me.tableArticle_Texte.TarifColumn, Me.tableArticle_Texte.NoArticleColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Prix.TarifColumn, Me.tableArticle_Prix.NoArticleColumn}, false)
        Me.Relations.Add(Me.relationTexteToPrix)
        Me.relationTarifToDimension = New Global.System.Data.DataRelation("TarifToDimension", New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs.TarifColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Dimension.TarifColumn}, false)
        Me.Relations.Add(Me.relationTarifToDimension)
        Me.relationTarifToTabelles = New Global.System.Data.DataRelation("TarifToTabelles", New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs.TarifColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Tabelles.TarifColumn}, false)
        Me.Relations.Add(Me.relationTarifToTabelles)
        Me.relationTarifToSettings = New Global.System.Data.DataRelation("TarifToSettings", New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs.TarifColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Tarifs_Settings.TarifColumn}, false)
        Me.Relations.Add(Me.relationTarifToSettings)
        Me.relationTabellesToPrix = New Global.System.Data.DataRelation("TabellesToPrix", New Global.System.Data.DataColumn() {Me.tableArticle_Tabelles.TarifColumn, Me.tableArticle_Tabelles.NoTabelleColumn}, New Global.System.Data.DataColumn() {Me.tableArticle_Prix.TarifColumn, Me.tableArticle_Prix.NoTabelleColumn}, false)
        Me.Relations.Add(Me.relationTabellesToPrix)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeArticle_Tarifs() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeArticle_Texte() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeArticle_Prix() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeArticle_Unité() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeArticle_Dimension() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeArticle_Tabelles() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeArticle_Tarifs_Settings() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeTblListCatalogue() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsCatalogue = New DsCatalogue()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Article_TarifsDataTable
        Inherits Global.System.Data.TypedTableBase(Of Article_TarifsRow)
        
        Private columnTarif As Global.System.Data.DataColumn
        
        Private columnInformation As Global.System.Data.DataColumn
        
        Private columnNoTarif As Global.System.Data.DataColumn
        
        Private columnURL As Global.System.Data.DataColumn
        
        Private columnIdList As Global.System.Data.DataColumn
        
        Private columnIdYear As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TarifsRowChanging As Article_TarifsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TarifsRowChanged As Article_TarifsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TarifsRowDeleting As Article_TarifsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TarifsRowDeleted As Article_TarifsRowChangeEventHandler
        
        Private Sub Article_TarifsDataTable_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles Me.TableNewRow
            e.Row("IdYear") = Date.Now.Year
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Article Tarifs"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
