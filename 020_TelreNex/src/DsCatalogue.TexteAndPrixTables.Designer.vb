Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsCatalogue
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Article_TexteDataTable
        Inherits Global.System.Data.TypedTableBase(Of Article_TexteRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoUSGBSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoUSGBS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UnitéIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitéId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GenreMatérielIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGenreMatérielID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GenreMatérielColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGenreMatériel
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Article_TexteRow
            Get
                Return CType(Me.Rows(index),Article_TexteRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TexteRowChanging As Article_TexteRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TexteRowChanged As Article_TexteRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TexteRowDeleting As Article_TexteRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TexteRowDeleted As Article_TexteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddArticle_TexteRow(ByVal row As Article_TexteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddArticle_TexteRow(ByVal parentArticle_TarifsRowByTarifToTexte As Article_TarifsRow, ByVal NoArticle As String, ByVal TarifSSIV As String, ByVal NoSSIV As Single, ByVal EDVSSIV As Integer, ByVal TarifCAN As String, ByVal NoCAN As Single, ByVal NoFabriquant As String, ByVal Désignation As String, ByVal Libellé As String, ByVal Unité As String, ByVal Indice1 As String, ByVal Indice2 As String, ByVal Indice3 As String, ByVal ArticlePourcent As Boolean, ByVal Symbole As String, ByVal Vue As String, ByVal NoUSGBS As String, ByVal NoST As String, ByVal UnitéId As Short, ByVal GenreMatérielID As String, ByVal GenreMatériel As String) As Article_TexteRow
            Dim rowArticle_TexteRow As Article_TexteRow = CType(Me.NewRow,Article_TexteRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, NoArticle, TarifSSIV, NoSSIV, EDVSSIV, TarifCAN, NoCAN, NoFabriquant, Désignation, Libellé, Unité, Indice1, Indice2, Indice3, ArticlePourcent, Symbole, Vue, NoUSGBS, NoST, UnitéId, GenreMatérielID, GenreMatériel}
            If (Not (parentArticle_TarifsRowByTarifToTexte) Is Nothing) Then
                columnValuesArray(0) = parentArticle_TarifsRowByTarifToTexte(0)
            End If
            rowArticle_TexteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowArticle_TexteRow)
            Return rowArticle_TexteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByTarifNoArticle(ByVal Tarif As String, ByVal NoArticle As String) As Article_TexteRow
            Return CType(Me.Rows.Find(New Object() {Tarif, NoArticle}),Article_TexteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Article_TexteDataTable = CType(MyBase.Clone,Article_TexteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Article_TexteDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTarif = MyBase.Columns("Tarif")
            Me.columnNoArticle = MyBase.Columns("NoArticle")
            Me.columnTarifSSIV = MyBase.Columns("TarifSSIV")
            Me.columnNoSSIV = MyBase.Columns("NoSSIV")
            Me.columnEDVSSIV = MyBase.Columns("EDVSSIV")
            Me.columnTarifCAN = MyBase.Columns("TarifCAN")
            Me.columnNoCAN = MyBase.Columns("NoCAN")
            Me.columnNoFabriquant = MyBase.Columns("NoFabriquant")
            Me.columnDésignation = MyBase.Columns("Désignation")
            Me.columnLibellé = MyBase.Columns("Libellé")
            Me.columnUnité = MyBase.Columns("Unité")
            Me.columnIndice1 = MyBase.Columns("Indice1")
            Me.columnIndice2 = MyBase.Columns("Indice2")
            Me.columnIndice3 = MyBase.Columns("Indice3")
            Me.columnArticlePourcent = MyBase.Columns("ArticlePourcent")
            Me.columnSymbole = MyBase.Columns("Symbole")
            Me.columnVue = MyBase.Columns("Vue")
            Me.columnNoUSGBS = MyBase.Columns("NoUSGBS")
            Me.columnNoST = MyBase.Columns("NoST")
            Me.columnUnitéId = MyBase.Columns("UnitéId")
            Me.columnGenreMatérielID = MyBase.Columns("GenreMatérielID")
            Me.columnGenreMatériel = MyBase.Columns("GenreMatériel")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTarif = New Global.System.Data.DataColumn("Tarif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarif)
            Me.columnNoArticle = New Global.System.Data.DataColumn("NoArticle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoArticle)
            Me.columnTarifSSIV = New Global.System.Data.DataColumn("TarifSSIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarifSSIV)
            Me.columnNoSSIV = New Global.System.Data.DataColumn("NoSSIV", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoSSIV)
            Me.columnEDVSSIV = New Global.System.Data.DataColumn("EDVSSIV", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEDVSSIV)
            Me.columnTarifCAN = New Global.System.Data.DataColumn("TarifCAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarifCAN)
            Me.columnNoCAN = New Global.System.Data.DataColumn("NoCAN", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoCAN)
            Me.columnNoFabriquant = New Global.System.Data.DataColumn("NoFabriquant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoFabriquant)
            Me.columnDésignation = New Global.System.Data.DataColumn("Désignation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDésignation)
            Me.columnLibellé = New Global.System.Data.DataColumn("Libellé", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibellé)
            Me.columnUnité = New Global.System.Data.DataColumn("Unité", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnité)
            Me.columnIndice1 = New Global.System.Data.DataColumn("Indice1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndice1)
            Me.columnIndice2 = New Global.System.Data.DataColumn("Indice2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndice2)
            Me.columnIndice3 = New Global.System.Data.DataColumn("Indice3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndice3)
            Me.columnArticlePourcent = New Global.System.Data.DataColumn("ArticlePourcent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArticlePourcent)
            Me.columnSymbole = New Global.System.Data.DataColumn("Symbole", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSymbole)
            Me.columnVue = New Global.System.Data.DataColumn("Vue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVue)
            Me.columnNoUSGBS = New Global.System.Data.DataColumn("NoUSGBS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoUSGBS)
            Me.columnNoST = New Global.System.Data.DataColumn("NoST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoST)
            Me.columnUnitéId = New Global.System.Data.DataColumn("UnitéId", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitéId)
            Me.columnGenreMatérielID = New Global.System.Data.DataColumn("GenreMatérielID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenreMatérielID)
            Me.columnGenreMatériel = New Global.System.Data.DataColumn("GenreMatériel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenreMatériel)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTarif, Me.columnNoArticle}, true))
            Me.columnTarif.AllowDBNull = false
            Me.columnTarif.DefaultValue = CType("",String)
            Me.columnTarif.MaxLength = 50
            Me.columnNoArticle.AllowDBNull = false
            Me.columnNoArticle.DefaultValue = CType("",String)
            Me.columnNoArticle.MaxLength = 15
            Me.columnTarifSSIV.DefaultValue = CType("",String)
            Me.columnTarifSSIV.MaxLength = 15
            Me.columnNoSSIV.DefaultValue = CType(0,Single)
            Me.columnEDVSSIV.DefaultValue = CType(0,Integer)
            Me.columnTarifCAN.DefaultValue = CType("",String)
            Me.columnTarifCAN.MaxLength = 15
            Me.columnNoCAN.DefaultValue = CType(0,Single)
            Me.columnNoFabriquant.DefaultValue = CType("",String)
            Me.columnNoFabriquant.MaxLength = 15
            Me.columnDésignation.DefaultValue = CType("",String)
            Me.columnDésignation.MaxLength = 255
            Me.columnLibellé.DefaultValue = CType("",String)
            Me.columnLibellé.MaxLength = 536870910
            Me.columnUnité.DefaultValue = CType("",String)
            Me.columnUnité.MaxLength = 10
            Me.columnIndice1.DefaultValue = CType("",String)
            Me.columnIndice1.MaxLength = 20
            Me.columnIndice2.DefaultValue = CType("",String)
            Me.columnIndice2.MaxLength = 20
            Me.columnIndice3.DefaultValue = CType("",String)
            Me.columnIndice3.MaxLength = 20
            Me.columnArticlePourcent.DefaultValue = CType(false,Boolean)
            Me.columnSymbole.DefaultValue = CType("",String)
            Me.columnSymbole.MaxLength = 255
            Me.columnVue.DefaultValue = CType("",String)
            Me.columnVue.MaxLength = 255
            Me.columnNoUSGBS.DefaultValue = CType("",String)
            Me.columnNoUSGBS.MaxLength = 15
            Me.columnNoST.DefaultValue = CType("",String)
            Me.columnNoST.MaxLength = 15
            Me.columnUnitéId.DefaultValue = CType(0,Short)
            Me.columnGenreMatérielID.DefaultValue = CType("",String)
            Me.columnGenreMatérielID.MaxLength = 10
            Me.columnGenreMatériel.DefaultValue = CType("",String)
            Me.columnGenreMatériel.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewArticle_TexteRow() As Article_TexteRow
            Return CType(Me.NewRow,Article_TexteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Article_TexteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Article_TexteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Article_TexteRowChangedEvent) Is Nothing) Then
                RaiseEvent Article_TexteRowChanged(Me, New Article_TexteRowChangeEvent(CType(e.Row,Article_TexteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Article_TexteRowChangingEvent) Is Nothing) Then
                RaiseEvent Article_TexteRowChanging(Me, New Article_TexteRowChangeEvent(CType(e.Row,Article_TexteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Article_TexteRowDeletedEvent) Is Nothing) Then
                RaiseEvent Article_TexteRowDeleted(Me, New Article_TexteRowChangeEvent(CType(e.Row,Article_TexteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Article_TexteRowDeletingEvent) Is Nothing) Then
                RaiseEvent Article_TexteRowDeleting(Me, New Article_TexteRowChangeEvent(CType(e.Row,Article_TexteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveArticle_TexteRow(ByVal row As Article_TexteRow)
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
            attribute2.FixedValue = "Article_TexteDataTable"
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
    Partial Public Class Article_PrixDataTable
        Inherits Global.System.Data.TypedTableBase(Of Article_PrixRow)
        
        Private columnTarif As Global.System.Data.DataColumn
        
        Private columnNoArticle As Global.System.Data.DataColumn
        
        Private columnEDV As Global.System.Data.DataColumn
        
        Private columnNoTabelle As Global.System.Data.DataColumn
        
        Private columnNoSSIV As Global.System.Data.DataColumn
        
        Private columnNoCAN As Global.System.Data.DataColumn
        
        Private columnDimension As Global.System.Data.DataColumn
        
        Private columnDimension1 As Global.System.Data.DataColumn
        
        Private columnSaisie As Global.System.Data.DataColumn
        
        Private columnUnité As Global.System.Data.DataColumn
        
        Private columnRabaisNet As Global.System.Data.DataColumn
        
        Private columnFacteurAchat As Global.System.Data.DataColumn
        
        Private columnTempsPréparation As Global.System.Data.DataColumn
        
        Private columnTempsFabrication As Global.System.Data.DataColumn
        
        Private columnTempsMontage As Global.System.Data.DataColumn
        
        Private columnPrixNet As Global.System.Data.DataColumn
        
        Private columnPrixRégie As Global.System.Data.DataColumn
        
        Private columnPrixHeure As Global.System.Data.DataColumn
        
        Private columnPrixMetré As Global.System.Data.DataColumn
        
        Private columnPrixBrut As Global.System.Data.DataColumn
        
        Private columnPrixPrefab As Global.System.Data.DataColumn
        
        Private columnPrixFixe As Global.System.Data.DataColumn
        
        Private columnFacteurMatériel As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Article Prix"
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
        Public ReadOnly Property TarifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTarif
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoArticleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoArticle
            End Get
        End Property
        
    End Class
    
End Class
