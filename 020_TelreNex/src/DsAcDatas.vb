' Holds two typed lookup tables nested in a DataSet subclass: one keyed by a display text that
' carries a Double value, and one that is a list of unique object-type strings. Each table builds
' its columns and a primary-key unique constraint in InitClass. InitVars binds the column fields
' by name again after cloning or deserialization. NewRowFromBuilder makes every row the table
' creates a typed row, so the casts in Add, Find and the event overrides hold, and those overrides
' re-raise base row events as typed events. GetTypedTableSchema describes the elevation table for
' XML serialization and adds the DataSet schema to the caller's set only when no matching copy is
' found there.
Option Compare Text
Option Explicit On

Imports System.Data.OleDb


Partial Public Class DsAcDatas
   Inherits DataSet

   Partial Public Class Prp_ElevationDataTable
      Inherits TypedTableBase(Of Prp_ElevationRow)

      ''' <summary>
      ''' Appends a row obtained from NewPrp_ElevationRow; the unique key means a second row whose
      ''' DisplayTexte equals an existing one makes Rows.Add throw and leaves the table unchanged.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Overloads Sub AddPrp_ElevationRow(ByVal row As Prp_ElevationRow)
         Me.Rows.Add(row)
      End Sub

      ''' <summary>
      ''' Builds, fills and appends a row in one step and returns it so the caller can keep a
      ''' reference; a duplicate DisplayTexte throws from Rows.Add, and the detached row is
      ''' discarded.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Overloads Function AddPrp_ElevationRow(ByVal DisplayTexte As String, ByVal DataValue As Double) As Prp_ElevationRow
         Dim rowPrp_ElevationRow As Prp_ElevationRow = CType(Me.NewRow, Prp_ElevationRow)
         ' ItemArray is positional, so this order must match the column order set up in InitClass:
         ' DisplayTexte first, DataValue second.
         Dim columnValuesArray() As Object = New Object() {DisplayTexte, DataValue}
         rowPrp_ElevationRow.ItemArray = columnValuesArray
         Me.Rows.Add(rowPrp_ElevationRow)
         Return rowPrp_ElevationRow
      End Function

      ''' <summary>
      ''' Rows.Find works on the primary key that the constraint in InitClass creates, and returns
      ''' Nothing when no row has this text; for example, FindByDisplayTexte("x") on an empty table
      ''' gives Nothing.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Function FindByDisplayTexte(ByVal DisplayTexte As String) As Prp_ElevationRow
         Return CType(Me.Rows.Find(New Object() {DisplayTexte}), Prp_ElevationRow)
      End Function

      ''' <summary>
      ''' The base clone copies the schema into an instance made by CreateInstance; InitVars then
      ''' reads the column fields from the clone's own Columns so its accessors point at its columns
      ''' and not at another table's.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Overrides Function Clone() As DataTable
         Dim cln As Prp_ElevationDataTable = CType(MyBase.Clone, Prp_ElevationDataTable)
         cln.InitVars()
         Return cln
      End Function

      ''' <summary>
      ''' The base Clone and Copy call this, so their results are this typed table and not a plain
      ''' DataTable.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Function CreateInstance() As DataTable
         Return New Prp_ElevationDataTable()
      End Function

      ''' <summary>
      ''' Looks columns up by name, so these names must match InitClass exactly; a name that is not
      ''' found leaves the field Nothing.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Friend Sub InitVars()
         Me.columnDisplayTexte = MyBase.Columns("DisplayTexte")
         Me.columnDataValue = MyBase.Columns("DataValue")
      End Sub

      ''' <summary>
      ''' Column order here fixes the ItemArray order that the Add overloads rely on.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Private Sub InitClass()
         Me.columnDisplayTexte = New DataColumn("DisplayTexte", GetType(System.String), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(Me.columnDisplayTexte)
         Me.columnDataValue = New DataColumn("DataValue", GetType(System.Double), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(Me.columnDataValue)
         ' The True argument makes this constraint the table's primary key, which Rows.Find in
         ' FindByDisplayTexte needs.
         Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnDisplayTexte}, True))
         Me.columnDisplayTexte.AllowDBNull = False
         Me.columnDisplayTexte.Unique = True
         ' A row added without setting DisplayTexte gets this empty default, so only one such row
         ' can exist before the unique key rejects the next.
         Me.columnDisplayTexte.DefaultValue = CType("", String)
         ' Assigning a DisplayTexte longer than 50 characters throws when the value is set.
         Me.columnDisplayTexte.MaxLength = 50
         ' DataValue is not marked AllowDBNull = False, so it can hold DBNull; new rows start at
         ' 0.
         Me.columnDataValue.DefaultValue = CType(0, Double)
      End Sub

      ''' <summary>
      ''' The returned row is detached and counts toward no lookup until it is passed to
      ''' AddPrp_ElevationRow.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Function NewPrp_ElevationRow() As Prp_ElevationRow
         Return CType(Me.NewRow, Prp_ElevationRow)
      End Function

      ''' <summary>
      ''' The table calls this for every row it creates, which is why the CType casts to
      ''' Prp_ElevationRow in this class succeed.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
         Return New Prp_ElevationRow(builder)
      End Function

      ''' <summary>
      ''' Tells the base table which row class it produces.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Function GetRowType() As System.Type
         Return GetType(Prp_ElevationRow)
      End Function

      ''' <summary>
      ''' The base handler runs first, so plain RowChanged subscribers see the change before typed
      ''' ones; the Nothing test skips building event arguments when nobody has subscribed.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
         MyBase.OnRowChanged(e)
         If (Not (Me.Prp_ElevationRowChangedEvent) Is Nothing) Then
            RaiseEvent Prp_ElevationRowChanged(Me, New Prp_ElevationRowChangeEvent(CType(e.Row, Prp_ElevationRow), e.Action))
         End If
      End Sub

      ''' <summary>
      ''' Raised before the change is committed; an exception thrown by a handler propagates out of
      ''' the edit.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
         MyBase.OnRowChanging(e)
         If (Not (Me.Prp_ElevationRowChangingEvent) Is Nothing) Then
            RaiseEvent Prp_ElevationRowChanging(Me, New Prp_ElevationRowChangeEvent(CType(e.Row, Prp_ElevationRow), e.Action))
         End If
      End Sub

      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
         MyBase.OnRowDeleted(e)
         If (Not (Me.Prp_ElevationRowDeletedEvent) Is Nothing) Then
            RaiseEvent Prp_ElevationRowDeleted(Me, New Prp_ElevationRowChangeEvent(CType(e.Row, Prp_ElevationRow), e.Action))
         End If
      End Sub

      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
         MyBase.OnRowDeleting(e)
         If (Not (Me.Prp_ElevationRowDeletingEvent) Is Nothing) Then
            RaiseEvent Prp_ElevationRowDeleting(Me, New Prp_ElevationRowChangeEvent(CType(e.Row, Prp_ElevationRow), e.Action))
         End If
      End Sub

      ''' <summary>
      ''' Rows.Remove takes the row out of the collection outright instead of leaving it in the
      ''' Deleted state.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Sub RemovePrp_ElevationRow(ByVal row As Prp_ElevationRow)
         Me.Rows.Remove(row)
      End Sub

      ''' <summary>
      ''' Returns a complex type that accepts any XML Schema elements (zero or more) followed by one
      ''' diffgram element, and carries fixed attributes naming the DataSet namespace and this table
      ''' type; as a side effect it makes sure xs holds the DataSet schema.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
         Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
         Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
         ' A fresh DataSet instance is built only to read its Namespace and serializable schema.
         Dim ds As DsAcDatas = New DsAcDatas()
         Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
         any1.Namespace = "http://www.w3.org/2001/XMLSchema"
         ' MinOccurs 0 with MaxOccurs Decimal.MaxValue lets the schema block be absent or repeat
         ' without limit.
         any1.MinOccurs = New Decimal(0)
         any1.MaxOccurs = Decimal.MaxValue
         any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
         sequence.Items.Add(any1)
         Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
         any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
         ' MinOccurs 1 with MaxOccurs left at its default of 1 requires exactly one diffgram
         ' element.
         any2.MinOccurs = New Decimal(1)
         any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
         sequence.Items.Add(any2)
         Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
         attribute1.Name = "namespace"
         attribute1.FixedValue = ds.Namespace
         type.Attributes.Add(attribute1)
         Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
         attribute2.Name = "tableTypeName"
         attribute2.FixedValue = "Prp_ElevationDataTable"
         type.Attributes.Add(attribute2)
         type.Particle = sequence
         Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
         ' Comparison is only needed when xs already has schemas under the same target namespace;
         ' otherwise control goes straight to the Add below.
         If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
               Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
               ' The DataSet schema is written once into s1; each candidate is written into s2,
               ' which SetLength(0) empties before every pass.
               dsSchema.Write(s1)
               Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
               Do While schemas.MoveNext
                  schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                  s2.SetLength(0)
                  schema.Write(s2)
                  ' Equal lengths are checked first so candidates of another size are skipped
                  ' without reading; for example, a 1200-byte s1 against a 1180-byte candidate
                  ' moves on at once.
                  If (s1.Length = s2.Length) Then
                     s1.Position = 0
                     s2.Position = 0

                     ' Reads both streams in step and stops at the first byte pair that differs or
                     ' when s1 runs out.
                     Do While ((s1.Position <> s1.Length) AndAlso (s1.ReadByte = s2.ReadByte))


                     Loop
                     ' Returning here leaves xs unchanged, so the DataSet schema is not added a
                     ' second time.
                     If (s1.Position = s1.Length) Then
                        Return type
                     End If
                  End If

               Loop
            Finally
               ' The Finally block also runs on the early Return above, so both streams are closed
               ' on every path.
               If (Not (s1) Is Nothing) Then
                  s1.Close()
               End If
               If (Not (s2) Is Nothing) Then
                  s2.Close()
               End If
            End Try
         End If
         ' Reached when the namespace was absent or no candidate passed the comparison.
         xs.Add(dsSchema)
         Return type
      End Function
   End Class

   '''<summary>
   '''Represents the strongly named DataTable class.
   '''</summary>
   <Global.System.Serializable(), Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>
   Partial Public Class Prp_ObjectsTypesDataTable
      Inherits TypedTableBase(Of Prp_ObjectsTypesRow)

      ''' <summary>
      ''' Set by InitClass when the table is built fresh, or by InitVars after a clone or
      ''' deserialization.
      ''' </summary>
      Private columnObjectType As DataColumn

      ''' <summary>
      ''' BeginInit and EndInit bracket InitClass so that the column and constraint setup is applied
      ''' as one initialization.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Sub New()
         MyBase.New
         Me.TableName = "Prp_ObjectsTypes"
         Me.BeginInit
         Me.InitClass
         Me.EndInit
      End Sub

      ''' <summary>
      ''' Copies table-level settings from table but adds no columns, so columnObjectType stays
      ''' Nothing until InitVars runs on a Columns set that holds ObjectType; table must belong to a
      ''' DataSet, because its DataSet properties are read here.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Friend Sub New(ByVal table As DataTable)
         MyBase.New
         Me.TableName = table.TableName
         ' CaseSensitive, Locale and Namespace are copied only when they differ from the source's
         ' DataSet; otherwise this table keeps its own value.
         If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
            Me.CaseSensitive = table.CaseSensitive
         End If
         ' Locales are compared by name, and Option Compare Text makes this and the Namespace test
         ' below ignore case, so names that differ only in case count as equal and are not copied.
         If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
            Me.Locale = table.Locale
         End If
         If (table.Namespace <> table.DataSet.Namespace) Then
            Me.Namespace = table.Namespace
         End If
         Me.Prefix = table.Prefix
         Me.MinimumCapacity = table.MinimumCapacity
      End Sub

      ''' <summary>
      ''' The base constructor rebuilds columns from the serialized data, after which InitVars binds
      ''' the field by name.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
         MyBase.New(info, context)
         Me.InitVars
      End Sub

      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public ReadOnly Property ObjectTypeColumn() As DataColumn
         Get
            Return Me.columnObjectType
         End Get
      End Property

      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), Global.System.ComponentModel.Browsable(False)>
      Public ReadOnly Property Count() As Integer
         Get
            Return Me.Rows.Count
         End Get
      End Property

      ''' <summary>
      ''' Reads by position in Rows; an index outside 0 to Count - 1 makes the collection throw.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Default ReadOnly Property Item(ByVal index As Integer) As Prp_ObjectsTypesRow
         Get
            Return CType(Me.Rows(index), Prp_ObjectsTypesRow)
         End Get
      End Property

      ''' <summary>
      ''' The four typed events below are raised from the On* overrides with the row cast to
      ''' Prp_ObjectsTypesRow and the base action passed through.
      ''' </summary>
      <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Event Prp_ObjectsTypesRowChanging As Prp_ObjectsTypesRowChangeEventHandler

      <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Event Prp_ObjectsTypesRowChanged As Prp_ObjectsTypesRowChangeEventHandler

      <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Event Prp_ObjectsTypesRowDeleting As Prp_ObjectsTypesRowChangeEventHandler

      <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Event Prp_ObjectsTypesRowDeleted As Prp_ObjectsTypesRowChangeEventHandler

      ''' <summary>
      ''' The row must come from NewPrp_ObjectsTypesRow; an ObjectType already present makes
      ''' Rows.Add throw because of the unique key.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Overloads Sub AddPrp_ObjectsTypesRow(ByVal row As Prp_ObjectsTypesRow)
         Me.Rows.Add(row)
      End Sub

      ''' <summary>
      ''' For example, calling this with "A" twice returns the new row the first time, then throws
      ''' on the second call and leaves a single "A" row.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Overloads Function AddPrp_ObjectsTypesRow(ByVal ObjectType As String) As Prp_ObjectsTypesRow
         Dim rowPrp_ObjectsTypesRow As Prp_ObjectsTypesRow = CType(Me.NewRow, Prp_ObjectsTypesRow)
         Dim columnValuesArray() As Object = New Object() {ObjectType}
         rowPrp_ObjectsTypesRow.ItemArray = columnValuesArray
         Me.Rows.Add(rowPrp_ObjectsTypesRow)
         Return rowPrp_ObjectsTypesRow
      End Function

      ''' <summary>
      ''' Uses the primary key set in InitClass and returns Nothing when no row holds this
      ''' ObjectType.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Function FindByObjectType(ByVal ObjectType As String) As Prp_ObjectsTypesRow
         Return CType(Me.Rows.Find(New Object() {ObjectType}), Prp_ObjectsTypesRow)
      End Function

      ''' <summary>
      ''' InitVars binds columnObjectType to the clone's own column after the base copy.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Overrides Function Clone() As DataTable
         Dim cln As Prp_ObjectsTypesDataTable = CType(MyBase.Clone, Prp_ObjectsTypesDataTable)
         cln.InitVars
         Return cln
      End Function

      ''' <summary>
      ''' Lets the base Clone and Copy create this typed class.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Function CreateInstance() As DataTable
         Return New Prp_ObjectsTypesDataTable()
      End Function

      ''' <summary>
      ''' The name must match the one used in InitClass, or the field ends up Nothing.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Friend Sub InitVars()
         Me.columnObjectType = MyBase.Columns("ObjectType")
      End Sub

      ''' <summary>
      ''' The True argument makes ObjectType the primary key that FindByObjectType depends on; the
      ''' empty default means only one row can be added without setting ObjectType.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Private Sub InitClass()
         Me.columnObjectType = New DataColumn("ObjectType", GetType(System.String), Nothing, System.Data.MappingType.Element)
         MyBase.Columns.Add(Me.columnObjectType)
         Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnObjectType}, True))
         Me.columnObjectType.AllowDBNull = False
         Me.columnObjectType.Unique = True
         Me.columnObjectType.DefaultValue = CType("", String)
         ' Values longer than 50 characters throw when assigned.
         Me.columnObjectType.MaxLength = 50
      End Sub

      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Function NewPrp_ObjectsTypesRow() As Prp_ObjectsTypesRow
         Return CType(Me.NewRow, Prp_ObjectsTypesRow)
      End Function

      ''' <summary>
      ''' Every row the table creates passes through here, which keeps the Prp_ObjectsTypesRow casts
      ''' valid.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
         Return New Prp_ObjectsTypesRow(builder)
      End Function

      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Function GetRowType() As System.Type
         Return GetType(Prp_ObjectsTypesRow)
      End Function

      ''' <summary>
      ''' Base subscribers run first; the Nothing test skips creating typed arguments when no typed
      ''' handler is attached.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
         MyBase.OnRowChanged(e)
         If (Not (Me.Prp_ObjectsTypesRowChangedEvent) Is Nothing) Then
            RaiseEvent Prp_ObjectsTypesRowChanged(Me, New Prp_ObjectsTypesRowChangeEvent(CType(e.Row, Prp_ObjectsTypesRow), e.Action))
         End If
      End Sub

      ''' <summary>
      ''' Raised before the change is committed, so a handler that throws stops the edit.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
         MyBase.OnRowChanging(e)
         If (Not (Me.Prp_ObjectsTypesRowChangingEvent) Is Nothing) Then
            RaiseEvent Prp_ObjectsTypesRowChanging(Me, New Prp_ObjectsTypesRowChangeEvent(CType(e.Row, Prp_ObjectsTypesRow), e.Action))
         End If
      End Sub

      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
         MyBase.OnRowDeleted(e)
         If (Not (Me.Prp_ObjectsTypesRowDeletedEvent) Is Nothing) Then
            RaiseEvent Prp_ObjectsTypesRowDeleted(Me, New Prp_ObjectsTypesRowChangeEvent(CType(e.Row, Prp_ObjectsTypesRow), e.Action))
         End If
      End Sub

      ''' <summary>
      ''' Raised before the row is deleted, with the row still readable through the typed argument.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
         MyBase.OnRowDeleting(e)
         If (Not (Me.Prp_ObjectsTypesRowDeletingEvent) Is Nothing) Then
            RaiseEvent Prp_ObjectsTypesRowDeleting(Me, New Prp_ObjectsTypesRowChangeEvent(CType(e.Row, Prp_ObjectsTypesRow), e.Action))
         End If
      End Sub

      ''' <summary>
      ''' Takes the row out of Rows at once instead of only marking it Deleted.
      ''' </summary>
      <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>
      Public Sub RemovePrp_ObjectsTypesRow(ByVal row As Prp_ObjectsTypesRow)
         Me.Rows.Remove(row)
      End Sub

   End Class

End Class
