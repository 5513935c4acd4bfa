Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsAcCadNorm
    Inherits Global.System.Data.DataSet

    Partial Public Class CadNorm_AliasDataTable
        Inherits Global.System.Data.TypedTableBase(Of CadNorm_AliasRow)

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Overloads Sub AddCadNorm_AliasRow(ByVal row As CadNorm_AliasRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Overloads Function AddCadNorm_AliasRow(ByVal Categorie As String, ByVal AliasName As String, ByVal LayerName As String, ByVal LayerNamePrefix As String, ByVal cLayerName As String, ByVal CeColorIndex As Short, _
                                                        ByVal CadNorm As String, ByVal Description As String, ByVal ColorIndex As Short, ByVal Freeze As Boolean, ByVal Lock As Boolean, ByVal LayerOn As Boolean, ByVal LineType As String, ByVal LineWeight As Short, _
                                                        ByVal Create As String, ByVal Modified As Date, ByVal Id As String, ByVal Owner As String, ByVal DoNotDelete As Boolean, ByVal DoNotModify As Boolean) As CadNorm_AliasRow
            Dim rowCadNorm_AliasRow As CadNorm_AliasRow = CType(Me.NewRow, CadNorm_AliasRow)
            Dim columnValuesArray() As Object = New Object() {Categorie, AliasName, LayerName, LayerNamePrefix, cLayerName, CeColorIndex, CadNorm, Description, ColorIndex, Freeze, Lock, LayerOn, LineType, LineWeight, Create, Modified, Id, Owner, DoNotDelete, DoNotModify}
            rowCadNorm_AliasRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCadNorm_AliasRow)
            Return rowCadNorm_AliasRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function FindByAliasName(ByVal AliasName As String) As CadNorm_AliasRow
            Return CType(Me.Rows.Find(New Object() {AliasName}), CadNorm_AliasRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CadNorm_AliasDataTable = CType(MyBase.Clone, CadNorm_AliasDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CadNorm_AliasDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Friend Sub InitVars()
            Me.columnCategorie = MyBase.Columns("Categorie")
            Me.columnAliasName = MyBase.Columns("AliasName")
            Me.columnLayerName = MyBase.Columns("LayerName")
            Me.columnLayerNamePrefix = MyBase.Columns("LayerNamePrefix")
            Me.columncLayerName = MyBase.Columns("cLayerName")
            Me.columnCeColorIndex = MyBase.Columns("CeColorIndex")
            Me.columnCadNorm = MyBase.Columns("CadNorm")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnColorIndex = MyBase.Columns("ColorIndex")
            Me.columnFreeze = MyBase.Columns("Freeze")
            Me.columnLock = MyBase.Columns("Lock")
            Me.columnLayerOn = MyBase.Columns("LayerOn")
            Me.columnLineType = MyBase.Columns("LineType")
            Me.columnLineWeight = MyBase.Columns("LineWeight")
            Me.columnCreate = MyBase.Columns("Create")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnId = MyBase.Columns("Id")
            Me.columnOwner = MyBase.Columns("Owner")
            Me.columnDoNotDelete = MyBase.Columns("DoNotDelete")
            Me.columnDoNotModify = MyBase.Columns("DoNotModify")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Private Sub InitClass()
            Me.columnCategorie = New Global.System.Data.DataColumn("Categorie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategorie)
            Me.columnAliasName = New Global.System.Data.DataColumn("AliasName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliasName)
            Me.columnLayerName = New Global.System.Data.DataColumn("LayerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLayerName)
            Me.columnLayerNamePrefix = New Global.System.Data.DataColumn("LayerNamePrefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLayerNamePrefix)
            Me.columncLayerName = New Global.System.Data.DataColumn("cLayerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncLayerName)
            Me.columnCeColorIndex = New Global.System.Data.DataColumn("CeColorIndex", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCeColorIndex)
            Me.columnCadNorm = New Global.System.Data.DataColumn("CadNorm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCadNorm)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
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
            Me.columnCreate = New Global.System.Data.DataColumn("Create", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreate)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnOwner = New Global.System.Data.DataColumn("Owner", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwner)
            Me.columnDoNotDelete = New Global.System.Data.DataColumn("DoNotDelete", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoNotDelete)
            Me.columnDoNotModify = New Global.System.Data.DataColumn("DoNotModify", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoNotModify)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAliasName}, True))
            Me.columnCategorie.DefaultValue = ""
            Me.columnCategorie.MaxLength = 10
            Me.columnAliasName.AllowDBNull = False
            Me.columnAliasName.Unique = True
            Me.columnAliasName.DefaultValue = "Alias_"
            Me.columnAliasName.MaxLength = 50
            Me.columnLayerName.DefaultValue = "0"
            Me.columnLayerName.MaxLength = 50
            Me.columnLayerNamePrefix.DefaultValue = ""
            Me.columncLayerName.DefaultValue = ""
            Me.columncLayerName.MaxLength = 50
            Me.columnCeColorIndex.DefaultValue = CType(256, Short)
            Me.columnCadNorm.DefaultValue = ""
            Me.columnCadNorm.MaxLength = 22
            Me.columnDescription.DefaultValue = ""
            Me.columnDescription.MaxLength = 50
            Me.columnColorIndex.DefaultValue = CType(7, Short)
            Me.columnFreeze.DefaultValue = CType(False, Boolean)
            Me.columnLock.DefaultValue = CType(False, Boolean)
            Me.columnLayerOn.DefaultValue = CType(True, Boolean)
            Me.columnLineType.DefaultValue = "Continuous"
            Me.columnLineType.MaxLength = 50
            Me.columnLineWeight.DefaultValue = CType(-3, Short)
            Me.columnCreate.DefaultValue = "USER"
            Me.columnCreate.MaxLength = 10
            Me.columnId.DefaultValue = ""
            Me.columnId.MaxLength = 255
            Me.columnOwner.DefaultValue = ""
            Me.columnOwner.MaxLength = 50
            Me.columnDoNotDelete.DefaultValue = CType(False, Boolean)
            Me.columnDoNotModify.DefaultValue = CType(False, Boolean)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function NewCadNorm_AliasRow() As CadNorm_AliasRow
            Return CType(Me.NewRow, CadNorm_AliasRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CadNorm_AliasRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CadNorm_AliasRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CadNorm_AliasRowChangedEvent) Is Nothing) Then
                RaiseEvent CadNorm_AliasRowChanged(Me, New CadNorm_AliasRowChangeEvent(CType(e.Row, CadNorm_AliasRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CadNorm_AliasRowChangingEvent) Is Nothing) Then
                RaiseEvent CadNorm_AliasRowChanging(Me, New CadNorm_AliasRowChangeEvent(CType(e.Row, CadNorm_AliasRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CadNorm_AliasRowDeletedEvent) Is Nothing) Then
                RaiseEvent CadNorm_AliasRowDeleted(Me, New CadNorm_AliasRowChangeEvent(CType(e.Row, CadNorm_AliasRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CadNorm_AliasRowDeletingEvent) Is Nothing) Then
                RaiseEvent CadNorm_AliasRowDeleting(Me, New CadNorm_AliasRowChangeEvent(CType(e.Row, CadNorm_AliasRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Sub RemoveCadNorm_AliasRow(ByVal row As CadNorm_AliasRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAcCadNorm = New DsAcCadNorm()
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
            attribute2.FixedValue = "CadNorm_AliasDataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class CadNorm_GroupeDataTable
        Inherits Global.System.Data.TypedTableBase(Of CadNorm_GroupeRow)
        Private columnGroupeName As Global.System.Data.DataColumn
        Private columnModified As Global.System.Data.DataColumn
        Private columnCreate As Global.System.Data.DataColumn
        Private columnId As Global.System.Data.DataColumn
        Private columnPrefixeAlias As Global.System.Data.DataColumn
        Private columnPrefixeLayer As Global.System.Data.DataColumn
        Private columnPrefixeCadNorm As Global.System.Data.DataColumn
        Private columnOwner As Global.System.Data.DataColumn
        Private columnDoNotDelete As Global.System.Data.DataColumn
        Private columnDoNotModify As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn


        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event CadNorm_GroupeRowChanging As CadNorm_GroupeRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event CadNorm_GroupeRowChanged As CadNorm_GroupeRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event CadNorm_GroupeRowDeleting As CadNorm_GroupeRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event CadNorm_GroupeRowDeleted As CadNorm_GroupeRowChangeEventHandler

        Private Sub CadNorm_GroupeDataTable_TableNewRow(ByVal sender As Object, ByVal e As Global.System.Data.DataTableNewRowEventArgs) Handles Me.TableNewRow
            e.Row("DoNotDelete") = False
            e.Row("DoNotModify") = False
            e.Row("Modified") = Date.Now
            e.Row("Id") = Guid.NewGuid().ToString().ToUpper()
            e.Row("Owner") = MelviBex.CsRegistre.GetXRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "Licence\SELREVEL", "Ident", String.Empty)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "CadNorm_Groupe"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property GroupeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupeName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModified
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property CreateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property PrefixeAliasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrefixeAlias
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property PrefixeLayerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrefixeLayer
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property PrefixeCadNormColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrefixeCadNorm
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property OwnerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwner
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DoNotDeleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoNotDelete
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DoNotModifyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoNotModify
            End Get
        End Property

    End Class
End Class
