Option Compare Text
Option Strict Off
Option Explicit On

Imports System

Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sCom_EtiquetteDataTable
        Inherits Global.System.Data.TypedTableBase(Of sCom_EtiquetteRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sCom_EtiquetteRowDeleting As sCom_EtiquetteRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sCom_EtiquetteRowDeleted As sCom_EtiquetteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddsCom_EtiquetteRow(ByVal row As sCom_EtiquetteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddsCom_EtiquetteRow( _
                    ByVal LblLigne1 As String,  _
                    ByVal LblLigne2 As String,  _
                    ByVal LblLigne3 As String,  _
                    ByVal LblLigne4 As String,  _
                    ByVal LblLigne5 As String,  _
                    ByVal LblLigne6 As String,  _
                    ByVal LblLigne7 As String,  _
                    ByVal LblLigne8 As String,  _
                    ByVal LblLigne9 As String,  _
                    ByVal LblLigne10 As String,  _
                    ByVal ChpLigne1 As String,  _
                    ByVal ChpLigne2 As String,  _
                    ByVal ChpLigne3 As String,  _
                    ByVal ChpLigne4 As String,  _
                    ByVal ChpLigne5 As String,  _
                    ByVal ChpLigne6 As String,  _
                    ByVal ChpLigne7 As String,  _
                    ByVal ChpLigne8 As String,  _
                    ByVal ChpLigne9 As String,  _
                    ByVal ChpLigne10 As String,  _
                    ByVal Remarques As String,  _
                    ByVal Image() As Byte,  _
                    ByVal parentsCom_Etiquette_CatégorieRowBysComEtiquetteToCatégories As sCom_Etiquette_CatégorieRow,  _
                    ByVal Format As Short,  _
                    ByVal Print As Boolean,  _
                    ByVal ImageRotation As Boolean,  _
                    ByVal ImageCat As Boolean) As sCom_EtiquetteRow
            Dim rowsCom_EtiquetteRow As sCom_EtiquetteRow = CType(Me.NewRow,sCom_EtiquetteRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, LblLigne1, LblLigne2, LblLigne3, LblLigne4, LblLigne5, LblLigne6, LblLigne7, LblLigne8, LblLigne9, LblLigne10, ChpLigne1, ChpLigne2, ChpLigne3, ChpLigne4, ChpLigne5, ChpLigne6, ChpLigne7, ChpLigne8, ChpLigne9, ChpLigne10, Remarques, Image, Nothing, Format, Print, ImageRotation, ImageCat}
            If (Not (parentsCom_Etiquette_CatégorieRowBysComEtiquetteToCatégories) Is Nothing) Then
                columnValuesArray(23) = parentsCom_Etiquette_CatégorieRowBysComEtiquetteToCatégories(0)
            End If
            rowsCom_EtiquetteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowsCom_EtiquetteRow)
            Return rowsCom_EtiquetteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As sCom_EtiquetteRow
            Return CType(Me.Rows.Find(New Object() {ID}),sCom_EtiquetteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As sCom_EtiquetteDataTable = CType(MyBase.Clone,sCom_EtiquetteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New sCom_EtiquetteDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnLblLigne1 = MyBase.Columns("LblLigne1")
            Me.columnLblLigne2 = MyBase.Columns("LblLigne2")
            Me.columnLblLigne3 = MyBase.Columns("LblLigne3")
            Me.columnLblLigne4 = MyBase.Columns("LblLigne4")
            Me.columnLblLigne5 = MyBase.Columns("LblLigne5")
            Me.columnLblLigne6 = MyBase.Columns("LblLigne6")
            Me.columnLblLigne7 = MyBase.Columns("LblLigne7")
            Me.columnLblLigne8 = MyBase.Columns("LblLigne8")
            Me.columnLblLigne9 = MyBase.Columns("LblLigne9")
            Me.columnLblLigne10 = MyBase.Columns("LblLigne10")
            Me.columnChpLigne1 = MyBase.Columns("ChpLigne1")
            Me.columnChpLigne2 = MyBase.Columns("ChpLigne2")
            Me.columnChpLigne3 = MyBase.Columns("ChpLigne3")
            Me.columnChpLigne4 = MyBase.Columns("ChpLigne4")
            Me.columnChpLigne5 = MyBase.Columns("ChpLigne5")
            Me.columnChpLigne6 = MyBase.Columns("ChpLigne6")
            Me.columnChpLigne7 = MyBase.Columns("ChpLigne7")
            Me.columnChpLigne8 = MyBase.Columns("ChpLigne8")
            Me.columnChpLigne9 = MyBase.Columns("ChpLigne9")
            Me.columnChpLigne10 = MyBase.Columns("ChpLigne10")
            Me.columnRemarques = MyBase.Columns("Remarques")
            Me.columnImage = MyBase.Columns("Image")
            Me.columnCatégorie = MyBase.Columns("Catégorie")
            Me.columnFormat = MyBase.Columns("Format")
            Me.columnPrint = MyBase.Columns("Print")
            Me.columnImageRotation = MyBase.Columns("ImageRotation")
            Me.columnImageCat = MyBase.Columns("ImageCat")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnLblLigne1 = New Global.System.Data.DataColumn("LblLigne1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne1)
            Me.columnLblLigne2 = New Global.System.Data.DataColumn("LblLigne2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne2)
            Me.columnLblLigne3 = New Global.System.Data.DataColumn("LblLigne3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne3)
            Me.columnLblLigne4 = New Global.System.Data.DataColumn("LblLigne4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne4)
            Me.columnLblLigne5 = New Global.System.Data.DataColumn("LblLigne5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne5)
            Me.columnLblLigne6 = New Global.System.Data.DataColumn("LblLigne6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne6)
            Me.columnLblLigne7 = New Global.System.Data.DataColumn("LblLigne7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne7)
            Me.columnLblLigne8 = New Global.System.Data.DataColumn("LblLigne8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne8)
            Me.columnLblLigne9 = New Global.System.Data.DataColumn("LblLigne9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne9)
            Me.columnLblLigne10 = New Global.System.Data.DataColumn("LblLigne10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLblLigne10)
            Me.columnChpLigne1 = New Global.System.Data.DataColumn("ChpLigne1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne1)
            Me.columnChpLigne2 = New Global.System.Data.DataColumn("ChpLigne2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne2)
            Me.columnChpLigne3 = New Global.System.Data.DataColumn("ChpLigne3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne3)
            Me.columnChpLigne4 = New Global.System.Data.DataColumn("ChpLigne4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne4)
            Me.columnChpLigne5 = New Global.System.Data.DataColumn("ChpLigne5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne5)
            Me.columnChpLigne6 = New Global.System.Data.DataColumn("ChpLigne6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne6)
            Me.columnChpLigne7 = New Global.System.Data.DataColumn("ChpLigne7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne7)
            Me.columnChpLigne8 = New Global.System.Data.DataColumn("ChpLigne8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne8)
            Me.columnChpLigne9 = New Global.System.Data.DataColumn("ChpLigne9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne9)
            Me.columnChpLigne10 = New Global.System.Data.DataColumn("ChpLigne10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChpLigne10)
            Me.columnRemarques = New Global.System.Data.DataColumn("Remarques", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemarques)
            Me.columnImage = New Global.System.Data.DataColumn("Image", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImage)
            Me.columnCatégorie = New Global.System.Data.DataColumn("Catégorie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCatégorie)
            Me.columnFormat = New Global.System.Data.DataColumn("Format", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormat)
            Me.columnPrint = New Global.System.Data.DataColumn("Print", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrint)
            Me.columnImageRotation = New Global.System.Data.DataColumn("ImageRotation", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageRotation)
            Me.columnImageCat = New Global.System.Data.DataColumn("ImageCat", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageCat)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnLblLigne1.MaxLength = 50
            Me.columnLblLigne2.MaxLength = 50
            Me.columnLblLigne3.MaxLength = 50
            Me.columnLblLigne4.MaxLength = 50
            Me.columnLblLigne5.MaxLength = 50
            Me.columnLblLigne6.MaxLength = 50
            Me.columnLblLigne7.MaxLength = 50
            Me.columnLblLigne8.MaxLength = 50
            Me.columnLblLigne9.MaxLength = 50
            Me.columnLblLigne10.MaxLength = 50
            Me.columnChpLigne1.MaxLength = 50
            Me.columnChpLigne2.MaxLength = 50
            Me.columnChpLigne3.MaxLength = 50
            Me.columnChpLigne4.MaxLength = 50
            Me.columnChpLigne5.MaxLength = 50
            Me.columnChpLigne6.MaxLength = 50
            Me.columnChpLigne7.MaxLength = 50
            Me.columnChpLigne8.MaxLength = 50
            Me.columnChpLigne9.MaxLength = 50
            Me.columnChpLigne10.MaxLength = 50
            Me.columnRemarques.MaxLength = 255
            Me.columnCatégorie.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewsCom_EtiquetteRow() As sCom_EtiquetteRow
            Return CType(Me.NewRow,sCom_EtiquetteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New sCom_EtiquetteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(sCom_EtiquetteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.sCom_EtiquetteRowChangedEvent) Is Nothing) Then
                RaiseEvent sCom_EtiquetteRowChanged(Me, New sCom_EtiquetteRowChangeEvent(CType(e.Row,sCom_EtiquetteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.sCom_EtiquetteRowChangingEvent) Is Nothing) Then
                RaiseEvent sCom_EtiquetteRowChanging(Me, New sCom_EtiquetteRowChangeEvent(CType(e.Row,sCom_EtiquetteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.sCom_EtiquetteRowDeletedEvent) Is Nothing) Then
                RaiseEvent sCom_EtiquetteRowDeleted(Me, New sCom_EtiquetteRowChangeEvent(CType(e.Row,sCom_EtiquetteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.sCom_EtiquetteRowDeletingEvent) Is Nothing) Then
                RaiseEvent sCom_EtiquetteRowDeleting(Me, New sCom_EtiquetteRowChangeEvent(CType(e.Row,sCom_EtiquetteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovesCom_EtiquetteRow(ByVal row As sCom_EtiquetteRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsDatas = New DsDatas()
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
            attribute2.FixedValue = "sCom_EtiquetteDataTable"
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
    Partial Public Class sCom_Etiquette_CatégorieDataTable
        Inherits Global.System.Data.TypedTableBase(Of sCom_Etiquette_CatégorieRow)
        
        Private columnCatégorie As Global.System.Data.DataColumn
        
        Private columnTexte As Global.System.Data.DataColumn
        
        Private columnLblLigne1 As Global.System.Data.DataColumn
        
        Private columnLblLigne2 As Global.System.Data.DataColumn
        
        Private columnLblLigne3 As Global.System.Data.DataColumn
        
        Private columnLblLigne4 As Global.System.Data.DataColumn
        
        Private columnLblLigne5 As Global.System.Data.DataColumn
        
        Private columnLblLigne6 As Global.System.Data.DataColumn
        
        Private columnLblLigne7 As Global.System.Data.DataColumn
        
        Private columnLblLigne8 As Global.System.Data.DataColumn
        
        Private columnLblLigne9 As Global.System.Data.DataColumn
        
        Private columnLblLigne10 As Global.System.Data.DataColumn
        
        Private columnImage As Global.System.Data.DataColumn
        
        Private columnFormat As Global.System.Data.DataColumn
        
        Private columnImageRotation As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "sCom_Etiquette_Catégorie"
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
        Public ReadOnly Property CatégorieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatégorie
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TexteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTexte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LblLigne10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLblLigne10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ImageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FormatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ImageRotationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageRotation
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
        
    End Class
    
End Class
