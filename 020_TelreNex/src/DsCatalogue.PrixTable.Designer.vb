Option Strict Off
Option Explicit On

Partial Public Class DsCatalogue
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Article_PrixDataTable
        Inherits Global.System.Data.TypedTableBase(Of Article_PrixRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property EDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoTabelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoTabelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoSSIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoSSIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoCANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoCAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DimensionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimension
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Dimension1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimension1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SaisieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSaisie
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UnitéColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnité
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RabaisNetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRabaisNet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FacteurAchatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFacteurAchat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TempsPréparationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTempsPréparation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TempsFabricationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTempsFabrication
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TempsMontageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTempsMontage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PrixNetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrixNet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PrixRégieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrixRégie
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PrixHeureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrixHeure
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PrixMetréColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrixMetré
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PrixBrutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrixBrut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PrixPrefabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrixPrefab
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PrixFixeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrixFixe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FacteurMatérielColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFacteurMatériel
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Article_PrixRow
            Get
                Return CType(Me.Rows(index),Article_PrixRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_PrixRowChanging As Article_PrixRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_PrixRowChanged As Article_PrixRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_PrixRowDeleting As Article_PrixRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_PrixRowDeleted As Article_PrixRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddArticle_PrixRow(ByVal row As Article_PrixRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddArticle_PrixRow(ByVal Tarif As String, ByVal NoArticle As String, ByVal EDV As Short, ByVal NoTabelle As Short, ByVal NoSSIV As Single, ByVal NoCAN As Single, ByVal Dimension As String, ByVal Dimension1 As String, ByVal Saisie As String, ByVal Unité As String, ByVal RabaisNet As Single, ByVal FacteurAchat As Single, ByVal TempsPréparation As Single, ByVal TempsFabrication As Single, ByVal TempsMontage As Single, ByVal PrixNet As Single, ByVal PrixRégie As Single, ByVal PrixHeure As Single, ByVal PrixMetré As Single, ByVal PrixBrut As Single, ByVal PrixPrefab As Single, ByVal PrixFixe As Boolean, ByVal FacteurMatériel As Single) As Article_PrixRow
            Dim rowArticle_PrixRow As Article_PrixRow = CType(Me.NewRow,Article_PrixRow)
            Dim columnValuesArray() As Object = New Object() {Tarif, NoArticle, EDV, NoTabelle, NoSSIV, NoCAN, Dimension, Dimension1, Saisie, Unité, RabaisNet, FacteurAchat, TempsPréparation, TempsFabrication, TempsMontage, PrixNet, PrixRégie, PrixHeure, PrixMetré, PrixBrut, PrixPrefab, PrixFixe, FacteurMatériel}
            rowArticle_PrixRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowArticle_PrixRow)
            Return rowArticle_PrixRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByTarifNoArticleEDV(ByVal Tarif As String, ByVal NoArticle As String, ByVal EDV As Short) As Article_PrixRow
            Return CType(Me.Rows.Find(New Object() {Tarif, NoArticle, EDV}),Article_PrixRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Article_PrixDataTable = CType(MyBase.Clone,Article_PrixDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Article_PrixDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTarif = MyBase.Columns("Tarif")
            Me.columnNoArticle = MyBase.Columns("NoArticle")
            Me.columnEDV = MyBase.Columns("EDV")
            Me.columnNoTabelle = MyBase.Columns("NoTabelle")
            Me.columnNoSSIV = MyBase.Columns("NoSSIV")
            Me.columnNoCAN = MyBase.Columns("NoCAN")
            Me.columnDimension = MyBase.Columns("Dimension")
            Me.columnDimension1 = MyBase.Columns("Dimension1")
            Me.columnSaisie = MyBase.Columns("Saisie")
            Me.columnUnité = MyBase.Columns("Unité")
            Me.columnRabaisNet = MyBase.Columns("RabaisNet")
            Me.columnFacteurAchat = MyBase.Columns("FacteurAchat")
            Me.columnTempsPréparation = MyBase.Columns("TempsPréparation")
            Me.columnTempsFabrication = MyBase.Columns("TempsFabrication")
            Me.columnTempsMontage = MyBase.Columns("TempsMontage")
            Me.columnPrixNet = MyBase.Columns("PrixNet")
            Me.columnPrixRégie = MyBase.Columns("PrixRégie")
            Me.columnPrixHeure = MyBase.Columns("PrixHeure")
            Me.columnPrixMetré = MyBase.Columns("PrixMetré")
            Me.columnPrixBrut = MyBase.Columns("PrixBrut")
            Me.columnPrixPrefab = MyBase.Columns("PrixPrefab")
            Me.columnPrixFixe = MyBase.Columns("PrixFixe")
            Me.columnFacteurMatériel = MyBase.Columns("FacteurMatériel")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTarif = New Global.System.Data.DataColumn("Tarif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarif)
            Me.columnNoArticle = New Global.System.Data.DataColumn("NoArticle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoArticle)
            Me.columnEDV = New Global.System.Data.DataColumn("EDV", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEDV)
            Me.columnNoTabelle = New Global.System.Data.DataColumn("NoTabelle", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoTabelle)
            Me.columnNoSSIV = New Global.System.Data.DataColumn("NoSSIV", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoSSIV)
            Me.columnNoCAN = New Global.System.Data.DataColumn("NoCAN", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoCAN)
            Me.columnDimension = New Global.System.Data.DataColumn("Dimension", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimension)
            Me.columnDimension1 = New Global.System.Data.DataColumn("Dimension1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimension1)
            Me.columnSaisie = New Global.System.Data.DataColumn("Saisie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaisie)
            Me.columnUnité = New Global.System.Data.DataColumn("Unité", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnité)
            Me.columnRabaisNet = New Global.System.Data.DataColumn("RabaisNet", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRabaisNet)
            Me.columnFacteurAchat = New Global.System.Data.DataColumn("FacteurAchat", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFacteurAchat)
            Me.columnTempsPréparation = New Global.System.Data.DataColumn("TempsPréparation", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempsPréparation)
            Me.columnTempsFabrication = New Global.System.Data.DataColumn("TempsFabrication", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempsFabrication)
            Me.columnTempsMontage = New Global.System.Data.DataColumn("TempsMontage", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempsMontage)
            Me.columnPrixNet = New Global.System.Data.DataColumn("PrixNet", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixNet)
            Me.columnPrixRégie = New Global.System.Data.DataColumn("PrixRégie", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixRégie)
            Me.columnPrixHeure = New Global.System.Data.DataColumn("PrixHeure", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixHeure)
            Me.columnPrixMetré = New Global.System.Data.DataColumn("PrixMetré", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixMetré)
            Me.columnPrixBrut = New Global.System.Data.DataColumn("PrixBrut", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixBrut)
            Me.columnPrixPrefab = New Global.System.Data.DataColumn("PrixPrefab", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixPrefab)
            Me.columnPrixFixe = New Global.System.Data.DataColumn("PrixFixe", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixFixe)
            Me.columnFacteurMatériel = New Global.System.Data.DataColumn("FacteurMatériel", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFacteurMatériel)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTarif, Me.columnNoArticle, Me.columnEDV}, true))
            Me.columnTarif.AllowDBNull = false
            Me.columnTarif.DefaultValue = CType("",String)
            Me.columnTarif.MaxLength = 50
            Me.columnNoArticle.AllowDBNull = false
            Me.columnNoArticle.DefaultValue = CType("",String)
            Me.columnNoArticle.MaxLength = 15
            Me.columnEDV.AllowDBNull = false
            Me.columnEDV.DefaultValue = CType(0,Short)
            Me.columnNoTabelle.DefaultValue = CType(0,Short)
            Me.columnNoSSIV.DefaultValue = CType(0,Single)
            Me.columnNoCAN.DefaultValue = CType(0,Single)
            Me.columnDimension.DefaultValue = CType("",String)
            Me.columnDimension.MaxLength = 50
            Me.columnDimension1.DefaultValue = CType("",String)
            Me.columnDimension1.MaxLength = 50
            Me.columnSaisie.DefaultValue = CType("",String)
            Me.columnSaisie.MaxLength = 10
            Me.columnUnité.DefaultValue = CType("",String)
            Me.columnUnité.MaxLength = 10
            Me.columnRabaisNet.DefaultValue = CType(0,Single)
            Me.columnFacteurAchat.DefaultValue = CType(1.298,Single)
            Me.columnTempsPréparation.DefaultValue = CType(0,Single)
            Me.columnTempsFabrication.DefaultValue = CType(0,Single)
            Me.columnTempsMontage.DefaultValue = CType(0,Single)
            Me.columnPrixNet.DefaultValue = CType(0,Single)
            Me.columnPrixRégie.DefaultValue = CType(0,Single)
            Me.columnPrixHeure.DefaultValue = CType(0,Single)
            Me.columnPrixMetré.DefaultValue = CType(0,Single)
            Me.columnPrixBrut.DefaultValue = CType(0,Single)
            Me.columnPrixPrefab.DefaultValue = CType(0,Single)
            Me.columnPrixFixe.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewArticle_PrixRow() As Article_PrixRow
            Return CType(Me.NewRow,Article_PrixRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Article_PrixRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Article_PrixRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Article_PrixRowChangedEvent) Is Nothing) Then
                RaiseEvent Article_PrixRowChanged(Me, New Article_PrixRowChangeEvent(CType(e.Row,Article_PrixRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Article_PrixRowChangingEvent) Is Nothing) Then
                RaiseEvent Article_PrixRowChanging(Me, New Article_PrixRowChangeEvent(CType(e.Row,Article_PrixRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Article_PrixRowDeletedEvent) Is Nothing) Then
                RaiseEvent Article_PrixRowDeleted(Me, New Article_PrixRowChangeEvent(CType(e.Row,Article_PrixRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Article_PrixRowDeletingEvent) Is Nothing) Then
                RaiseEvent Article_PrixRowDeleting(Me, New Article_PrixRowChangeEvent(CType(e.Row,Article_PrixRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveArticle_PrixRow(ByVal row As Article_PrixRow)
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
            attribute2.FixedValue = "Article_PrixDataTable"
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
    
End Class
