Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAcDatas"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsAcDatas
    Inherits Global.System.Data.DataSet
    
    Private tablePrp_ObjectType As Prp_ObjectTypeDataTable
    
    Private tablePrp_Calibrage As Prp_CalibrageDataTable
    
    Private tablePrp_Elevation As Prp_ElevationDataTable
    
    Private tablePrp_ObjectsTypes As Prp_ObjectsTypesDataTable
    
    Private tablemCsl_Cotes As mCsl_CotesDataTable
    
    Private tablemRad_Cotes As mRad_CotesDataTable
    
    Private tablePrp_EuTpe As Prp_EuTpeDataTable
    
    Private tablePrp_EUTpeManchon As Prp_EUTpeManchonDataTable
    
    Private tablePrp_EuTpeUnion As Prp_EuTpeUnionDataTable
    
    Private tablePrp_EuTpeSilent As Prp_EuTpeSilentDataTable
    
    Private tablePrp_EUTpeSilentManchon As Prp_EUTpeSilentManchonDataTable
    
    Private tablePrp_EuTpeSilentUnion As Prp_EuTpeSilentUnionDataTable
    
    Private relationTypesToType As Global.System.Data.DataRelation
    
    Private relationTypeToCalibrage As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("Prp_ObjectType")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_ObjectTypeDataTable(ds.Tables("Prp_ObjectType")))
            End If
            If (Not (ds.Tables("Prp_Calibrage")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_CalibrageDataTable(ds.Tables("Prp_Calibrage")))
            End If
            If (Not (ds.Tables("Prp_Elevation")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_ElevationDataTable(ds.Tables("Prp_Elevation")))
            End If
            If (Not (ds.Tables("Prp_ObjectsTypes")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_ObjectsTypesDataTable(ds.Tables("Prp_ObjectsTypes")))
            End If
            If (Not (ds.Tables("mCsl_Cotes")) Is Nothing) Then
                MyBase.Tables.Add(New mCsl_CotesDataTable(ds.Tables("mCsl_Cotes")))
            End If
            If (Not (ds.Tables("mRad_Cotes")) Is Nothing) Then
                MyBase.Tables.Add(New mRad_CotesDataTable(ds.Tables("mRad_Cotes")))
            End If
            If (Not (ds.Tables("Prp_EuTpe")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EuTpeDataTable(ds.Tables("Prp_EuTpe")))
            End If
            If (Not (ds.Tables("Prp_EUTpeManchon")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EUTpeManchonDataTable(ds.Tables("Prp_EUTpeManchon")))
            End If
            If (Not (ds.Tables("Prp_EuTpeUnion")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EuTpeUnionDataTable(ds.Tables("Prp_EuTpeUnion")))
            End If
            If (Not (ds.Tables("Prp_EuTpeSilent")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EuTpeSilentDataTable(ds.Tables("Prp_EuTpeSilent")))
            End If
            If (Not (ds.Tables("Prp_EUTpeSilentManchon")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EUTpeSilentManchonDataTable(ds.Tables("Prp_EUTpeSilentManchon")))
            End If
            If (Not (ds.Tables("Prp_EuTpeSilentUnion")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EuTpeSilentUnionDataTable(ds.Tables("Prp_EuTpeSilentUnion")))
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
    Public ReadOnly Property Prp_ObjectType() As Prp_ObjectTypeDataTable
        Get
            Return Me.tablePrp_ObjectType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Prp_Calibrage() As Prp_CalibrageDataTable
        Get
            Return Me.tablePrp_Calibrage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Prp_Elevation() As Prp_ElevationDataTable
        Get
            Return Me.tablePrp_Elevation
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Prp_ObjectsTypes() As Prp_ObjectsTypesDataTable
        Get
            Return Me.tablePrp_ObjectsTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property mCsl_Cotes() As mCsl_CotesDataTable
        Get
            Return Me.tablemCsl_Cotes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property mRad_Cotes() As mRad_CotesDataTable
        Get
            Return Me.tablemRad_Cotes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Prp_EuTpe() As Prp_EuTpeDataTable
        Get
            Return Me.tablePrp_EuTpe
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Prp_EUTpeManchon() As Prp_EUTpeManchonDataTable
        Get
            Return Me.tablePrp_EUTpeManchon
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Prp_EuTpeUnion() As Prp_EuTpeUnionDataTable
        Get
            Return Me.tablePrp_EuTpeUnion
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Prp_EuTpeSilent() As Prp_EuTpeSilentDataTable
        Get
            Return Me.tablePrp_EuTpeSilent
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Prp_EUTpeSilentManchon() As Prp_EUTpeSilentManchonDataTable
        Get
            Return Me.tablePrp_EUTpeSilentManchon
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Prp_EuTpeSilentUnion() As Prp_EuTpeSilentUnionDataTable
        Get
            Return Me.tablePrp_EuTpeSilentUnion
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
        Dim cln As DsAcDatas = CType(MyBase.Clone,DsAcDatas)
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
            If (Not (ds.Tables("Prp_ObjectType")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_ObjectTypeDataTable(ds.Tables("Prp_ObjectType")))
            End If
            If (Not (ds.Tables("Prp_Calibrage")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_CalibrageDataTable(ds.Tables("Prp_Calibrage")))
            End If
            If (Not (ds.Tables("Prp_Elevation")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_ElevationDataTable(ds.Tables("Prp_Elevation")))
            End If
            If (Not (ds.Tables("Prp_ObjectsTypes")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_ObjectsTypesDataTable(ds.Tables("Prp_ObjectsTypes")))
            End If
            If (Not (ds.Tables("mCsl_Cotes")) Is Nothing) Then
                MyBase.Tables.Add(New mCsl_CotesDataTable(ds.Tables("mCsl_Cotes")))
            End If
            If (Not (ds.Tables("mRad_Cotes")) Is Nothing) Then
                MyBase.Tables.Add(New mRad_CotesDataTable(ds.Tables("mRad_Cotes")))
            End If
            If (Not (ds.Tables("Prp_EuTpe")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EuTpeDataTable(ds.Tables("Prp_EuTpe")))
            End If
            If (Not (ds.Tables("Prp_EUTpeManchon")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EUTpeManchonDataTable(ds.Tables("Prp_EUTpeManchon")))
            End If
            If (Not (ds.Tables("Prp_EuTpeUnion")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EuTpeUnionDataTable(ds.Tables("Prp_EuTpeUnion")))
            End If
            If (Not (ds.Tables("Prp_EuTpeSilent")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EuTpeSilentDataTable(ds.Tables("Prp_EuTpeSilent")))
            End If
            If (Not (ds.Tables("Prp_EUTpeSilentManchon")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EUTpeSilentManchonDataTable(ds.Tables("Prp_EUTpeSilentManchon")))
            End If
            If (Not (ds.Tables("Prp_EuTpeSilentUnion")) Is Nothing) Then
                MyBase.Tables.Add(New Prp_EuTpeSilentUnionDataTable(ds.Tables("Prp_EuTpeSilentUnion")))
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
        Me.tablePrp_ObjectType = CType(MyBase.Tables("Prp_ObjectType"),Prp_ObjectTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_ObjectType) Is Nothing) Then
                Me.tablePrp_ObjectType.InitVars
            End If
        End If
        Me.tablePrp_Calibrage = CType(MyBase.Tables("Prp_Calibrage"),Prp_CalibrageDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_Calibrage) Is Nothing) Then
                Me.tablePrp_Calibrage.InitVars
            End If
        End If
        Me.tablePrp_Elevation = CType(MyBase.Tables("Prp_Elevation"),Prp_ElevationDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_Elevation) Is Nothing) Then
                Me.tablePrp_Elevation.InitVars
            End If
        End If
        Me.tablePrp_ObjectsTypes = CType(MyBase.Tables("Prp_ObjectsTypes"),Prp_ObjectsTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_ObjectsTypes) Is Nothing) Then
                Me.tablePrp_ObjectsTypes.InitVars
            End If
        End If
        Me.tablemCsl_Cotes = CType(MyBase.Tables("mCsl_Cotes"),mCsl_CotesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemCsl_Cotes) Is Nothing) Then
                Me.tablemCsl_Cotes.InitVars
            End If
        End If
        Me.tablemRad_Cotes = CType(MyBase.Tables("mRad_Cotes"),mRad_CotesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemRad_Cotes) Is Nothing) Then
                Me.tablemRad_Cotes.InitVars
            End If
        End If
        Me.tablePrp_EuTpe = CType(MyBase.Tables("Prp_EuTpe"),Prp_EuTpeDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_EuTpe) Is Nothing) Then
                Me.tablePrp_EuTpe.InitVars
            End If
        End If
        Me.tablePrp_EUTpeManchon = CType(MyBase.Tables("Prp_EUTpeManchon"),Prp_EUTpeManchonDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_EUTpeManchon) Is Nothing) Then
                Me.tablePrp_EUTpeManchon.InitVars
            End If
        End If
        Me.tablePrp_EuTpeUnion = CType(MyBase.Tables("Prp_EuTpeUnion"),Prp_EuTpeUnionDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_EuTpeUnion) Is Nothing) Then
                Me.tablePrp_EuTpeUnion.InitVars
            End If
        End If
        Me.tablePrp_EuTpeSilent = CType(MyBase.Tables("Prp_EuTpeSilent"),Prp_EuTpeSilentDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_EuTpeSilent) Is Nothing) Then
                Me.tablePrp_EuTpeSilent.InitVars
            End If
        End If
        Me.tablePrp_EUTpeSilentManchon = CType(MyBase.Tables("Prp_EUTpeSilentManchon"),Prp_EUTpeSilentManchonDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_EUTpeSilentManchon) Is Nothing) Then
                Me.tablePrp_EUTpeSilentManchon.InitVars
            End If
        End If
        Me.tablePrp_EuTpeSilentUnion = CType(MyBase.Tables("Prp_EuTpeSilentUnion"),Prp_EuTpeSilentUnionDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePrp_EuTpeSilentUnion) Is Nothing) Then
                Me.tablePrp_EuTpeSilentUnion.InitVars
            End If
        End If
        Me.relationTypesToType = Me.Relations("TypesToType")
        Me.relationTypeToCalibrage = Me.Relations("TypeToCalibrage")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DsAcDatas"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAcDatas.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePrp_ObjectType = New Prp_ObjectTypeDataTable()
        MyBase.Tables.Add(Me.tablePrp_ObjectType)
        Me.tablePrp_Calibrage = New Prp_CalibrageDataTable()
        MyBase.Tables.Add(Me.tablePrp_Calibrage)
        Me.tablePrp_Elevation = New Prp_ElevationDataTable()
        MyBase.Tables.Add(Me.tablePrp_Elevation)
        Me.tablePrp_ObjectsTypes = New Prp_ObjectsTypesDataTable()
        MyBase.Tables.Add(Me.tablePrp_ObjectsTypes)
        Me.tablemCsl_Cotes = New mCsl_CotesDataTable()
        MyBase.Tables.Add(Me.tablemCsl_Cotes)
        Me.tablemRad_Cotes = New mRad_CotesDataTable()
        MyBase.Tables.Add(Me.tablemRad_Cotes)
        Me.tablePrp_EuTpe = New Prp_EuTpeDataTable()
        MyBase.Tables.Add(Me.tablePrp_EuTpe)
        Me.tablePrp_EUTpeManchon = New Prp_EUTpeManchonDataTable()
        MyBase.Tables.Add(Me.tablePrp_EUTpeManchon)
        Me.tablePrp_EuTpeUnion = New Prp_EuTpeUnionDataTable()
        MyBase.Tables.Add(Me.tablePrp_EuTpeUnion)
        Me.tablePrp_EuTpeSilent = New Prp_EuTpeSilentDataTable()
        MyBase.Tables.Add(Me.tablePrp_EuTpeSilent)
        Me.tablePrp_EUTpeSilentManchon = New Prp_EUTpeSilentManchonDataTable()
        MyBase.Tables.Add(Me.tablePrp_EUTpeSilentManchon)
        Me.tablePrp_EuTpeSilentUnion = New Prp_EuTpeSilentUnionDataTable()
        MyBase.Tables.Add(Me.tablePrp_EuTpeSilentUnion)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("TypesToType", New Global.System.Data.DataColumn() {Me.tablePrp_ObjectsTypes.ObjectTypeColumn}, New Global.System.Data.DataColumn() {Me.tablePrp_ObjectType.ObjectTypeColumn})
        Me.tablePrp_ObjectType.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("TypeToCalibrage", New Global.System.Data.DataColumn() {Me.tablePrp_ObjectType.TypeNameColumn}, New Global.System.Data.DataColumn() {Me.tablePrp_Calibrage.TypeNameColumn})
        Me.tablePrp_Calibrage.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationTypesToType = New Global.System.Data.DataRelation("TypesToType", New Global.System.Data.DataColumn() {Me.tablePrp_ObjectsTypes.ObjectTypeColumn}, New Global.System.Data.DataColumn() {Me.tablePrp_ObjectType.ObjectTypeColumn}, false)
        Me.Relations.Add(Me.relationTypesToType)
        Me.relationTypeToCalibrage = New Global.System.Data.DataRelation("TypeToCalibrage", New Global.System.Data.DataColumn() {Me.tablePrp_ObjectType.TypeNameColumn}, New Global.System.Data.DataColumn() {Me.tablePrp_Calibrage.TypeNameColumn}, false)
        Me.Relations.Add(Me.relationTypeToCalibrage)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_ObjectType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_Calibrage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_Elevation() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_ObjectsTypes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializemCsl_Cotes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializemRad_Cotes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_EuTpe() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_EUTpeManchon() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_EuTpeUnion() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_EuTpeSilent() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_EUTpeSilentManchon() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializePrp_EuTpeSilentUnion() As Boolean
        Return false
    End Function
    
End Class
