Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sMat_PrefabricationDataTable
        Inherits Global.System.Data.TypedTableBase(Of sMat_PrefabricationRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_PrefabricationRowChanging As sMat_PrefabricationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_PrefabricationRowChanged As sMat_PrefabricationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_PrefabricationRowDeleting As sMat_PrefabricationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_PrefabricationRowDeleted As sMat_PrefabricationRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddsMat_PrefabricationRow(ByVal row As sMat_PrefabricationRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddsMat_PrefabricationRow( _
                    ByVal parentsMat_EnteteRowBysMat_EnteteToPrefabrication As sMat_EnteteRow,  _
                    ByVal Index As Integer,  _
                    ByVal Tarif As String,  _
                    ByVal NoTarifCAN As Short,  _
                    ByVal NoCAN As Single,  _
                    ByVal NoArticle As String,  _
                    ByVal Qte As Double,  _
                    ByVal Désignation As String,  _
                    ByVal Unité As String,  _
                    ByVal EDV As Integer,  _
                    ByVal Dimension As String,  _
                    ByVal NoTroncon As Integer,  _
                    ByVal Longueur As Double,  _
                    ByVal PrixNet As Single,  _
                    ByVal PrixBrut As Single,  _
                    ByVal PrixPrefab As Single,  _
                    ByVal PrixTotal As Single,  _
                    ByVal ObjectType As String,  _
                    ByVal MQte As Double,  _
                    ByVal Majoration As Double) As sMat_PrefabricationRow
            Dim row0 As sMat_PrefabricationRow = CType(Me.NewRow,sMat_PrefabricationRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Index, Tarif, NoTarifCAN, NoCAN, NoArticle, Qte, Désignation, Unité, EDV, Dimension, NoTroncon, Longueur, PrixNet, PrixBrut, PrixPrefab, PrixTotal, ObjectType, MQte, Majoration}
            If (Not (parentsMat_EnteteRowBysMat_EnteteToPrefabrication) Is Nothing) Then
                columnValuesArray(0) = parentsMat_EnteteRowBysMat_EnteteToPrefabrication(0)
            End If
            row0.ItemArray = columnValuesArray
            Me.Rows.Add(row0)
            Return row0
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByNoSortieIndex(ByVal NoSortie As String, ByVal Index As Integer) As sMat_PrefabricationRow
            Return CType(Me.Rows.Find(New Object() {NoSortie, Index}),sMat_PrefabricationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As sMat_PrefabricationDataTable = CType(MyBase.Clone,sMat_PrefabricationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New sMat_PrefabricationDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNoSortie = MyBase.Columns("NoSortie")
            Me.columnIndex = MyBase.Columns("Index")
            Me.columnTarif = MyBase.Columns("Tarif")
            Me.columnNoTarifCAN = MyBase.Columns("NoTarifCAN")
            Me.columnNoCAN = MyBase.Columns("NoCAN")
            Me.columnNoArticle = MyBase.Columns("NoArticle")
            Me.columnQte = MyBase.Columns("Qte")
            Me.columnDésignation = MyBase.Columns("Désignation")
            Me.columnUnité = MyBase.Columns("Unité")
            Me.columnEDV = MyBase.Columns("EDV")
            Me.columnDimension = MyBase.Columns("Dimension")
            Me.columnNoTroncon = MyBase.Columns("NoTroncon")
            Me.columnLongueur = MyBase.Columns("Longueur")
            Me.columnPrixNet = MyBase.Columns("PrixNet")
            Me.columnPrixBrut = MyBase.Columns("PrixBrut")
            Me.columnPrixPrefab = MyBase.Columns("PrixPrefab")
            Me.columnPrixTotal = MyBase.Columns("PrixTotal")
            Me.columnObjectType = MyBase.Columns("ObjectType")
            Me.columnMQte = MyBase.Columns("MQte")
            Me.columnMajoration = MyBase.Columns("Majoration")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNoSortie = New Global.System.Data.DataColumn("NoSortie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoSortie)
            Me.columnIndex = New Global.System.Data.DataColumn("Index", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndex)
            Me.columnTarif = New Global.System.Data.DataColumn("Tarif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarif)
            Me.columnNoTarifCAN = New Global.System.Data.DataColumn("NoTarifCAN", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoTarifCAN)
            Me.columnNoCAN = New Global.System.Data.DataColumn("NoCAN", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoCAN)
            Me.columnNoArticle = New Global.System.Data.DataColumn("NoArticle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoArticle)
            Me.columnQte = New Global.System.Data.DataColumn("Qte", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQte)
            Me.columnDésignation = New Global.System.Data.DataColumn("Désignation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDésignation)
            Me.columnUnité = New Global.System.Data.DataColumn("Unité", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnité)
            Me.columnEDV = New Global.System.Data.DataColumn("EDV", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEDV)
            Me.columnDimension = New Global.System.Data.DataColumn("Dimension", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimension)
            Me.columnNoTroncon = New Global.System.Data.DataColumn("NoTroncon", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoTroncon)
            Me.columnLongueur = New Global.System.Data.DataColumn("Longueur", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLongueur)
            Me.columnPrixNet = New Global.System.Data.DataColumn("PrixNet", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixNet)
            Me.columnPrixBrut = New Global.System.Data.DataColumn("PrixBrut", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixBrut)
            Me.columnPrixPrefab = New Global.System.Data.DataColumn("PrixPrefab", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixPrefab)
            Me.columnPrixTotal = New Global.System.Data.DataColumn("PrixTotal", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixTotal)
            Me.columnObjectType = New Global.System.Data.DataColumn("ObjectType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnObjectType)
            Me.columnMQte = New Global.System.Data.DataColumn("MQte", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMQte)
            Me.columnMajoration = New Global.System.Data.DataColumn("Majoration", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMajoration)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnNoSortie, Me.columnIndex}, true))
            Me.columnNoSortie.AllowDBNull = false
            Me.columnNoSortie.DefaultValue = CType("No Sortie",String)
            Me.columnNoSortie.MaxLength = 50
            Me.columnIndex.AllowDBNull = false
            Me.columnIndex.DefaultValue = CType(0,Integer)
            Me.columnTarif.DefaultValue = CType("",String)
            Me.columnTarif.MaxLength = 50
            Me.columnNoTarifCAN.DefaultValue = CType(0,Short)
            Me.columnNoCAN.DefaultValue = CType(0,Single)
            Me.columnNoArticle.DefaultValue = CType("",String)
            Me.columnNoArticle.MaxLength = 15
            Me.columnQte.DefaultValue = CType(1,Double)
            Me.columnDésignation.DefaultValue = CType("",String)
            Me.columnDésignation.MaxLength = 255
            Me.columnUnité.DefaultValue = CType("",String)
            Me.columnUnité.MaxLength = 25
            Me.columnEDV.DefaultValue = CType(0,Integer)
            Me.columnDimension.DefaultValue = CType("",String)
            Me.columnDimension.MaxLength = 50
            Me.columnNoTroncon.DefaultValue = CType(0,Integer)
            Me.columnLongueur.DefaultValue = CType(0,Double)
            Me.columnPrixNet.DefaultValue = CType(0,Single)
            Me.columnPrixBrut.DefaultValue = CType(0,Single)
            Me.columnPrixPrefab.DefaultValue = CType(0,Single)
            Me.columnPrixTotal.DefaultValue = CType(0,Single)
            Me.columnObjectType.DefaultValue = CType("",String)
            Me.columnObjectType.MaxLength = 50
            Me.columnMQte.DefaultValue = CType(1,Double)
            Me.columnMajoration.DefaultValue = CType(0,Double)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewsMat_PrefabricationRow() As sMat_PrefabricationRow
            Return CType(Me.NewRow,sMat_PrefabricationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New sMat_PrefabricationRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(sMat_PrefabricationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.sMat_PrefabricationRowChangedEvent) Is Nothing) Then
                RaiseEvent sMat_PrefabricationRowChanged(Me, New sMat_PrefabricationRowChangeEvent(CType(e.Row,sMat_PrefabricationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.sMat_PrefabricationRowChangingEvent) Is Nothing) Then
                RaiseEvent sMat_PrefabricationRowChanging(Me, New sMat_PrefabricationRowChangeEvent(CType(e.Row,sMat_PrefabricationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.sMat_PrefabricationRowDeletedEvent) Is Nothing) Then
                RaiseEvent sMat_PrefabricationRowDeleted(Me, New sMat_PrefabricationRowChangeEvent(CType(e.Row,sMat_PrefabricationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.sMat_PrefabricationRowDeletingEvent) Is Nothing) Then
                RaiseEvent sMat_PrefabricationRowDeleting(Me, New sMat_PrefabricationRowChangeEvent(CType(e.Row,sMat_PrefabricationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovesMat_PrefabricationRow(ByVal row As sMat_PrefabricationRow)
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
            attribute2.FixedValue = "sMat_PrefabricationDataTable"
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
    Partial Public Class sCom_ClientDataTable
        Inherits Global.System.Data.TypedTableBase(Of sCom_ClientRow)
        
        Private columnNoClient As Global.System.Data.DataColumn
        
        Private columnEntryID As Global.System.Data.DataColumn
        
        Private columnCatégorie As Global.System.Data.DataColumn
        
        Private columnEntête As Global.System.Data.DataColumn
        
        Private columnNom As Global.System.Data.DataColumn
        
        Private columnPrenom As Global.System.Data.DataColumn
        
        Private columnAdresse As Global.System.Data.DataColumn
        
        Private columnAdresse1 As Global.System.Data.DataColumn
        
        Private columnAdresse2 As Global.System.Data.DataColumn
        
        Private columnProfession As Global.System.Data.DataColumn
        
        Private columnCodePostal As Global.System.Data.DataColumn
        
        Private columnVille As Global.System.Data.DataColumn
        
        Private columnCanton As Global.System.Data.DataColumn
        
        Private columnPays As Global.System.Data.DataColumn
        
        Private columnTel As Global.System.Data.DataColumn
        
        Private columnNatel As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnURL As Global.System.Data.DataColumn
        
        Private columnCommentaires As Global.System.Data.DataColumn
        
        Private columnDateSaisie As Global.System.Data.DataColumn
        
        Private columnDateModification As Global.System.Data.DataColumn
        
        Private columnIndice As Global.System.Data.DataColumn
        
        Private columnDateNaissance As Global.System.Data.DataColumn
        
        Private columnDateMariage As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "sCom_Client"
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
        Public ReadOnly Property NoClientColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoClient
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property EntryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntryID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CatégorieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatégorie
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property EntêteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntête
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PrenomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrenom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AdresseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdresse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Adresse1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdresse1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Adresse2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdresse2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ProfessionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfession
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CodePostalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodePostal
            End Get
        End Property
        
    End Class
    
End Class
