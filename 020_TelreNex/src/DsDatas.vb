Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sMat_ReferenceDataTable
        Inherits Global.System.Data.TypedTableBase(Of sMat_ReferenceRow)
        
        ''' <summary>
        ''' Raised from OnRowDeleted after the base deletion handling has run, and only when a
        ''' handler is attached. Handlers get the affected row and its action; a row left in the
        ''' Deleted state gives its values only through DataRowVersion.Original, so reading its
        ''' current values there throws.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_ReferenceRowDeleted As sMat_ReferenceRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row the caller has already filled, usually one taken from NewsMat_ReferenceRow
        ''' and then edited. Unlike the value overload below, nothing is copied from a header row
        ''' here, so NoSortie keeps whatever the caller set or else its default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddsMat_ReferenceRow(ByVal row As sMat_ReferenceRow)
            ' The row must come from this table's NewsMat_ReferenceRow and must not already belong
            ' to a table. The key constraint is checked here too.
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and adds a row in one call. Apart from the header row, the parameters
        ''' follow the column order of InitClass, and each parameter type equals its column type, so
        ''' no conversion is needed when they are stored. For example, a header row whose first
        ''' column holds "S12", called with Index 3, gives a row keyed ("S12", 3).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddsMat_ReferenceRow(ByVal parentsMat_EnteteRowBysMat_EnteteToReference As sMat_EnteteRow, ByVal Index As Integer, ByVal Tarif As String, ByVal NoTarifCAN As Short, ByVal NoCAN As Single, ByVal NoArticle As String, ByVal Qte As Double, ByVal Désignation As String, ByVal Unité As String, ByVal EDV As Integer, ByVal Dimension As String, ByVal NoTroncon As Integer, ByVal Longueur As Double, ByVal Handle As Integer, ByVal PrixNet As Single, ByVal PrixBrut As Single, ByVal PrixPrefab As Single, ByVal PrixTotal As Single, ByVal ObjectType As String) As sMat_ReferenceRow
            ' NewRow returns a detached row that already holds the column defaults. The cast works
            ' because NewRowFromBuilder creates sMat_ReferenceRow objects.
            Dim rowsMat_ReferenceRow As sMat_ReferenceRow = CType(Me.NewRow,sMat_ReferenceRow)
            ' Slot 0 is NoSortie and stays Nothing here. The order of the elements must match the
            ' column order built in InitClass, or values land in the wrong columns or fail type
            ' conversion.
            Dim columnValuesArray() As Object = New Object() {Nothing, Index, Tarif, NoTarifCAN, NoCAN, NoArticle, Qte, Désignation, Unité, EDV, Dimension, NoTroncon, Longueur, Handle, PrixNet, PrixBrut, PrixPrefab, PrixTotal, ObjectType}
            If (Not (parentsMat_EnteteRowBysMat_EnteteToReference) Is Nothing) Then
                ' With a header row, NoSortie is copied from that row's first column. With none,
                ' the slot stays Nothing, and a Nothing element in ItemArray leaves the column at
                ' its default "No Sortie".
                columnValuesArray(0) = parentsMat_EnteteRowBysMat_EnteteToReference(0)
            End If
            ' Setting ItemArray writes every column in one step, before the row joins the table. A
            ' string longer than its column's MaxLength fails here, for example a 16-character
            ' NoArticle against a limit of 15, and the table is then left unchanged.
            rowsMat_ReferenceRow.ItemArray = columnValuesArray
            ' Adding enforces the unique key on NoSortie and Index, so a second line with the same
            ' pair raises a ConstraintException and is not added.
            Me.Rows.Add(rowsMat_ReferenceRow)
            ' The returned object is the same instance that now sits in Rows, so later edits to it
            ' change the table directly and raise the row events.
            Return rowsMat_ReferenceRow
        End Function
        
        ''' <summary>
        ''' Rows.Find uses the primary key index set up in InitClass, so no scan is made. Whether
        ''' "s1" matches a stored "S1" depends on the table's CaseSensitive setting, not on Option
        ''' Compare Text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByNoSortieIndex(ByVal NoSortie As String, ByVal Index As Integer) As sMat_ReferenceRow
            ' Key values go in key order, NoSortie first and then Index. Returns Nothing when no
            ' row matches.
            Return CType(Me.Rows.Find(New Object() {NoSortie, Index}),sMat_ReferenceRow)
        End Function
        
        ''' <summary>
        ''' Copies the table's structure and constraints, not its rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The cast holds because the base Clone creates the copy through CreateInstance, which
            ' returns this typed class.
            Dim cln As sMat_ReferenceDataTable = CType(MyBase.Clone,sMat_ReferenceDataTable)
            ' The base clone copies the columns, but these typed fields would still be empty, so
            ' they are rebound by name.
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Clone uses this so that the copy is a sMat_ReferenceDataTable and not a plain
            ' DataTable.
            Return New sMat_ReferenceDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds every typed column field to the column of the same name in this table. Clone
        ''' calls it on the copy, where the columns exist but InitClass has not run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            ' Columns are looked up by name. A column renamed in InitClass but not here leaves its
            ' field Nothing.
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
            Me.columnHandle = MyBase.Columns("Handle")
            Me.columnPrixNet = MyBase.Columns("PrixNet")
            Me.columnPrixBrut = MyBase.Columns("PrixBrut")
            Me.columnPrixPrefab = MyBase.Columns("PrixPrefab")
            Me.columnPrixTotal = MyBase.Columns("PrixTotal")
            Me.columnObjectType = MyBase.Columns("ObjectType")
        End Sub
        
        ''' <summary>
        ''' Builds the schema of a new table: 19 columns, the composite key, defaults and length
        ''' limits. Only NoSortie and Index refuse DBNull. Every column gets a default, so a row
        ''' from NewsMat_ReferenceRow holds no DBNull until a caller stores one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            ' Columns are added in this order, and AddsMat_ReferenceRow fills its value array by
            ' the same positions.
            Me.columnNoSortie = New Global.System.Data.DataColumn("NoSortie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoSortie)
            Me.columnIndex = New Global.System.Data.DataColumn("Index", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndex)
            Me.columnTarif = New Global.System.Data.DataColumn("Tarif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTarif)
            ' NoTarifCAN is Short, so it holds only -32768 to 32767. A value such as 40000 is
            ' refused when stored in this column.
            Me.columnNoTarifCAN = New Global.System.Data.DataColumn("NoTarifCAN", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoTarifCAN)
            ' NoCAN is Single, not an integer type. Above 16777216, consecutive whole numbers can
            ' no longer all be represented; for example, 16777217 is stored as 16777216.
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
            ' NoTroncon and Handle are Integer columns, so storing a fractional value converts it
            ' to a whole number or fails, depending on how the value is passed in.
            Me.columnNoTroncon = New Global.System.Data.DataColumn("NoTroncon", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoTroncon)
            ' Longueur is Double like Qte, so lengths keep about fifteen significant digits, far
            ' more than the Single price columns.
            Me.columnLongueur = New Global.System.Data.DataColumn("Longueur", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLongueur)
            Me.columnHandle = New Global.System.Data.DataColumn("Handle", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHandle)
            ' Prices are Single, which keeps about seven significant digits. Near one million the
            ' spacing between values is 0.0625, so cents are no longer exact.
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
            ' The final True makes NoSortie plus Index the primary key, which Rows.Find in
            ' FindByNoSortieIndex depends on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnNoSortie, Me.columnIndex}, true))
            ' Key columns may not hold DBNull, so a row whose NoSortie or Index is DBNull is
            ' refused when it is added. Index alone may repeat: ("S1", 0) and ("S2", 0) can both
            ' exist, because only the pair must be unique.
            Me.columnNoSortie.AllowDBNull = false
            ' Every line added without a header shares this default key, so such lines can differ
            ' only by Index. For example, two of them with Index 0 collide on the primary key.
            Me.columnNoSortie.DefaultValue = "No Sortie"
            ' A value longer than MaxLength is rejected with an ArgumentException when it is
            ' assigned.
            Me.columnNoSortie.MaxLength = 50
            ' Index is the second key column and likewise refuses DBNull.
            Me.columnIndex.AllowDBNull = false
            ' A row taken from NewsMat_ReferenceRow starts with Index 0. A caller must set a
            ' distinct Index before adding a second row with the same NoSortie, header or not.
            Me.columnIndex.DefaultValue = CType(0,Integer)
            ' String columns default to an empty string rather than DBNull, so callers can read
            ' them without a null check on new rows.
            Me.columnTarif.DefaultValue = ""
            ' Tarif is limited to 50 characters.
            Me.columnTarif.MaxLength = 50
            Me.columnNoTarifCAN.DefaultValue = CType(0,Short)
            Me.columnNoCAN.DefaultValue = CType(0,Single)
            Me.columnNoArticle.DefaultValue = ""
            ' NoArticle has the tightest limit, at 15 characters; a 16-character article number is
            ' refused when it is assigned.
            Me.columnNoArticle.MaxLength = 15
            ' Quantity starts at 1, not 0, so a line added without a quantity counts once.
            Me.columnQte.DefaultValue = CType(1,Double)
            Me.columnDésignation.DefaultValue = ""
            ' Désignation allows up to 255 characters, the widest string column here.
            Me.columnDésignation.MaxLength = 255
            Me.columnUnité.DefaultValue = ""
            ' Unité is limited to 25 characters.
            Me.columnUnité.MaxLength = 25
            Me.columnEDV.DefaultValue = CType(0,Integer)
            Me.columnDimension.DefaultValue = ""
            ' Dimension is limited to 50 characters.
            Me.columnDimension.MaxLength = 50
            Me.columnNoTroncon.DefaultValue = CType(0,Integer)
            ' Longueur and the numeric columns after it start at 0. Only Qte starts at 1.
            Me.columnLongueur.DefaultValue = CType(0,Double)
            Me.columnHandle.DefaultValue = CType(0,Integer)
            ' Each of the four prices starts at 0. No relation between them, such as a total
            ' derived from the others, is enforced by this table.
            Me.columnPrixNet.DefaultValue = CType(0,Single)
            Me.columnPrixBrut.DefaultValue = CType(0,Single)
            Me.columnPrixPrefab.DefaultValue = CType(0,Single)
            Me.columnPrixTotal.DefaultValue = CType(0,Single)
            Me.columnObjectType.DefaultValue = ""
            ' ObjectType is limited to 50 characters.
            Me.columnObjectType.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' A row made here belongs to this table's schema and can be added only to this table.
        ''' Adding it to another table raises an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewsMat_ReferenceRow() As sMat_ReferenceRow
            ' The new row is detached and holds the column defaults until it is passed to
            ' AddsMat_ReferenceRow.
            Return CType(Me.NewRow,sMat_ReferenceRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' NewRow calls this, which is why the rows it returns can be cast to
            ' sMat_ReferenceRow.
            Return New sMat_ReferenceRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the row class, so that row arrays the base table creates are typed as
        ''' sMat_ReferenceRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(sMat_ReferenceRow)
        End Function
        
        ''' <summary>
        ''' Forwards the base RowChanged notification as the typed sMat_ReferenceRowChanged event.
        ''' The action in the event tells an add from a change, commit or rollback.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The typed event is raised only when a handler is attached, and always after the base
            ' handling has run.
            If (Not (Me.sMat_ReferenceRowChangedEvent) Is Nothing) Then
                ' The cast of e.Row holds because every row of this table is created through
                ' NewRowFromBuilder.
                RaiseEvent sMat_ReferenceRowChanged(Me, New sMat_ReferenceRowChangeEvent(CType(e.Row,sMat_ReferenceRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before a change is applied. An exception thrown by a handler of the typed event
        ''' reaches the caller, and the change is not made.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' As in OnRowChanged, the typed event is raised only when a handler is attached, and
            ' only after the base handling has run.
            If (Not (Me.sMat_ReferenceRowChangingEvent) Is Nothing) Then
                RaiseEvent sMat_ReferenceRowChanging(Me, New sMat_ReferenceRowChangeEvent(CType(e.Row,sMat_ReferenceRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs after a row has been deleted or removed. At this point the row no longer gives its
        ''' current values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.sMat_ReferenceRowDeletedEvent) Is Nothing) Then
                RaiseEvent sMat_ReferenceRowDeleted(Me, New sMat_ReferenceRowChangeEvent(CType(e.Row,sMat_ReferenceRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before a row is deleted, while its current values can still be read. A handler that
        ''' throws stops the deletion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' Raised only when a handler is attached, after the base handling.
            If (Not (Me.sMat_ReferenceRowDeletingEvent) Is Nothing) Then
                RaiseEvent sMat_ReferenceRowDeleting(Me, New sMat_ReferenceRowChangeEvent(CType(e.Row,sMat_ReferenceRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' The row must belong to this table; a row from elsewhere is refused with an exception.
        ''' Removing still raises the deleting and deleted events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovesMat_ReferenceRow(ByVal row As sMat_ReferenceRow)
            ' Remove takes the row out at once instead of marking it deleted, so no deletion stays
            ' pending for AcceptChanges or RejectChanges.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Describes the table to XML serialization as a complex type with two fixed attributes,
        ''' naming the dataset namespace and the table type. Its content is any number of XML Schema
        ''' elements followed by one diffgram element. It also makes sure the dataset's schema is
        ''' present in xs, adding it unless an identical one is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dataset is built only to read its namespace and its serializable schema.
            Dim ds As DsDatas = New DsDatas()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Any number of elements from the XML Schema namespace may come first, followed by
            ' exactly one diffgram element.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' With Lax processing, content is validated only when a schema for it is known, and is
            ' otherwise accepted as it is.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs is left at its default of 1, so the diffgram element must appear exactly
            ' once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed value comes from the freshly built dataset, so the table type always
            ' reports its dataset's namespace.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' The fixed type name lets a reader of the schema tell which typed table class the
            ' content belongs to.
            attribute2.FixedValue = "sMat_ReferenceDataTable"
            type.Attributes.Add(attribute2)
            ' The sequence is attached only after both wildcards have been added, so it keeps
            ' their order: schema content first, then the diffgram.
            type.Particle = sequence
            ' The serializable schema is the same one that is compared byte for byte below and
            ' added at the end.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A duplicate check is needed only when a schema with the same target namespace is
            ' already in the set; otherwise the dataset schema is added directly.
            If xs.Contains(dsSchema.TargetNamespace) Then
                ' s1 holds the dataset's own schema, and s2 holds each candidate in turn.
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written only once. s1 is rewound for each comparison
                    ' instead of being written again.
                    dsSchema.Write(s1)
                    ' xs.Schemas returns every schema in the set that has the given target
                    ' namespace, so more than one candidate may be checked.
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' The buffer is cleared for each candidate so that bytes of a previous,
                        ' longer schema do not remain in it.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas of different serialized length cannot match and are skipped
                        ' without a byte comparison.
                        If (s1.Length = s2.Length) Then
                            ' Both streams are rewound because writing left them at their ends,
                            ' and a comparison from there would read nothing.
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop reads one byte from each stream per pass and stops at the
                            ' first differing pair or at the end of s1. For two 500-byte schemas
                            ' that first differ at byte 120, it stops with s1.Position at 121.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Position equals Length only when every byte matched. In the example
                            ' above, 121 is not 500, so the loop moves on to the next candidate.
                            If (s1.Position = s1.Length) Then
                                ' The dataset schema is treated as already present here, so it is
                                ' not added a second time.
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' This runs on the early return as well, so both buffers are closed on every
                    ' path.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema with this target namespace is in the set yet, or when none of
            ' those present matched byte for byte.
            xs.Add(dsSchema)
            ' The same complex type is returned whether or not the dataset schema was added.
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class sMat_MaterielDataTable
        Inherits Global.System.Data.TypedTableBase(Of sMat_MaterielRow)
        
        ''' <summary>
        ''' Sets the table name, then builds the schema inside BeginInit and EndInit so that the
        ''' setup in InitClass is applied as one initialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "sMat_Materiel"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Creates an empty typed table that takes its name and table-level settings from an
        ''' existing table; no columns or rows are copied. For example, a source table with
        ''' CaseSensitive True in a dataset with CaseSensitive False gives a new table with
        ''' CaseSensitive True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' table.DataSet must not be Nothing here. Settings are copied only when they differ
            ' from the dataset's, so otherwise the new table keeps following the dataset's values.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their names.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are always copied, whether or not they match the dataset.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' Deserialization restores the columns, but the typed fields must still be rebound to
            ' them.
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column properties only return stored column fields. They let callers index rows by
        ''' column object, for example row(table.NoSortieColumn), instead of by name string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoSortieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoSortie
            End Get
        End Property
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NoTarifCANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoTarifCAN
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
        Public ReadOnly Property QteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DésignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDésignation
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
        Public ReadOnly Property EDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEDV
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
        Public ReadOnly Property PrixNetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrixNet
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
        Public ReadOnly Property PrixTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrixTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ObjectTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnObjectType
            End Get
        End Property
        
        ''' <summary>
        ''' MQteColumn and MajorationColumn return their fields in the same way as the other column
        ''' properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MQteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMQte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MajorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMajoration
            End Get
        End Property
        
        ''' <summary>
        ''' Same value as Rows.Count, including rows marked Deleted. Browsable(false) keeps it out
        ''' of designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Gives typed access by position, so table(i) returns an sMat_MaterielRow without a cast
        ''' at the call site. Positions include rows marked Deleted until AcceptChanges, and reading
        ''' the current values of such a row throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As sMat_MaterielRow
            Get
                ' An index outside 0 to Count - 1 throws.
                Return CType(Me.Rows(index),sMat_MaterielRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterpart of RowChanging for this table, giving handlers an sMat_MaterielRow
        ''' instead of a plain DataRow.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_MaterielRowChanging As sMat_MaterielRowChangeEventHandler
        
        ''' <summary>
        ''' Typed counterpart of RowChanged for this table, delivered with the row and the action
        ''' that changed it.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_MaterielRowChanged As sMat_MaterielRowChangeEventHandler
        
    End Class
    
End Class
