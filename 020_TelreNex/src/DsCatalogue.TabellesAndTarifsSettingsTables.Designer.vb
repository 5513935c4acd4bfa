Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml


Partial Public Class DsCatalogue
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Article_TabellesDataTable
        Inherits Global.System.Data.TypedTableBase(Of Article_TabellesRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TabellesRowDeleting As Article_TabellesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_TabellesRowDeleted As Article_TabellesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddArticle_TabellesRow(ByVal row As Article_TabellesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddArticle_TabellesRow(ByVal parentArticle_TarifsRowByTarifToTabelles As Article_TarifsRow, ByVal NoTabelle As Short, ByVal MFmNet As Single, ByVal MFmFG As Single, ByVal MFmRB As Single, ByVal MFmTVA As Single, ByVal MFmVc As Single, ByVal MFmFacteur As Single, ByVal MSnSN As Single, ByVal MSnCs As Single, ByVal MSnFG As Single, ByVal MSnRB As Single, ByVal MSnTVA As Single, ByVal MSnVc As Single, ByVal MFSnFacteur As Single, ByVal RFmNet As Single, ByVal RFmFG As Single, ByVal RFmRB As Single, ByVal RFmTVA As Single, ByVal RFmVc As Single, ByVal RFmFacteur As Single, ByVal RSnSN As Single, ByVal RSnCs As Single, ByVal RSnFG As Single, ByVal RSnRB As Single, ByVal RSnTVA As Single, ByVal RSnVc As Single, ByVal RFSnFacteur As Single) As Article_TabellesRow
            Dim rowArticle_TabellesRow As Article_TabellesRow = CType(Me.NewRow,Article_TabellesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, NoTabelle, MFmNet, MFmFG, MFmRB, MFmTVA, MFmVc, MFmFacteur, MSnSN, MSnCs, MSnFG, MSnRB, MSnTVA, MSnVc, MFSnFacteur, RFmNet, RFmFG, RFmRB, RFmTVA, RFmVc, RFmFacteur, RSnSN, RSnCs, RSnFG, RSnRB, RSnTVA, RSnVc, RFSnFacteur}
            If (Not (parentArticle_TarifsRowByTarifToTabelles) Is Nothing) Then
                columnValuesArray(0) = parentArticle_TarifsRowByTarifToTabelles(0)
            End If
            rowArticle_TabellesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowArticle_TabellesRow)
            Return rowArticle_TabellesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByTarifNoTabelle(ByVal Tarif As String, ByVal NoTabelle As Short) As Article_TabellesRow
            Return CType(Me.Rows.Find(New Object() {Tarif, NoTabelle}),Article_TabellesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Article_TabellesDataTable = CType(MyBase.Clone,Article_TabellesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Article_TabellesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTarif = MyBase.Columns("Tarif")
            Me.columnNoTabelle = MyBase.Columns("NoTabelle")
            Me.columnMFmNet = MyBase.Columns("MFmNet")
            Me.columnMFmFG = MyBase.Columns("MFmFG")
            Me.columnMFmRB = MyBase.Columns("MFmRB")
            Me.columnMFmTVA = MyBase.Columns("MFmTVA")
            Me.columnMFmVc = MyBase.Columns("MFmVc")
            Me.columnMFmFacteur = MyBase.Columns("MFmFacteur")
            Me.columnMSnSN = MyBase.Columns("MSnSN")
            Me.columnMSnCs = MyBase.Columns("MSnCs")
            Me.columnMSnFG = MyBase.Columns("MSnFG")
            Me.columnMSnRB = MyBase.Columns("MSnRB")
            Me.columnMSnTVA = MyBase.Columns("MSnTVA")
            Me.columnMSnVc = MyBase.Columns("MSnVc")
            Me.columnMFSnFacteur = MyBase.Columns("MFSnFacteur")
            Me.columnRFmNet = MyBase.Columns("RFmNet")
            Me.columnRFmFG = MyBase.Columns("RFmFG")
            Me.columnRFmRB = MyBase.Columns("RFmRB")
            Me.columnRFmTVA = MyBase.Columns("RFmTVA")
            Me.columnRFmVc = MyBase.Columns("RFmVc")
            Me.columnRFmFacteur = MyBase.Columns("RFmFacteur")
            Me.columnRSnSN = MyBase.Columns("RSnSN")
            Me.columnRSnCs = MyBase.Columns("RSnCs")
            Me.columnRSnFG = MyBase.Columns("RSnFG")
            Me.columnRSnRB = MyBase.Columns("RSnRB")
            Me.columnRSnTVA = MyBase.Columns("RSnTVA")
            Me.columnRSnVc = MyBase.Columns("RSnVc")
            Me.columnRFSnFacteur = MyBase.Columns("RFSnFacteur")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTarif = New Global.System.Data.DataColumn("Tarif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarif)
            Me.columnNoTabelle = New Global.System.Data.DataColumn("NoTabelle", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoTabelle)
            Me.columnMFmNet = New Global.System.Data.DataColumn("MFmNet", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFmNet)
            Me.columnMFmFG = New Global.System.Data.DataColumn("MFmFG", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFmFG)
            Me.columnMFmRB = New Global.System.Data.DataColumn("MFmRB", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFmRB)
            Me.columnMFmTVA = New Global.System.Data.DataColumn("MFmTVA", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFmTVA)
            Me.columnMFmVc = New Global.System.Data.DataColumn("MFmVc", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFmVc)
            Me.columnMFmFacteur = New Global.System.Data.DataColumn("MFmFacteur", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFmFacteur)
            Me.columnMSnSN = New Global.System.Data.DataColumn("MSnSN", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMSnSN)
            Me.columnMSnCs = New Global.System.Data.DataColumn("MSnCs", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMSnCs)
            Me.columnMSnFG = New Global.System.Data.DataColumn("MSnFG", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMSnFG)
            Me.columnMSnRB = New Global.System.Data.DataColumn("MSnRB", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMSnRB)
            Me.columnMSnTVA = New Global.System.Data.DataColumn("MSnTVA", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMSnTVA)
            Me.columnMSnVc = New Global.System.Data.DataColumn("MSnVc", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMSnVc)
            Me.columnMFSnFacteur = New Global.System.Data.DataColumn("MFSnFacteur", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFSnFacteur)
            Me.columnRFmNet = New Global.System.Data.DataColumn("RFmNet", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRFmNet)
            Me.columnRFmFG = New Global.System.Data.DataColumn("RFmFG", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRFmFG)
            Me.columnRFmRB = New Global.System.Data.DataColumn("RFmRB", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRFmRB)
            Me.columnRFmTVA = New Global.System.Data.DataColumn("RFmTVA", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRFmTVA)
            Me.columnRFmVc = New Global.System.Data.DataColumn("RFmVc", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRFmVc)
            Me.columnRFmFacteur = New Global.System.Data.DataColumn("RFmFacteur", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRFmFacteur)
            Me.columnRSnSN = New Global.System.Data.DataColumn("RSnSN", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSnSN)
            Me.columnRSnCs = New Global.System.Data.DataColumn("RSnCs", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSnCs)
            Me.columnRSnFG = New Global.System.Data.DataColumn("RSnFG", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSnFG)
            Me.columnRSnRB = New Global.System.Data.DataColumn("RSnRB", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSnRB)
            Me.columnRSnTVA = New Global.System.Data.DataColumn("RSnTVA", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSnTVA)
            Me.columnRSnVc = New Global.System.Data.DataColumn("RSnVc", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSnVc)
            Me.columnRFSnFacteur = New Global.System.Data.DataColumn("RFSnFacteur", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRFSnFacteur)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTarif, Me.columnNoTabelle}, true))
            Me.columnTarif.AllowDBNull = false
            Me.columnTarif.DefaultValue = CType("",String)
            Me.columnTarif.MaxLength = 50
            Me.columnNoTabelle.AllowDBNull = false
            Me.columnNoTabelle.DefaultValue = CType(0,Short)
            Me.columnMFmNet.DefaultValue = CType(1,Single)
            Me.columnMFmFG.DefaultValue = CType(0.18,Single)
            Me.columnMFmRB.DefaultValue = CType(0.1,Single)
            Me.columnMFmTVA.DefaultValue = CType(0,Single)
            Me.columnMFmVc.DefaultValue = CType(0,Single)
            Me.columnMFmFacteur.DefaultValue = CType(0,Single)
            Me.columnMSnSN.DefaultValue = CType(29,Single)
            Me.columnMSnCs.DefaultValue = CType(0.4,Single)
            Me.columnMSnFG.DefaultValue = CType(1.17053,Single)
            Me.columnMSnRB.DefaultValue = CType(0.1,Single)
            Me.columnMSnTVA.DefaultValue = CType(0,Single)
            Me.columnMSnVc.DefaultValue = CType(0,Single)
            Me.columnMFSnFacteur.DefaultValue = CType(0,Single)
            Me.columnRFmNet.DefaultValue = CType(1,Single)
            Me.columnRFmFG.DefaultValue = CType(0.18,Single)
            Me.columnRFmRB.DefaultValue = CType(0.1,Single)
            Me.columnRFmTVA.DefaultValue = CType(0,Single)
            Me.columnRFmVc.DefaultValue = CType(0,Single)
            Me.columnRFmFacteur.DefaultValue = CType(0,Single)
            Me.columnRSnSN.DefaultValue = CType(29,Single)
            Me.columnRSnCs.DefaultValue = CType(0.4,Single)
            Me.columnRSnFG.DefaultValue = CType(1.17053,Single)
            Me.columnRSnRB.DefaultValue = CType(0.1,Single)
            Me.columnRSnTVA.DefaultValue = CType(0,Single)
            Me.columnRSnVc.DefaultValue = CType(0,Single)
            Me.columnRFSnFacteur.DefaultValue = CType(0,Single)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewArticle_TabellesRow() As Article_TabellesRow
            Return CType(Me.NewRow,Article_TabellesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Article_TabellesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Article_TabellesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Article_TabellesRowChangedEvent) Is Nothing) Then
                RaiseEvent Article_TabellesRowChanged(Me, New Article_TabellesRowChangeEvent(CType(e.Row,Article_TabellesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Article_TabellesRowChangingEvent) Is Nothing) Then
                RaiseEvent Article_TabellesRowChanging(Me, New Article_TabellesRowChangeEvent(CType(e.Row,Article_TabellesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Article_TabellesRowDeletedEvent) Is Nothing) Then
                RaiseEvent Article_TabellesRowDeleted(Me, New Article_TabellesRowChangeEvent(CType(e.Row,Article_TabellesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Article_TabellesRowDeletingEvent) Is Nothing) Then
                RaiseEvent Article_TabellesRowDeleting(Me, New Article_TabellesRowChangeEvent(CType(e.Row,Article_TabellesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveArticle_TabellesRow(ByVal row As Article_TabellesRow)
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
            attribute2.FixedValue = "Article_TabellesDataTable"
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
    Partial Public Class Article_Tarifs_SettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of Article_Tarifs_SettingsRow)
        
        Private columnTarif As Global.System.Data.DataColumn
        
        Private columnDefNoTabelle As Global.System.Data.DataColumn
        
        Private columnDefNoEDV As Global.System.Data.DataColumn
        
        Private columnDefNoUnité As Global.System.Data.DataColumn
        
        Private columnDefTarifCAN As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Article Tarifs Settings"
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
        Public ReadOnly Property DefNoTabelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefNoTabelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DefNoEDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefNoEDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DefNoUnitéColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefNoUnité
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DefTarifCANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefTarifCAN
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Article_Tarifs_SettingsRow
            Get
                Return CType(Me.Rows(index),Article_Tarifs_SettingsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Article_Tarifs_SettingsRowChanging As Article_Tarifs_SettingsRowChangeEventHandler
        
    End Class
    
End Class
