Partial Public Class DsCatalogue
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TblListCatalogueDataTable
        Inherits Global.System.Data.TypedTableBase(Of TblListCatalogueRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event TblListCatalogueRowDeleted As TblListCatalogueRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddTblListCatalogueRow(ByVal row As TblListCatalogueRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddTblListCatalogueRow(ByVal Tarif As String, ByVal Information As String, ByVal DataBaseName As String, ByVal NoTarif As String, ByVal URL As String, ByVal IdList As Integer, ByVal IdYear As Short, ByVal Loaded As Boolean) As TblListCatalogueRow
            Dim rowTblListCatalogueRow As TblListCatalogueRow = CType(Me.NewRow,TblListCatalogueRow)
            Dim columnValuesArray() As Object = New Object() {Tarif, Information, DataBaseName, NoTarif, URL, IdList, IdYear, Loaded}
            rowTblListCatalogueRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblListCatalogueRow)
            Return rowTblListCatalogueRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByTarif(ByVal Tarif As String) As TblListCatalogueRow
            Return CType(Me.Rows.Find(New Object() {Tarif}),TblListCatalogueRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblListCatalogueDataTable = CType(MyBase.Clone,TblListCatalogueDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblListCatalogueDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTarif = MyBase.Columns("Tarif")
            Me.columnInformation = MyBase.Columns("Information")
            Me.columnDataBaseName = MyBase.Columns("DataBaseName")
            Me.columnNoTarif = MyBase.Columns("NoTarif")
            Me.columnURL = MyBase.Columns("URL")
            Me.columnIdList = MyBase.Columns("IdList")
            Me.columnIdYear = MyBase.Columns("IdYear")
            Me.columnLoaded = MyBase.Columns("Loaded")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTarif = New Global.System.Data.DataColumn("Tarif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarif)
            Me.columnInformation = New Global.System.Data.DataColumn("Information", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInformation)
            Me.columnDataBaseName = New Global.System.Data.DataColumn("DataBaseName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataBaseName)
            Me.columnNoTarif = New Global.System.Data.DataColumn("NoTarif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoTarif)
            Me.columnURL = New Global.System.Data.DataColumn("URL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnURL)
            Me.columnIdList = New Global.System.Data.DataColumn("IdList", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdList)
            Me.columnIdYear = New Global.System.Data.DataColumn("IdYear", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdYear)
            Me.columnLoaded = New Global.System.Data.DataColumn("Loaded", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoaded)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTarif}, true))
            Me.columnTarif.AllowDBNull = false
            Me.columnTarif.Unique = true
            Me.columnTarif.DefaultValue = CType("",String)
            Me.columnTarif.MaxLength = 50
            Me.columnInformation.DefaultValue = CType("",String)
            Me.columnDataBaseName.DefaultValue = CType("",String)
            Me.columnNoTarif.DefaultValue = CType("",String)
            Me.columnNoTarif.MaxLength = 20
            Me.columnURL.DefaultValue = CType("",String)
            Me.columnURL.MaxLength = 536870910
            Me.columnIdList.DefaultValue = CType(0,Integer)
            Me.columnIdYear.DefaultValue = CType(0,Short)
            Me.columnLoaded.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewTblListCatalogueRow() As TblListCatalogueRow
            Return CType(Me.NewRow,TblListCatalogueRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblListCatalogueRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblListCatalogueRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblListCatalogueRowChangedEvent) Is Nothing) Then
                RaiseEvent TblListCatalogueRowChanged(Me, New TblListCatalogueRowChangeEvent(CType(e.Row,TblListCatalogueRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblListCatalogueRowChangingEvent) Is Nothing) Then
                RaiseEvent TblListCatalogueRowChanging(Me, New TblListCatalogueRowChangeEvent(CType(e.Row,TblListCatalogueRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblListCatalogueRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblListCatalogueRowDeleted(Me, New TblListCatalogueRowChangeEvent(CType(e.Row,TblListCatalogueRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblListCatalogueRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblListCatalogueRowDeleting(Me, New TblListCatalogueRowChangeEvent(CType(e.Row,TblListCatalogueRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveTblListCatalogueRow(ByVal row As TblListCatalogueRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsCatalogue = New DsCatalogue()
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
            attribute2.FixedValue = "TblListCatalogueDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Article_TarifsRow
        Inherits Global.System.Data.DataRow
        
        Private tableArticle_Tarifs As Article_TarifsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArticle_Tarifs = CType(Me.Table,Article_TarifsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                Return CType(Me(Me.tableArticle_Tarifs.TarifColumn),String)
            End Get
            Set
                Me(Me.tableArticle_Tarifs.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Information() As String
            Get
                If Me.IsInformationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Tarifs.InformationColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tarifs.InformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoTarif() As String
            Get
                If Me.IsNoTarifNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Tarifs.NoTarifColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tarifs.NoTarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property URL() As String
            Get
                If Me.IsURLNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Tarifs.URLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tarifs.URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IdList() As Integer
            Get
                If Me.IsIdListNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArticle_Tarifs.IdListColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tarifs.IdListColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IdYear() As Short
            Get
                If Me.IsIdYearNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArticle_Tarifs.IdYearColumn),Short)
                End If
            End Get
            Set
                Me(Me.tableArticle_Tarifs.IdYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInformationNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tarifs.InformationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInformationNull()
            Me(Me.tableArticle_Tarifs.InformationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNoTarifNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tarifs.NoTarifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNoTarifNull()
            Me(Me.tableArticle_Tarifs.NoTarifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsURLNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tarifs.URLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetURLNull()
            Me(Me.tableArticle_Tarifs.URLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIdListNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tarifs.IdListColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIdListNull()
            Me(Me.tableArticle_Tarifs.IdListColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIdYearNull() As Boolean
            Return Me.IsNull(Me.tableArticle_Tarifs.IdYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIdYearNull()
            Me(Me.tableArticle_Tarifs.IdYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetArticle_Tarifs_SettingsRows() As Article_Tarifs_SettingsRow()
            If (Me.Table.ChildRelations("TarifToSettings") Is Nothing) Then
                Return New Article_Tarifs_SettingsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("TarifToSettings")),Article_Tarifs_SettingsRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetArticle_TabellesRows() As Article_TabellesRow()
            If (Me.Table.ChildRelations("TarifToTabelles") Is Nothing) Then
                Return New Article_TabellesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("TarifToTabelles")),Article_TabellesRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetArticle_DimensionRows() As Article_DimensionRow()
            If (Me.Table.ChildRelations("TarifToDimension") Is Nothing) Then
                Return New Article_DimensionRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("TarifToDimension")),Article_DimensionRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetArticle_TexteRows() As Article_TexteRow()
            If (Me.Table.ChildRelations("TarifToTexte") Is Nothing) Then
                Return New Article_TexteRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("TarifToTexte")),Article_TexteRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Article_TexteRow
        Inherits Global.System.Data.DataRow
        
        Private tableArticle_Texte As Article_TexteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArticle_Texte = CType(Me.Table,Article_TexteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Tarif() As String
            Get
                Return CType(Me(Me.tableArticle_Texte.TarifColumn),String)
            End Get
            Set
                Me(Me.tableArticle_Texte.TarifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoArticle() As String
            Get
                Return CType(Me(Me.tableArticle_Texte.NoArticleColumn),String)
            End Get
            Set
                Me(Me.tableArticle_Texte.NoArticleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TarifSSIV() As String
            Get
                If Me.IsTarifSSIVNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.TarifSSIVColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.TarifSSIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoSSIV() As Single
            Get
                If Me.IsNoSSIVNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Texte.NoSSIVColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.NoSSIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property EDVSSIV() As Integer
            Get
                If Me.IsEDVSSIVNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableArticle_Texte.EDVSSIVColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.EDVSSIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TarifCAN() As String
            Get
                If Me.IsTarifCANNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.TarifCANColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.TarifCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoCAN() As Single
            Get
                If Me.IsNoCANNull Then
                    Return 0.0!
                Else
                    Return CType(Me(Me.tableArticle_Texte.NoCANColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.NoCANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoFabriquant() As String
            Get
                If Me.IsNoFabriquantNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.NoFabriquantColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.NoFabriquantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Désignation() As String
            Get
                If Me.IsDésignationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.DésignationColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.DésignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Libellé() As String
            Get
                If Me.IsLibelléNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.LibelléColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.LibelléColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Unité() As String
            Get
                If Me.IsUnitéNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableArticle_Texte.UnitéColumn),String)
                End If
            End Get
            Set
                Me(Me.tableArticle_Texte.UnitéColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
