Partial Public Class DsAcCadNorm
    Inherits Global.System.Data.DataSet

    Partial Public Class CadNorm_CategorieDataTable
        Inherits Global.System.Data.TypedTableBase(Of CadNorm_CategorieRow)

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Event CadNorm_CategorieRowDeleting As CadNorm_CategorieRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Event CadNorm_CategorieRowDeleted As CadNorm_CategorieRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Overloads Sub AddCadNorm_CategorieRow(ByVal row As CadNorm_CategorieRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Overloads Function AddCadNorm_CategorieRow(ByVal Categorie As String, ByVal Description As String) As CadNorm_CategorieRow
            Dim rowCadNorm_CategorieRow As CadNorm_CategorieRow = CType(Me.NewRow, CadNorm_CategorieRow)
            Dim columnValuesArray() As Object = New Object() {Categorie, Description}
            rowCadNorm_CategorieRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCadNorm_CategorieRow)
            Return rowCadNorm_CategorieRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function FindByCategorie(ByVal Categorie As String) As CadNorm_CategorieRow
            Return CType(Me.Rows.Find(New Object() {Categorie}), CadNorm_CategorieRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CadNorm_CategorieDataTable = CType(MyBase.Clone, CadNorm_CategorieDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CadNorm_CategorieDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Friend Sub InitVars()
            Me.columnCategorie = MyBase.Columns("Categorie")
            Me.columnDescription = MyBase.Columns("Description")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Private Sub InitClass()
            Me.columnCategorie = New Global.System.Data.DataColumn("Categorie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategorie)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCategorie}, True))
            Me.columnCategorie.AllowDBNull = False
            Me.columnCategorie.Unique = True
            Me.columnCategorie.DefaultValue = CType("", String)
            Me.columnCategorie.MaxLength = 10
            Me.columnDescription.DefaultValue = CType("", String)
            Me.columnDescription.MaxLength = 50
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function NewCadNorm_CategorieRow() As CadNorm_CategorieRow
            Return CType(Me.NewRow, CadNorm_CategorieRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CadNorm_CategorieRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CadNorm_CategorieRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CadNorm_CategorieRowChangedEvent) Is Nothing) Then
                RaiseEvent CadNorm_CategorieRowChanged(Me, New CadNorm_CategorieRowChangeEvent(CType(e.Row, CadNorm_CategorieRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CadNorm_CategorieRowChangingEvent) Is Nothing) Then
                RaiseEvent CadNorm_CategorieRowChanging(Me, New CadNorm_CategorieRowChangeEvent(CType(e.Row, CadNorm_CategorieRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CadNorm_CategorieRowDeletedEvent) Is Nothing) Then
                RaiseEvent CadNorm_CategorieRowDeleted(Me, New CadNorm_CategorieRowChangeEvent(CType(e.Row, CadNorm_CategorieRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CadNorm_CategorieRowDeletingEvent) Is Nothing) Then
                RaiseEvent CadNorm_CategorieRowDeleting(Me, New CadNorm_CategorieRowChangeEvent(CType(e.Row, CadNorm_CategorieRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Sub RemoveCadNorm_CategorieRow(ByVal row As CadNorm_CategorieRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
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
            attribute2.FixedValue = "CadNorm_CategorieDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class CadNorm_AliasRow
        Inherits Global.System.Data.DataRow

        Private tableCadNorm_Alias As CadNorm_AliasDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCadNorm_Alias = CType(Me.Table, CadNorm_AliasDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property Categorie As String
            Get
                If Me.IsCategorieNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.CategorieColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.CategorieColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property AliasName As String
            Get
                Return CType(Me(Me.tableCadNorm_Alias.AliasNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.AliasNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property LayerName As String
            Get
                If Me.IsLayerNameNull Then
                    Return "0"
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.LayerNameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.LayerNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property LayerNamePrefix As String
            Get
                If Me.IsLayerNamePrefixNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.LayerNamePrefixColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.LayerNamePrefixColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property cLayerName As String
            Get
                If Me.IscLayerNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.cLayerNameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.cLayerNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property CeColorIndex As Short
            Get
                If Me.IsCeColorIndexNull Then
                    Return 256
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.CeColorIndexColumn), Short)
                End If
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCadNorm_Alias.CeColorIndexColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property CadNorm As String
            Get
                If Me.IsCadNormNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.CadNormColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.CadNormColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property Description As String
            Get
                If Me.IsDescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.DescriptionColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.DescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property ColorIndex As Short
            Get
                If Me.IsColorIndexNull Then
                    Return 7
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.ColorIndexColumn), Short)
                End If
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCadNorm_Alias.ColorIndexColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property Freeze As Boolean
            Get
                If Me.IsFreezeNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.FreezeColumn), Boolean)
                End If
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCadNorm_Alias.FreezeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property Lock As Boolean
            Get
                If Me.IsLockNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.LockColumn), Boolean)
                End If
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCadNorm_Alias.LockColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property LayerOn As Boolean
            Get
                If Me.IsLayerOnNull Then
                    Return True
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.LayerOnColumn), Boolean)
                End If
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCadNorm_Alias.LayerOnColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property LineType As String
            Get
                If Me.IsLineTypeNull Then
                    Return "Continuous"
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.LineTypeColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.LineTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property LineWeight As Short
            Get
                If Me.IsLineWeightNull Then
                    Return -3
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.LineWeightColumn), Short)
                End If
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCadNorm_Alias.LineWeightColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property Create As String
            Get
                If Me.IsCreateNull Then
                    Return "USER"
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.CreateColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.CreateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property Modified As Date
            Get
                Try
                    Return CType(Me(Me.tableCadNorm_Alias.ModifiedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Modified' dans la table 'CadNorm_Alias' est DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCadNorm_Alias.ModifiedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property Id As String
            Get
                If Me.IsIdNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.IdColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.IdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property Owner As String
            Get
                If Me.IsOwnerNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.OwnerColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCadNorm_Alias.OwnerColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property DoNotDelete As Boolean
            Get
                If Me.IsDoNotDeleteNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.DoNotDeleteColumn), Boolean)
                End If
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCadNorm_Alias.DoNotDeleteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Property DoNotModify As Boolean
            Get
                If Me.IsDoNotModifyNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableCadNorm_Alias.DoNotModifyColumn), Boolean)
                End If
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCadNorm_Alias.DoNotModifyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function IsCategorieNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_Alias.CategorieColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Sub SetCategorieNull()
            Me(Me.tableCadNorm_Alias.CategorieColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function IsLayerNameNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_Alias.LayerNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Sub SetLayerNameNull()
            Me(Me.tableCadNorm_Alias.LayerNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function IsLayerNamePrefixNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_Alias.LayerNamePrefixColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Sub SetLayerNamePrefixNull()
            Me(Me.tableCadNorm_Alias.LayerNamePrefixColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function IscLayerNameNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_Alias.cLayerNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Sub SetcLayerNameNull()
            Me(Me.tableCadNorm_Alias.cLayerNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function IsCeColorIndexNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_Alias.CeColorIndexColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Sub SetCeColorIndexNull()
            Me(Me.tableCadNorm_Alias.CeColorIndexColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
        Public Function IsCadNormNull() As Boolean
            Return Me.IsNull(Me.tableCadNorm_Alias.CadNormColumn)
        End Function
    End Class

End Class
