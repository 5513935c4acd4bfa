Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsDatas"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Private tablesMat_Entete As sMat_EnteteDataTable
    
    Private tablesMat_Reference As sMat_ReferenceDataTable
    
    Private tablesMat_Materiel As sMat_MaterielDataTable
    
    Private tablesMat_Prefabrication As sMat_PrefabricationDataTable
    
    Private tablesCom_Client As sCom_ClientDataTable
    
    Private tablesCom_Contact As sCom_ContactDataTable
    
    Private tablesCom_Objet As sCom_ObjetDataTable
    
    Private tablesCom_CodePostal As sCom_CodePostalDataTable
    
    Private tablesCom_Etiquette As sCom_EtiquetteDataTable
    
    Private tablesCom_Etiquette_Catégorie As sCom_Etiquette_CatégorieDataTable
    
    Private tablesCom_CodePays As sCom_CodePaysDataTable
    
    Private tablesMat_Debitage As sMat_DebitageDataTable
    
    Private tablesMat_DebitageRegroupe As sMat_DebitageRegroupeDataTable
    
    Private relationsMat_EnteteToReference As Global.System.Data.DataRelation
    
    Private relationsMat_EnteteToMateriel As Global.System.Data.DataRelation
    
    Private relationsMat_EnteteToPrefabrication As Global.System.Data.DataRelation
    
    Private relationClientsToContact As Global.System.Data.DataRelation
    
    Private relationClientsToObjet As Global.System.Data.DataRelation
    
    Private relationsComEtiquetteToCatégories As Global.System.Data.DataRelation
    
    Private relationsMat_EnteteToDebitage As Global.System.Data.DataRelation
    
    Private relationsMat_EnteteToDebitageRegroupe As Global.System.Data.DataRelation
    
    Private relationsCom_ClientToMat_Entete As Global.System.Data.DataRelation
    
    Private relationsCom_ObjetToMat_Entete As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("sMat_Entete")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_EnteteDataTable(ds.Tables("sMat_Entete")))
            End If
            If (Not (ds.Tables("sMat_Reference")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_ReferenceDataTable(ds.Tables("sMat_Reference")))
            End If
            If (Not (ds.Tables("sMat_Materiel")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_MaterielDataTable(ds.Tables("sMat_Materiel")))
            End If
            If (Not (ds.Tables("sMat_Prefabrication")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_PrefabricationDataTable(ds.Tables("sMat_Prefabrication")))
            End If
            If (Not (ds.Tables("sCom_Client")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_ClientDataTable(ds.Tables("sCom_Client")))
            End If
            If (Not (ds.Tables("sCom_Contact")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_ContactDataTable(ds.Tables("sCom_Contact")))
            End If
            If (Not (ds.Tables("sCom_Objet")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_ObjetDataTable(ds.Tables("sCom_Objet")))
            End If
            If (Not (ds.Tables("sCom_CodePostal")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_CodePostalDataTable(ds.Tables("sCom_CodePostal")))
            End If
            If (Not (ds.Tables("sCom_Etiquette")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_EtiquetteDataTable(ds.Tables("sCom_Etiquette")))
            End If
            If (Not (ds.Tables("sCom_Etiquette_Catégorie")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_Etiquette_CatégorieDataTable(ds.Tables("sCom_Etiquette_Catégorie")))
            End If
            If (Not (ds.Tables("sCom_CodePays")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_CodePaysDataTable(ds.Tables("sCom_CodePays")))
            End If
            If (Not (ds.Tables("sMat_Debitage")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_DebitageDataTable(ds.Tables("sMat_Debitage")))
            End If
            If (Not (ds.Tables("sMat_DebitageRegroupe")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_DebitageRegroupeDataTable(ds.Tables("sMat_DebitageRegroupe")))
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
    Public ReadOnly Property sMat_Entete() As sMat_EnteteDataTable
        Get
            Return Me.tablesMat_Entete
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sMat_Reference() As sMat_ReferenceDataTable
        Get
            Return Me.tablesMat_Reference
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sMat_Materiel() As sMat_MaterielDataTable
        Get
            Return Me.tablesMat_Materiel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sMat_Prefabrication() As sMat_PrefabricationDataTable
        Get
            Return Me.tablesMat_Prefabrication
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sCom_Client() As sCom_ClientDataTable
        Get
            Return Me.tablesCom_Client
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sCom_Contact() As sCom_ContactDataTable
        Get
            Return Me.tablesCom_Contact
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sCom_Objet() As sCom_ObjetDataTable
        Get
            Return Me.tablesCom_Objet
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sCom_CodePostal() As sCom_CodePostalDataTable
        Get
            Return Me.tablesCom_CodePostal
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sCom_Etiquette() As sCom_EtiquetteDataTable
        Get
            Return Me.tablesCom_Etiquette
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sCom_Etiquette_Catégorie() As sCom_Etiquette_CatégorieDataTable
        Get
            Return Me.tablesCom_Etiquette_Catégorie
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sCom_CodePays() As sCom_CodePaysDataTable
        Get
            Return Me.tablesCom_CodePays
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sMat_Debitage() As sMat_DebitageDataTable
        Get
            Return Me.tablesMat_Debitage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property sMat_DebitageRegroupe() As sMat_DebitageRegroupeDataTable
        Get
            Return Me.tablesMat_DebitageRegroupe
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
        Dim cln As DsDatas = CType(MyBase.Clone,DsDatas)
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
            If (Not (ds.Tables("sMat_Entete")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_EnteteDataTable(ds.Tables("sMat_Entete")))
            End If
            If (Not (ds.Tables("sMat_Reference")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_ReferenceDataTable(ds.Tables("sMat_Reference")))
            End If
            If (Not (ds.Tables("sMat_Materiel")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_MaterielDataTable(ds.Tables("sMat_Materiel")))
            End If
            If (Not (ds.Tables("sMat_Prefabrication")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_PrefabricationDataTable(ds.Tables("sMat_Prefabrication")))
            End If
            If (Not (ds.Tables("sCom_Client")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_ClientDataTable(ds.Tables("sCom_Client")))
            End If
            If (Not (ds.Tables("sCom_Contact")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_ContactDataTable(ds.Tables("sCom_Contact")))
            End If
            If (Not (ds.Tables("sCom_Objet")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_ObjetDataTable(ds.Tables("sCom_Objet")))
            End If
            If (Not (ds.Tables("sCom_CodePostal")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_CodePostalDataTable(ds.Tables("sCom_CodePostal")))
            End If
            If (Not (ds.Tables("sCom_Etiquette")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_EtiquetteDataTable(ds.Tables("sCom_Etiquette")))
            End If
            If (Not (ds.Tables("sCom_Etiquette_Catégorie")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_Etiquette_CatégorieDataTable(ds.Tables("sCom_Etiquette_Catégorie")))
            End If
            If (Not (ds.Tables("sCom_CodePays")) Is Nothing) Then
                MyBase.Tables.Add(New sCom_CodePaysDataTable(ds.Tables("sCom_CodePays")))
            End If
            If (Not (ds.Tables("sMat_Debitage")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_DebitageDataTable(ds.Tables("sMat_Debitage")))
            End If
            If (Not (ds.Tables("sMat_DebitageRegroupe")) Is Nothing) Then
                MyBase.Tables.Add(New sMat_DebitageRegroupeDataTable(ds.Tables("sMat_DebitageRegroupe")))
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
        Me.tablesMat_Entete = CType(MyBase.Tables("sMat_Entete"),sMat_EnteteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesMat_Entete) Is Nothing) Then
                Me.tablesMat_Entete.InitVars
            End If
        End If
        Me.tablesMat_Reference = CType(MyBase.Tables("sMat_Reference"),sMat_ReferenceDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesMat_Reference) Is Nothing) Then
                Me.tablesMat_Reference.InitVars
            End If
        End If
        Me.tablesMat_Materiel = CType(MyBase.Tables("sMat_Materiel"),sMat_MaterielDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesMat_Materiel) Is Nothing) Then
                Me.tablesMat_Materiel.InitVars
            End If
        End If
        Me.tablesMat_Prefabrication = CType(MyBase.Tables("sMat_Prefabrication"),sMat_PrefabricationDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesMat_Prefabrication) Is Nothing) Then
                Me.tablesMat_Prefabrication.InitVars
            End If
        End If
        Me.tablesCom_Client = CType(MyBase.Tables("sCom_Client"),sCom_ClientDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesCom_Client) Is Nothing) Then
                Me.tablesCom_Client.InitVars
            End If
        End If
        Me.tablesCom_Contact = CType(MyBase.Tables("sCom_Contact"),sCom_ContactDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesCom_Contact) Is Nothing) Then
                Me.tablesCom_Contact.InitVars
            End If
        End If
        Me.tablesCom_Objet = CType(MyBase.Tables("sCom_Objet"),sCom_ObjetDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesCom_Objet) Is Nothing) Then
                Me.tablesCom_Objet.InitVars
            End If
        End If
        Me.tablesCom_CodePostal = CType(MyBase.Tables("sCom_CodePostal"),sCom_CodePostalDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesCom_CodePostal) Is Nothing) Then
                Me.tablesCom_CodePostal.InitVars
            End If
        End If
        Me.tablesCom_Etiquette = CType(MyBase.Tables("sCom_Etiquette"),sCom_EtiquetteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesCom_Etiquette) Is Nothing) Then
                Me.tablesCom_Etiquette.InitVars
            End If
        End If
        Me.tablesCom_Etiquette_Catégorie = CType(MyBase.Tables("sCom_Etiquette_Catégorie"),sCom_Etiquette_CatégorieDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesCom_Etiquette_Catégorie) Is Nothing) Then
                Me.tablesCom_Etiquette_Catégorie.InitVars
            End If
        End If
        Me.tablesCom_CodePays = CType(MyBase.Tables("sCom_CodePays"),sCom_CodePaysDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesCom_CodePays) Is Nothing) Then
                Me.tablesCom_CodePays.InitVars
            End If
        End If
        Me.tablesMat_Debitage = CType(MyBase.Tables("sMat_Debitage"),sMat_DebitageDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesMat_Debitage) Is Nothing) Then
                Me.tablesMat_Debitage.InitVars
            End If
        End If
        Me.tablesMat_DebitageRegroupe = CType(MyBase.Tables("sMat_DebitageRegroupe"),sMat_DebitageRegroupeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesMat_DebitageRegroupe) Is Nothing) Then
                Me.tablesMat_DebitageRegroupe.InitVars
            End If
        End If
        Me.relationsMat_EnteteToReference = Me.Relations("sMat_EnteteToReference")
        Me.relationsMat_EnteteToMateriel = Me.Relations("sMat_EnteteToMateriel")
        Me.relationsMat_EnteteToPrefabrication = Me.Relations("sMat_EnteteToPrefabrication")
        Me.relationClientsToContact = Me.Relations("ClientsToContact")
        Me.relationClientsToObjet = Me.Relations("ClientsToObjet")
        Me.relationsComEtiquetteToCatégories = Me.Relations("sComEtiquetteToCatégories")
        Me.relationsMat_EnteteToDebitage = Me.Relations("sMat_EnteteToDebitage")
        Me.relationsMat_EnteteToDebitageRegroupe = Me.Relations("sMat_EnteteToDebitageRegroupe")
        Me.relationsCom_ClientToMat_Entete = Me.Relations("sCom_ClientToMat_Entete")
        Me.relationsCom_ObjetToMat_Entete = Me.Relations("sCom_ObjetToMat_Entete")
    End Sub
    
End Class
