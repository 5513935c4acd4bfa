Option Compare Text
Option Strict Off
Option Explicit On


'''<summary>
'''Represente un DataSet fortement typé.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAcLyConvert"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsAcLyConvert
    Inherits Global.System.Data.DataSet
    
    Private tableCadNorm_LyConvert As CadNorm_LyConvertDataTable
    
    Private tableCadNorm_LyConvert_Model As CadNorm_LyConvert_ModelDataTable
    
    Private relationLyConvertModelToLyConvert As Global.System.Data.DataRelation
    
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
			If (Not (ds.Tables("CadNorm_LyConvert")) Is Nothing) Then
				MyBase.Tables.Add(New CadNorm_LyConvertDataTable(ds.Tables("CadNorm_LyConvert")))
			End If
			If (Not (ds.Tables("CadNorm_LyConvert_Model")) Is Nothing) Then
				MyBase.Tables.Add(New CadNorm_LyConvert_ModelDataTable(ds.Tables("CadNorm_LyConvert_Model")))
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
    Public ReadOnly Property CadNorm_LyConvert() As CadNorm_LyConvertDataTable
        Get
            Return Me.tableCadNorm_LyConvert
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CadNorm_LyConvert_Model() As CadNorm_LyConvert_ModelDataTable
        Get
            Return Me.tableCadNorm_LyConvert_Model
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
        Dim cln As DsAcLyConvert = CType(MyBase.Clone,DsAcLyConvert)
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
            If (Not (ds.Tables("CadNorm_LyConvert")) Is Nothing) Then
                MyBase.Tables.Add(New CadNorm_LyConvertDataTable(ds.Tables("CadNorm_LyConvert")))
            End If
            If (Not (ds.Tables("CadNorm_LyConvert_Model")) Is Nothing) Then
                MyBase.Tables.Add(New CadNorm_LyConvert_ModelDataTable(ds.Tables("CadNorm_LyConvert_Model")))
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
        Me.tableCadNorm_LyConvert = CType(MyBase.Tables("CadNorm_LyConvert"),CadNorm_LyConvertDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCadNorm_LyConvert) Is Nothing) Then
                Me.tableCadNorm_LyConvert.InitVars
            End If
        End If
        Me.tableCadNorm_LyConvert_Model = CType(MyBase.Tables("CadNorm_LyConvert_Model"),CadNorm_LyConvert_ModelDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCadNorm_LyConvert_Model) Is Nothing) Then
                Me.tableCadNorm_LyConvert_Model.InitVars
            End If
        End If
        Me.relationLyConvertModelToLyConvert = Me.Relations("LyConvertModelToLyConvert")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DsAcLyConvert"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAcLyConvert.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCadNorm_LyConvert = New CadNorm_LyConvertDataTable()
        MyBase.Tables.Add(Me.tableCadNorm_LyConvert)
        Me.tableCadNorm_LyConvert_Model = New CadNorm_LyConvert_ModelDataTable()
        MyBase.Tables.Add(Me.tableCadNorm_LyConvert_Model)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("LyConvertModelToLyConvert", New Global.System.Data.DataColumn() {Me.tableCadNorm_LyConvert_Model.ModelNameColumn}, New Global.System.Data.DataColumn() {Me.tableCadNorm_LyConvert.ModelNameColumn})
        Me.tableCadNorm_LyConvert.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationLyConvertModelToLyConvert = New Global.System.Data.DataRelation("LyConvertModelToLyConvert", New Global.System.Data.DataColumn() {Me.tableCadNorm_LyConvert_Model.ModelNameColumn}, New Global.System.Data.DataColumn() {Me.tableCadNorm_LyConvert.ModelNameColumn}, false)
        Me.Relations.Add(Me.relationLyConvertModelToLyConvert)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeCadNorm_LyConvert() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeCadNorm_LyConvert_Model() As Boolean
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
        Dim ds As DsAcLyConvert = New DsAcLyConvert()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub CadNorm_LyConvertRowChangeEventHandler(ByVal sender As Object, ByVal e As CadNorm_LyConvertRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Delegate Sub CadNorm_LyConvert_ModelRowChangeEventHandler(ByVal sender As Object, ByVal e As CadNorm_LyConvert_ModelRowChangeEvent)
    
    '''<summary>
    '''Represente la table typée CadNorm_LyConvert_Model.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CadNorm_LyConvert_ModelDataTable
        Inherits Global.System.Data.TypedTableBase(Of CadNorm_LyConvert_ModelRow)
        
        Private columnModelName As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnOwner As Global.System.Data.DataColumn
        
        Private columnDoNotDelete As Global.System.Data.DataColumn
        
        Private columnDoNotModify As Global.System.Data.DataColumn
        
        Private columnCreate As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnId As Global.System.Data.DataColumn
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
			MyBase.New
			Me.TableName = "CadNorm_LyConvert_Model"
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
        Public ReadOnly Property ModelNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OwnerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwner
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DoNotDeleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoNotDelete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DoNotModifyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoNotModify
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
        Public ReadOnly Property ModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModified
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CadNorm_LyConvert_ModelRow
            Get
                Return CType(Me.Rows(index),CadNorm_LyConvert_ModelRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CadNorm_LyConvert_ModelRowChanging As CadNorm_LyConvert_ModelRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CadNorm_LyConvert_ModelRowChanged As CadNorm_LyConvert_ModelRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CadNorm_LyConvert_ModelRowDeleting As CadNorm_LyConvert_ModelRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CadNorm_LyConvert_ModelRowDeleted As CadNorm_LyConvert_ModelRowChangeEventHandler
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddCadNorm_LyConvert_ModelRow(ByVal row As CadNorm_LyConvert_ModelRow)
			Me.Rows.Add(row)
		End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddCadNorm_LyConvert_ModelRow(ByVal ModelName As String, ByVal Description As String, ByVal Owner As String, ByVal DoNotDelete As Boolean, ByVal DoNotModify As Boolean, ByVal Create As String, ByVal Modified As Date, ByVal Id As String) As CadNorm_LyConvert_ModelRow
            Dim rowCadNorm_LyConvert_ModelRow As CadNorm_LyConvert_ModelRow = CType(Me.NewRow,CadNorm_LyConvert_ModelRow)
            Dim columnValuesArray() As Object = New Object() {ModelName, Description, Owner, DoNotDelete, DoNotModify, Create, Modified, Id}
            rowCadNorm_LyConvert_ModelRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCadNorm_LyConvert_ModelRow)
            Return rowCadNorm_LyConvert_ModelRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByModelName(ByVal ModelName As String) As CadNorm_LyConvert_ModelRow
            Return CType(Me.Rows.Find(New Object() {ModelName}),CadNorm_LyConvert_ModelRow)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CadNorm_LyConvert_ModelDataTable = CType(MyBase.Clone,CadNorm_LyConvert_ModelDataTable)
            cln.InitVars
            Return cln
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CadNorm_LyConvert_ModelDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnModelName = MyBase.Columns("ModelName")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnOwner = MyBase.Columns("Owner")
            Me.columnDoNotDelete = MyBase.Columns("DoNotDelete")
            Me.columnDoNotModify = MyBase.Columns("DoNotModify")
            Me.columnCreate = MyBase.Columns("Create")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnId = MyBase.Columns("Id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnModelName = New Global.System.Data.DataColumn("ModelName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelName)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnOwner = New Global.System.Data.DataColumn("Owner", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwner)
            Me.columnDoNotDelete = New Global.System.Data.DataColumn("DoNotDelete", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoNotDelete)
            Me.columnDoNotModify = New Global.System.Data.DataColumn("DoNotModify", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoNotModify)
            Me.columnCreate = New Global.System.Data.DataColumn("Create", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreate)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnModelName}, true))
            Me.columnModelName.AllowDBNull = false
            Me.columnModelName.Unique = true
            Me.columnModelName.DefaultValue = CType("- Aucun -",String)
            Me.columnModelName.MaxLength = 50
            Me.columnDescription.DefaultValue = CType("",String)
            Me.columnDescription.MaxLength = 255
            Me.columnOwner.DefaultValue = CType("",String)
            Me.columnOwner.MaxLength = 50
            Me.columnDoNotDelete.DefaultValue = CType(false,Boolean)
            Me.columnDoNotModify.DefaultValue = CType(false,Boolean)
            Me.columnCreate.DefaultValue = CType("USER",String)
            Me.columnCreate.MaxLength = 10
            Me.columnId.DefaultValue = CType("",String)
            Me.columnId.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewCadNorm_LyConvert_ModelRow() As CadNorm_LyConvert_ModelRow
            Return CType(Me.NewRow,CadNorm_LyConvert_ModelRow)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CadNorm_LyConvert_ModelRow(builder)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CadNorm_LyConvert_ModelRow)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If (Not (Me.CadNorm_LyConvert_ModelRowChangedEvent) Is Nothing) Then
				RaiseEvent CadNorm_LyConvert_ModelRowChanged(Me, New CadNorm_LyConvert_ModelRowChangeEvent(CType(e.Row,CadNorm_LyConvert_ModelRow), e.Action))
			End If
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.CadNorm_LyConvert_ModelRowChangingEvent) Is Nothing) Then
				RaiseEvent CadNorm_LyConvert_ModelRowChanging(Me, New CadNorm_LyConvert_ModelRowChangeEvent(CType(e.Row,CadNorm_LyConvert_ModelRow), e.Action))
			End If
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.CadNorm_LyConvert_ModelRowDeletedEvent) Is Nothing) Then
				RaiseEvent CadNorm_LyConvert_ModelRowDeleted(Me, New CadNorm_LyConvert_ModelRowChangeEvent(CType(e.Row,CadNorm_LyConvert_ModelRow), e.Action))
			End If
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.CadNorm_LyConvert_ModelRowDeletingEvent) Is Nothing) Then
				RaiseEvent CadNorm_LyConvert_ModelRowDeleting(Me, New CadNorm_LyConvert_ModelRowChangeEvent(CType(e.Row,CadNorm_LyConvert_ModelRow), e.Action))
			End If
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveCadNorm_LyConvert_ModelRow(ByVal row As CadNorm_LyConvert_ModelRow)
			Me.Rows.Remove(row)
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAcLyConvert = New DsAcLyConvert()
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
            attribute2.FixedValue = "CadNorm_LyConvert_ModelDataTable"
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
    '''Represente la table typée CadNorm_LyConvert.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CadNorm_LyConvertDataTable
        Inherits Global.System.Data.TypedTableBase(Of CadNorm_LyConvertRow)
        
        Private columnModelName As Global.System.Data.DataColumn
        
        Private columncLayerName As Global.System.Data.DataColumn
        
        Private columnLayerName As Global.System.Data.DataColumn
        
        Private columnCadNorm As Global.System.Data.DataColumn
        
        Private columnColorIndex As Global.System.Data.DataColumn
        
        Private columnFreeze As Global.System.Data.DataColumn
        
        Private columnLock As Global.System.Data.DataColumn
        
        Private columnLayerOn As Global.System.Data.DataColumn
        
        Private columnLineType As Global.System.Data.DataColumn
        
        Private columnLineWeight As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnOwner As Global.System.Data.DataColumn
        
        Private columnDoNotDelete As Global.System.Data.DataColumn
        
        Private columnDoNotModify As Global.System.Data.DataColumn
        
        Private columnCreate As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnId As Global.System.Data.DataColumn
        
        Private columnItemUse As Global.System.Data.DataColumn
        
        Private columnAliasName As Global.System.Data.DataColumn
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
			MyBase.New
			Me.TableName = "CadNorm_LyConvert"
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
        Public ReadOnly Property ModelNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property cLayerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncLayerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LayerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLayerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CadNormColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCadNorm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ColorIndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColorIndex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FreezeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreeze
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LockColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLock
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LayerOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLayerOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LineTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLineType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LineWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLineWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OwnerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwner
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DoNotDeleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoNotDelete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DoNotModifyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoNotModify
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
        Public ReadOnly Property ModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModified
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ItemUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemUse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AliasNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAliasName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CadNorm_LyConvertRow
            Get
                Return CType(Me.Rows(index),CadNorm_LyConvertRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CadNorm_LyConvertRowChanging As CadNorm_LyConvertRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CadNorm_LyConvertRowChanged As CadNorm_LyConvertRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CadNorm_LyConvertRowDeleting As CadNorm_LyConvertRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CadNorm_LyConvertRowDeleted As CadNorm_LyConvertRowChangeEventHandler
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddCadNorm_LyConvertRow(ByVal row As CadNorm_LyConvertRow)
			Me.Rows.Add(row)
		End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddCadNorm_LyConvertRow(ByVal parentCadNorm_LyConvert_ModelRowByLyConvertModelToLyConvert As CadNorm_LyConvert_ModelRow, ByVal cLayerName As String, ByVal LayerName As String, ByVal CadNorm As String, ByVal ColorIndex As Short, ByVal Freeze As Boolean, ByVal [Lock] As Boolean, ByVal LayerOn As Boolean, ByVal LineType As String, ByVal LineWeight As Short, ByVal Description As String, ByVal Owner As String, ByVal DoNotDelete As Boolean, ByVal DoNotModify As Boolean, ByVal Create As String, ByVal Modified As Date, ByVal Id As String, ByVal ItemUse As Short, ByVal AliasName As String) As CadNorm_LyConvertRow
            Dim rowCadNorm_LyConvertRow As CadNorm_LyConvertRow = CType(Me.NewRow,CadNorm_LyConvertRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, cLayerName, LayerName, CadNorm, ColorIndex, Freeze, [Lock], LayerOn, LineType, LineWeight, Description, Owner, DoNotDelete, DoNotModify, Create, Modified, Id, ItemUse, AliasName}
            If (Not (parentCadNorm_LyConvert_ModelRowByLyConvertModelToLyConvert) Is Nothing) Then
                columnValuesArray(0) = parentCadNorm_LyConvert_ModelRowByLyConvertModelToLyConvert(0)
            End If
            rowCadNorm_LyConvertRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCadNorm_LyConvertRow)
            Return rowCadNorm_LyConvertRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByModelNamecLayerName(ByVal ModelName As String, ByVal cLayerName As String) As CadNorm_LyConvertRow
            Return CType(Me.Rows.Find(New Object() {ModelName, cLayerName}),CadNorm_LyConvertRow)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CadNorm_LyConvertDataTable = CType(MyBase.Clone,CadNorm_LyConvertDataTable)
            cln.InitVars
            Return cln
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CadNorm_LyConvertDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnModelName = MyBase.Columns("ModelName")
            Me.columncLayerName = MyBase.Columns("cLayerName")
            Me.columnLayerName = MyBase.Columns("LayerName")
            Me.columnCadNorm = MyBase.Columns("CadNorm")
            Me.columnColorIndex = MyBase.Columns("ColorIndex")
            Me.columnFreeze = MyBase.Columns("Freeze")
            Me.columnLock = MyBase.Columns("Lock")
            Me.columnLayerOn = MyBase.Columns("LayerOn")
            Me.columnLineType = MyBase.Columns("LineType")
            Me.columnLineWeight = MyBase.Columns("LineWeight")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnOwner = MyBase.Columns("Owner")
            Me.columnDoNotDelete = MyBase.Columns("DoNotDelete")
            Me.columnDoNotModify = MyBase.Columns("DoNotModify")
            Me.columnCreate = MyBase.Columns("Create")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnId = MyBase.Columns("Id")
            Me.columnItemUse = MyBase.Columns("ItemUse")
            Me.columnAliasName = MyBase.Columns("AliasName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnModelName = New Global.System.Data.DataColumn("ModelName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelName)
            Me.columncLayerName = New Global.System.Data.DataColumn("cLayerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncLayerName)
            Me.columnLayerName = New Global.System.Data.DataColumn("LayerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLayerName)
            Me.columnCadNorm = New Global.System.Data.DataColumn("CadNorm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCadNorm)
            Me.columnColorIndex = New Global.System.Data.DataColumn("ColorIndex", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorIndex)
            Me.columnFreeze = New Global.System.Data.DataColumn("Freeze", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreeze)
            Me.columnLock = New Global.System.Data.DataColumn("Lock", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLock)
            Me.columnLayerOn = New Global.System.Data.DataColumn("LayerOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLayerOn)
            Me.columnLineType = New Global.System.Data.DataColumn("LineType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLineType)
            Me.columnLineWeight = New Global.System.Data.DataColumn("LineWeight", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLineWeight)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnOwner = New Global.System.Data.DataColumn("Owner", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwner)
            Me.columnDoNotDelete = New Global.System.Data.DataColumn("DoNotDelete", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoNotDelete)
            Me.columnDoNotModify = New Global.System.Data.DataColumn("DoNotModify", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoNotModify)
            Me.columnCreate = New Global.System.Data.DataColumn("Create", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreate)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnItemUse = New Global.System.Data.DataColumn("ItemUse", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemUse)
            Me.columnAliasName = New Global.System.Data.DataColumn("AliasName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliasName)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnModelName, Me.columncLayerName}, true))
            Me.columnModelName.AllowDBNull = false
            Me.columnModelName.DefaultValue = CType("- Aucun -",String)
            Me.columnModelName.MaxLength = 50
            Me.columncLayerName.AllowDBNull = false
            Me.columncLayerName.DefaultValue = CType("",String)
            Me.columncLayerName.MaxLength = 50
            Me.columnLayerName.DefaultValue = CType("",String)
            Me.columnLayerName.MaxLength = 50
            Me.columnCadNorm.DefaultValue = CType("",String)
            Me.columnCadNorm.MaxLength = 22
            Me.columnColorIndex.DefaultValue = CType(7,Short)
            Me.columnFreeze.DefaultValue = CType(false,Boolean)
            Me.columnLock.DefaultValue = CType(false,Boolean)
            Me.columnLayerOn.DefaultValue = CType(true,Boolean)
            Me.columnLineType.DefaultValue = CType("Continuous",String)
            Me.columnLineType.MaxLength = 50
            Me.columnLineWeight.DefaultValue = CType(-3,Short)
            Me.columnDescription.DefaultValue = CType("",String)
            Me.columnDescription.MaxLength = 50
            Me.columnOwner.DefaultValue = CType("",String)
            Me.columnOwner.MaxLength = 50
            Me.columnDoNotDelete.DefaultValue = CType(false,Boolean)
            Me.columnDoNotModify.DefaultValue = CType(false,Boolean)
            Me.columnCreate.DefaultValue = CType("USER",String)
            Me.columnCreate.MaxLength = 10
            Me.columnId.DefaultValue = CType("",String)
            Me.columnId.MaxLength = 255
            Me.columnItemUse.DefaultValue = CType(0,Short)
            Me.columnAliasName.DefaultValue = CType("",String)
            Me.columnAliasName.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewCadNorm_LyConvertRow() As CadNorm_LyConvertRow
            Return CType(Me.NewRow,CadNorm_LyConvertRow)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CadNorm_LyConvertRow(builder)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CadNorm_LyConvertRow)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If (Not (Me.CadNorm_LyConvertRowChangedEvent) Is Nothing) Then
				RaiseEvent CadNorm_LyConvertRowChanged(Me, New CadNorm_LyConvertRowChangeEvent(CType(e.Row,CadNorm_LyConvertRow), e.Action))
			End If
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.CadNorm_LyConvertRowChangingEvent) Is Nothing) Then
				RaiseEvent CadNorm_LyConvertRowChanging(Me, New CadNorm_LyConvertRowChangeEvent(CType(e.Row,CadNorm_LyConvertRow), e.Action))
			End If
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.CadNorm_LyConvertRowDeletedEvent) Is Nothing) Then
				RaiseEvent CadNorm_LyConvertRowDeleted(Me, New CadNorm_LyConvertRowChangeEvent(CType(e.Row,CadNorm_LyConvertRow), e.Action))
			End If
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.CadNorm_LyConvertRowDeletingEvent) Is Nothing) Then
				RaiseEvent CadNorm_LyConvertRowDeleting(Me, New CadNorm_LyConvertRowChangeEvent(CType(e.Row,CadNorm_LyConvertRow), e.Action))
			End If
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveCadNorm_LyConvertRow(ByVal row As CadNorm_LyConvertRow)
			Me.Rows.Remove(row)
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAcLyConvert = New DsAcLyConvert()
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
            attribute2.FixedValue = "CadNorm_LyConvertDataTable"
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
    '''Represente les lignes de table CadNorm_LyConvert.
    '''</summary>
    Public Class CadNorm_LyConvertRow
        Inherits Global.System.Data.DataRow
        
        Private tableCadNorm_LyConvert As CadNorm_LyConvertDataTable
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tableCadNorm_LyConvert = CType(Me.Table,CadNorm_LyConvertDataTable)
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ModelName() As String
            Get
                Return CType(Me(Me.tableCadNorm_LyConvert.ModelNameColumn),String)
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.ModelNameColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property cLayerName() As String
            Get
                Return CType(Me(Me.tableCadNorm_LyConvert.cLayerNameColumn),String)
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.cLayerNameColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LayerName() As String
            Get
                If Me.IsLayerNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.LayerNameColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.LayerNameColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CadNorm() As String
            Get
                If Me.IsCadNormNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.CadNormColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.CadNormColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ColorIndex() As Short
            Get
                If Me.IsColorIndexNull Then
                    Return CType(7,Short)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.ColorIndexColumn),Short)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.ColorIndexColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freeze() As Boolean
            Get
                If Me.IsFreezeNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.FreezeColumn),Boolean)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.FreezeColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Lock() As Boolean
            Get
                If Me.IsLockNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.LockColumn),Boolean)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.LockColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LayerOn() As Boolean
            Get
                If Me.IsLayerOnNull Then
                    Return CType(true,Boolean)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.LayerOnColumn),Boolean)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.LayerOnColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LineType() As String
            Get
                If Me.IsLineTypeNull Then
                    Return "Continuous"
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.LineTypeColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.LineTypeColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LineWeight() As Short
            Get
                If Me.IsLineWeightNull Then
                    Return CType(-3,Short)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.LineWeightColumn),Short)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.LineWeightColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.DescriptionColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.DescriptionColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Owner() As String
            Get
                If Me.IsOwnerNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.OwnerColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.OwnerColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DoNotDelete() As Boolean
            Get
                If Me.IsDoNotDeleteNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.DoNotDeleteColumn),Boolean)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.DoNotDeleteColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DoNotModify() As Boolean
            Get
                If Me.IsDoNotModifyNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.DoNotModifyColumn),Boolean)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.DoNotModifyColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Create() As String
            Get
                If Me.IsCreateNull Then
                    Return "USER"
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.CreateColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.CreateColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCadNorm_LyConvert.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Modified' dans la table 'CadNorm_LyConvert' est DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.ModifiedColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Id() As String
            Get
                If Me.IsIdNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.IdColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.IdColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ItemUse() As Short
            Get
                If Me.IsItemUseNull Then
                    Return CType(0,Short)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.ItemUseColumn),Short)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.ItemUseColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AliasName() As String
            Get
                If Me.IsAliasNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert.AliasNameColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert.AliasNameColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CadNorm_LyConvert_ModelRow() As CadNorm_LyConvert_ModelRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("LyConvertModelToLyConvert")),CadNorm_LyConvert_ModelRow)
            End Get
            Set
				Me.SetParentRow(value, Me.Table.ParentRelations("LyConvertModelToLyConvert"))
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLayerNameNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.LayerNameColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLayerNameNull()
			Me(Me.tableCadNorm_LyConvert.LayerNameColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCadNormNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.CadNormColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCadNormNull()
			Me(Me.tableCadNorm_LyConvert.CadNormColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsColorIndexNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.ColorIndexColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetColorIndexNull()
			Me(Me.tableCadNorm_LyConvert.ColorIndexColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsFreezeNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.FreezeColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetFreezeNull()
			Me(Me.tableCadNorm_LyConvert.FreezeColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLockNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.LockColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLockNull()
			Me(Me.tableCadNorm_LyConvert.LockColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLayerOnNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.LayerOnColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLayerOnNull()
			Me(Me.tableCadNorm_LyConvert.LayerOnColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLineTypeNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.LineTypeColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLineTypeNull()
			Me(Me.tableCadNorm_LyConvert.LineTypeColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLineWeightNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.LineWeightColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLineWeightNull()
			Me(Me.tableCadNorm_LyConvert.LineWeightColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.DescriptionColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDescriptionNull()
			Me(Me.tableCadNorm_LyConvert.DescriptionColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOwnerNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.OwnerColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOwnerNull()
			Me(Me.tableCadNorm_LyConvert.OwnerColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDoNotDeleteNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.DoNotDeleteColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDoNotDeleteNull()
			Me(Me.tableCadNorm_LyConvert.DoNotDeleteColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDoNotModifyNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.DoNotModifyColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDoNotModifyNull()
			Me(Me.tableCadNorm_LyConvert.DoNotModifyColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCreateNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.CreateColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCreateNull()
			Me(Me.tableCadNorm_LyConvert.CreateColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.ModifiedColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetModifiedNull()
			Me(Me.tableCadNorm_LyConvert.ModifiedColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIdNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.IdColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIdNull()
			Me(Me.tableCadNorm_LyConvert.IdColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsItemUseNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.ItemUseColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetItemUseNull()
			Me(Me.tableCadNorm_LyConvert.ItemUseColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAliasNameNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert.AliasNameColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAliasNameNull()
			Me(Me.tableCadNorm_LyConvert.AliasNameColumn) = Global.System.Convert.DBNull
		End Sub
    End Class
    
    '''<summary>
    '''Represente les lignes de table CadNorm_LyConvert_Model.
    '''</summary>
    Public Class CadNorm_LyConvert_ModelRow
        Inherits Global.System.Data.DataRow
        
        Private tableCadNorm_LyConvert_Model As CadNorm_LyConvert_ModelDataTable
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tableCadNorm_LyConvert_Model = CType(Me.Table,CadNorm_LyConvert_ModelDataTable)
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ModelName() As String
            Get
                Return CType(Me(Me.tableCadNorm_LyConvert_Model.ModelNameColumn),String)
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert_Model.ModelNameColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert_Model.DescriptionColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert_Model.DescriptionColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Owner() As String
            Get
                If Me.IsOwnerNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert_Model.OwnerColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert_Model.OwnerColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DoNotDelete() As Boolean
            Get
                If Me.IsDoNotDeleteNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert_Model.DoNotDeleteColumn),Boolean)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert_Model.DoNotDeleteColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DoNotModify() As Boolean
            Get
                If Me.IsDoNotModifyNull Then
                    Return CType(false,Boolean)
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert_Model.DoNotModifyColumn),Boolean)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert_Model.DoNotModifyColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Create() As String
            Get
                If Me.IsCreateNull Then
                    Return "USER"
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert_Model.CreateColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert_Model.CreateColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Modified() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCadNorm_LyConvert_Model.ModifiedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Modified' dans la table 'CadNorm_LyConvert_Model' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert_Model.ModifiedColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Id() As String
            Get
                If Me.IsIdNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_LyConvert_Model.IdColumn),String)
                End If
            End Get
            Set
				Me(Me.tableCadNorm_LyConvert_Model.IdColumn) = value
			End Set
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert_Model.DescriptionColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDescriptionNull()
			Me(Me.tableCadNorm_LyConvert_Model.DescriptionColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsOwnerNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert_Model.OwnerColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetOwnerNull()
			Me(Me.tableCadNorm_LyConvert_Model.OwnerColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDoNotDeleteNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert_Model.DoNotDeleteColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDoNotDeleteNull()
			Me(Me.tableCadNorm_LyConvert_Model.DoNotDeleteColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsDoNotModifyNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert_Model.DoNotModifyColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetDoNotModifyNull()
			Me(Me.tableCadNorm_LyConvert_Model.DoNotModifyColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCreateNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert_Model.CreateColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCreateNull()
			Me(Me.tableCadNorm_LyConvert_Model.CreateColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert_Model.ModifiedColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetModifiedNull()
			Me(Me.tableCadNorm_LyConvert_Model.ModifiedColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIdNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_LyConvert_Model.IdColumn)
        End Function
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIdNull()
			Me(Me.tableCadNorm_LyConvert_Model.IdColumn) = Global.System.Convert.DBNull
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetCadNorm_LyConvertRows() As CadNorm_LyConvertRow()
            If (Me.Table.ChildRelations("LyConvertModelToLyConvert") Is Nothing) Then
                Return New CadNorm_LyConvertRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("LyConvertModelToLyConvert")),CadNorm_LyConvertRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''CadNorm_LyConvertRowChangeEvent correspond aux arguments suivants: 
    '''- "Rangée"
    '''- "Action"
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class CadNorm_LyConvertRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CadNorm_LyConvertRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As CadNorm_LyConvertRow, ByVal action As Global.System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As CadNorm_LyConvertRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''CadNorm_LyConvert_ModelRowChangeEvent correspond aux arguments suivants: 
    '''- "Rangée"
    '''- "Action"
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Class CadNorm_LyConvert_ModelRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CadNorm_LyConvert_ModelRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New(ByVal row As CadNorm_LyConvert_ModelRow, ByVal action As Global.System.Data.DataRowAction)
			MyBase.New
			Me.eventRow = row
			Me.eventAction = action
		End Sub
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Row() As CadNorm_LyConvert_ModelRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
