' Defines a strongly typed table of ten columns (paths, names, flags and an integer) whose rows
' are unique on the FolderPath and DwgName pair, plus a typed row class for a second table whose
' properties read columns and substitute fixed values when a field is DBNull. InitClass builds the
' columns, constraint and defaults, while InitVars only re-points the cached column fields at
' columns that already exist by name, which is why deserialization and Clone call it. Rows always
' come from NewRowFromBuilder, so the casts to the typed row in Item, AddPins_ListInsertRow and
' the event overrides succeed. The four OnRow overrides wrap each base DataTable notification in a
' typed event, and GetTypedTableSchema supplies the XML schema type used when the table is
' serialized.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Data.OleDb

Partial Public Class DsPinsert
    Inherits DataSet
    
    Partial Public Class Pins_ListInsertDataTable
        Inherits TypedTableBase(Of Pins_ListInsertRow)
        
        ''' <summary>
        ''' Deserialization constructor: the base constructor rebuilds the columns from the
        ''' serialized data, then InitVars binds the cached column fields to them by name; without
        ''' that second step every Column property below would return Nothing and the typed row
        ''' accessors would fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each Column property returns the field set by InitClass or InitVars; the field is
        ''' Nothing until one of them has run, so these are only usable on a fully constructed
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FolderPathColumn() As DataColumn
            Get
                Return Me.columnFolderPath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DwgNameColumn() As DataColumn
            Get
                Return Me.columnDwgName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FullFolderPathColumn() As DataColumn
            Get
                Return Me.columnFullFolderPath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FilesColumn() As DataColumn
            Get
                Return Me.columnFiles
            End Get
        End Property
        
        ''' <summary>
        ''' The accented name must match the column name exactly, because InitVars finds the column
        ''' by this string and a mismatch would leave the field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DésignationColumn() As DataColumn
            Get
                Return Me.columnDésignation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IsDynamicColumn() As DataColumn
            Get
                Return Me.columnIsDynamic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DynBlockNameColumn() As DataColumn
            Get
                Return Me.columnDynBlockName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AsRefColumn() As DataColumn
            Get
                Return Me.columnAsRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IndexListColumn() As DataColumn
            Get
                Return Me.columnIndexList
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SelectedColumn() As DataColumn
            Get
                Return Me.columnSelected
            End Get
        End Property
        
        ''' <summary>
        ''' Same as Rows.Count, so rows that were deleted but not yet accepted are still counted.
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
        ''' Indexes Rows directly; an index outside 0 to Count-1 throws, and the cast always holds
        ''' because every row is created by NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Pins_ListInsertRow
            Get
                Return CType(Me.Rows(index),Pins_ListInsertRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised only from the OnRow overrides below, after the matching
        ''' base DataTable event has fired.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Pins_ListInsertRowChanging As Pins_ListInsertRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Pins_ListInsertRowChanged As Pins_ListInsertRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Pins_ListInsertRowDeleting As Pins_ListInsertRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event Pins_ListInsertRowDeleted As Pins_ListInsertRowChangeEventHandler
        
        ''' <summary>
        ''' The row must have been created by this table (for example with NewPins_ListInsertRow);
        ''' adding a row that belongs to another table throws ArgumentException, and a second row
        ''' with the same FolderPath and DwgName throws ConstraintException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddPins_ListInsertRow(ByVal row As Pins_ListInsertRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddPins_ListInsertRow( _
                    ByVal FolderPath As String,  _
                    ByVal DwgName As String,  _
                    ByVal FullFolderPath As String,  _
                    ByVal Files As String,  _
                    ByVal Désignation As String,  _
                    ByVal IsDynamic As Boolean,  _
                    ByVal DynBlockName As String,  _
                    ByVal AsRef As Boolean,  _
                    ByVal IndexList As Integer,  _
                    ByVal Selected As Boolean) As Pins_ListInsertRow
            ' NewRow first fills every column with its default, so the new row starts with empty
            ' strings, False flags and IndexList 0 before the values below replace them.
            Dim rowPins_ListInsertRow As Pins_ListInsertRow = CType(Me.NewRow,Pins_ListInsertRow)
            ' The array order must match the order in which InitClass adds the columns, because
            ' ItemArray assigns by position: element 0 goes to FolderPath, element 8 to IndexList,
            ' element 9 to Selected.
            Dim columnValuesArray() As Object = New Object() {FolderPath, DwgName, FullFolderPath, Files, Désignation, IsDynamic, DynBlockName, AsRef, IndexList, Selected}
            ' Values are converted and checked per column here, so a DynBlockName over 50
            ' characters is rejected at this point, before the row joins the table.
            rowPins_ListInsertRow.ItemArray = columnValuesArray
            ' The unique constraint is checked on Add: calling this twice with FolderPath "A" and
            ' DwgName "x" makes the second call throw ConstraintException and leaves only the
            ' first row in the table.
            Me.Rows.Add(rowPins_ListInsertRow)
            Return rowPins_ListInsertRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As DataTable
            ' The base Clone copies only the schema, producing its instance through
            ' CreateInstance, which is why the result can be cast to this typed table.
            Dim cln As Pins_ListInsertDataTable = CType(MyBase.Clone,Pins_ListInsertDataTable)
            ' Re-points the clone's cached column fields at the clone's own columns, so its
            ' accessors read the clone's columns rather than this table's.
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As DataTable
            ' Lets the base DataTable build copies of the typed class instead of a plain
            ' DataTable.
            Return New Pins_ListInsertDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnFolderPath = MyBase.Columns("FolderPath")
            Me.columnDwgName = MyBase.Columns("DwgName")
            Me.columnFullFolderPath = MyBase.Columns("FullFolderPath")
            Me.columnFiles = MyBase.Columns("Files")
            Me.columnDésignation = MyBase.Columns("Désignation")
            Me.columnIsDynamic = MyBase.Columns("IsDynamic")
            Me.columnDynBlockName = MyBase.Columns("DynBlockName")
            Me.columnAsRef = MyBase.Columns("AsRef")
            Me.columnIndexList = MyBase.Columns("IndexList")
            Me.columnSelected = MyBase.Columns("Selected")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            ' The order of these Add calls fixes each column's ordinal position, which
            ' AddPins_ListInsertRow relies on when it assigns ItemArray.
            Me.columnFolderPath = New DataColumn("FolderPath", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnFolderPath)
            Me.columnDwgName = New DataColumn("DwgName", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnDwgName)
            Me.columnFullFolderPath = New DataColumn("FullFolderPath", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnFullFolderPath)
            Me.columnFiles = New DataColumn("Files", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnFiles)
            Me.columnDésignation = New DataColumn("Désignation", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnDésignation)
            Me.columnIsDynamic = New DataColumn("IsDynamic", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDynamic)
            Me.columnDynBlockName = New DataColumn("DynBlockName", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnDynBlockName)
            Me.columnAsRef = New DataColumn("AsRef", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAsRef)
            Me.columnIndexList = New DataColumn("IndexList", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnIndexList)
            Me.columnSelected = New DataColumn("Selected", GetType(Boolean), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnSelected)
            ' The False argument makes this a plain unique constraint, not the primary key. Rows
            ' ("A","x") and ("A","y") can coexist, but a second ("A","x") is rejected.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnFolderPath, Me.columnDwgName}, false))
            ' FolderPath and DwgName refuse DBNull; their empty-string defaults let a freshly
            ' created row satisfy that rule before the caller sets any values.
            Me.columnFolderPath.AllowDBNull = false
            Me.columnFolderPath.DefaultValue = CType("",String)
            Me.columnDwgName.AllowDBNull = false
            Me.columnDwgName.DefaultValue = CType("",String)
            ' The other columns still accept DBNull; the defaults only fill rows created through
            ' NewRow.
            Me.columnFullFolderPath.DefaultValue = CType("",String)
            Me.columnFiles.DefaultValue = CType("",String)
            Me.columnDésignation.DefaultValue = CType("",String)
            Me.columnIsDynamic.DefaultValue = CType(false,Boolean)
            Me.columnDynBlockName.DefaultValue = CType("",String)
            ' Only DynBlockName has a length limit; a longer string is rejected when it is
            ' assigned to the row.
            Me.columnDynBlockName.MaxLength = 50
            Me.columnAsRef.DefaultValue = CType(false,Boolean)
            Me.columnIndexList.DefaultValue = CType(0,Integer)
            Me.columnSelected.DefaultValue = CType(false,Boolean)
            ' These extended properties are stored as metadata on the table and written out with
            ' its schema; none of the row handling in this class reads them.
            Me.ExtendedProperties.Add("Generator_RowClassName", "Pins_ListInsertRow")
            Me.ExtendedProperties.Add("Generator_RowEvArgName", "Pins_ListInsertRowChangeEvent")
            Me.ExtendedProperties.Add("Generator_RowEvHandlerName", "Pins_ListInsertRowChangeEventHandler")
            Me.ExtendedProperties.Add("Generator_TableClassName", "Pins_ListInsertDataTable")
            Me.ExtendedProperties.Add("Generator_TablePropName", "Pins_ListInsert")
            Me.ExtendedProperties.Add("Generator_TableVarName", "tablePins_ListInsert")
            Me.ExtendedProperties.Add("Generator_UserTableName", "pIns_ListInsert")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewPins_ListInsertRow() As Pins_ListInsertRow
            Return CType(Me.NewRow,Pins_ListInsertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Pins_ListInsertRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Pins_ListInsertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            ' The base call comes first so handlers of the untyped RowChanged event run before
            ' handlers of the typed event.
            MyBase.OnRowChanged(e)
            ' Checking for subscribers first avoids building the typed event arguments when nobody
            ' is listening.
            If (Not (Me.Pins_ListInsertRowChangedEvent) Is Nothing) Then
                RaiseEvent Pins_ListInsertRowChanged(Me, New Pins_ListInsertRowChangeEvent(CType(e.Row,Pins_ListInsertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Pins_ListInsertRowChangingEvent) Is Nothing) Then
                ' Raised before the change is committed, with the same action that the base event
                ' reported.
                RaiseEvent Pins_ListInsertRowChanging(Me, New Pins_ListInsertRowChangeEvent(CType(e.Row,Pins_ListInsertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            ' The row is already in the Deleted state here, so handlers that read its current
            ' values get DeletedRowInaccessibleException.
            MyBase.OnRowDeleted(e)
            If (Not (Me.Pins_ListInsertRowDeletedEvent) Is Nothing) Then
                RaiseEvent Pins_ListInsertRowDeleted(Me, New Pins_ListInsertRowChangeEvent(CType(e.Row,Pins_ListInsertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Pins_ListInsertRowDeletingEvent) Is Nothing) Then
                ' Raised before deletion, while the row's values can still be read.
                RaiseEvent Pins_ListInsertRowDeleting(Me, New Pins_ListInsertRowChangeEvent(CType(e.Row,Pins_ListInsertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovePins_ListInsertRow(ByVal row As Pins_ListInsertRow)
            ' Rows.Remove deletes the row and accepts the change at once, so the row leaves the
            ' table entirely instead of staying behind marked Deleted for later change tracking.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the schema type that describes this table during XML serialization and registers
        ''' the dataset's schema in xs, adding it only when no identical schema is already present
        ''' for its target namespace.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A new dataset instance is created only to read its Namespace and its serializable
            ' schema.
            Dim ds As DsPinsert = New DsPinsert()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard allows any number of elements from the XML Schema namespace, zero
            ' up to Decimal.MaxValue, which stands for an unbounded count.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard requires at least one element from the diffgram namespace; Lax
            ' processing validates those elements only when a schema for them is known.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Fixed attributes record the dataset namespace and the table type name, so the
            ' serialized type identifies which typed table it describes.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Pins_ListInsertDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Duplicates are detected by serializing the schemas and comparing their bytes rather
            ' than comparing the objects.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' If the set holds nothing for this target namespace there is nothing to compare, so
            ' the schema is added directly below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' The same second stream is reused for each candidate schema; it is
                        ' truncated first so that leftover bytes from the previous candidate
                        ' cannot affect the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas of different lengths cannot be identical, so only candidates of
                        ' equal length go through the byte comparison.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams one byte at a time and stops at the first
                            ' differing byte or at the end of the first stream.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of the first stream means every byte matched, so an
                            ' identical schema is already registered and the type is returned
                            ' without adding a duplicate.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams even when the loop exits early through
                    ' the Return above.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace is absent or no registered schema matched byte for byte;
            ' the dataset schema is then added to the set.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class pIns_TypeRow
        Inherits DataRow
        
        ''' <summary>
        ''' Only the table's row builder can call this constructor; it caches the owning table, cast
        ''' to its typed class, so each property can reach its column accessors.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablepIns_Type = CType(Me.Table,pIns_TypeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CFC() As String
            Get
                ' CFC, Materiel and Type have no DBNull check, so reading one of them while its
                ' field is DBNull throws InvalidCastException; set the value before reading it.
                Return CType(Me(Me.tablepIns_Type.CFCColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Type.CFCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Materiel() As String
            Get
                Return CType(Me(Me.tablepIns_Type.MaterielColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Type.MaterielColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablepIns_Type.TypeColumn),String)
            End Get
            Set
                Me(Me.tablepIns_Type.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FolderPath() As String
            Get
                ' Returns an empty string for DBNull, so this getter cannot tell a null field from
                ' an empty one; IsFolderPathNull makes that distinction.
                If Me.IsFolderPathNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Type.FolderPathColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Type.FolderPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemName() As String
            Get
                ' Same fallback as FolderPath: an empty string when the field is DBNull.
                If Me.IsInsItemNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Type.InsLayerNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Type.InsLayerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Create() As String
            Get
                ' The fallback here is the text "USER" rather than an empty string, so a row whose
                ' Create field was never set still reads back as "USER".
                If Me.IsCreateNull Then
                    Return "USER"
                Else
                    Return CType(Me(Me.tablepIns_Type.CreateColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Type.CreateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property URL() As String
            Get
                ' URL and URLlabel both return an empty string when their field is DBNull.
                If Me.IsURLNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Type.URLColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Type.URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property URLlabel() As String
            Get
                If Me.IsURLlabelNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablepIns_Type.URLlabelColumn),String)
                End If
            End Get
            Set
                Me(Me.tablepIns_Type.URLlabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NotList() As Boolean
            Get
                ' NotList and IsSoudure read as False when their field is DBNull, so an unset
                ' field and an explicit False look the same through these getters.
                If Me.IsNotListNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Type.NotListColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Type.NotListColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IsSoudure() As Boolean
            Get
                If Me.IsIsSoudureNull Then
                    Return false
                Else
                    Return CType(Me(Me.tablepIns_Type.IsSoudureColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablepIns_Type.IsSoudureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InsItemUse() As Integer
            Get
                ' Returns 0 for DBNull, the same value a stored 0 gives, so use IsInsItemUseNull
                ' to tell an unset count from a real zero.
                If Me.IsInsItemUseNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tablepIns_Type.InsItemUseColumn),Integer)
                End If
            End Get
            Set
                ' Every setter writes the value straight into the column; the getter's fallback
                ' applies only when reading a DBNull field.
                Me(Me.tablepIns_Type.InsItemUseColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
