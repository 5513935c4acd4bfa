' Defines strongly typed DataTable classes nested in the DsPinsert DataSet. The first holds one
' settings row per combination of the four string keys CFC, Materiel, Type and TypeSymbole, with
' boolean, numeric and path columns beside them. InitClass builds its columns, defaults, lengths
' and key constraint once, InitVars rebinds the cached column fields after cloning, and
' NewRowFromBuilder makes every row a pIns_Opt_TypeSymboleRow so the typed accessors and events
' can cast safely. GetTypedTableSchema supplies the XML schema used when the table is serialized
' on its own. The second table caches ten columns and builds itself, or copies table-level
' settings from an existing table.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DsPinsert
    Inherits Global.System.Data.DataSet
    
    Partial Public Class pIns_Opt_TypeSymboleDataTable
        Inherits Global.System.Data.TypedTableBase(Of pIns_Opt_TypeSymboleRow)
        
        ''' <summary>
        ''' Returns the cached InsItemUse column; the field is set by InitClass and reset by
        ''' InitVars, so it holds Nothing until one of them has run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InsItemUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsItemUse
            End Get
        End Property
        
        ''' <summary>
        ''' Hidden from property grids by Browsable(false); it is the live row count of the table,
        ''' including rows marked deleted but not yet accepted.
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
        ''' Casts the base row to the typed row, which cannot fail for rows made by this table
        ''' because NewRowFromBuilder always creates pIns_Opt_TypeSymboleRow; an index outside 0 to
        ''' Count - 1 throws from the row collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As pIns_Opt_TypeSymboleRow
            Get
                Return CType(Me.Rows(index),pIns_Opt_TypeSymboleRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events mirror the base DataTable row events, but they carry a
        ''' pIns_Opt_TypeSymboleRow so handlers need no cast; they are raised from the OnRow
        ''' overrides further down.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_TypeSymboleRowChanging As pIns_Opt_TypeSymboleRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_TypeSymboleRowChanged As pIns_Opt_TypeSymboleRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_TypeSymboleRowDeleting As pIns_Opt_TypeSymboleRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event pIns_Opt_TypeSymboleRowDeleted As pIns_Opt_TypeSymboleRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row that must have been made by this table's NewRow; a row owned by another
        ''' table, or one whose four key values duplicate an existing row, makes Rows.Add throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddpIns_Opt_TypeSymboleRow(ByVal row As pIns_Opt_TypeSymboleRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds a complete row in one call: NewRow first fills every column with its default,
        ''' then ItemArray overwrites the columns positionally, then the row is added and returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddpIns_Opt_TypeSymboleRow(ByVal CFC As String, ByVal Materiel As String, ByVal Type As String, ByVal TypeSymbole As String, ByVal InsItemName As String, ByVal InsToLayer As Boolean, ByVal OptRotate As Boolean, ByVal OptMirror As Boolean, ByVal OptMove As Boolean, ByVal OptMoveRef As Boolean, ByVal OptExplode As Boolean, ByVal XRef As Double, ByVal YRef As Double, ByVal OSMODE As Integer, ByVal AUTOSNAP As Short, ByVal POLARANG As Double, ByVal POLARMODE As Short, ByVal OSNAPCOORD As Short, ByVal AcOsmode As Boolean, ByVal AcPTSmode As Boolean, ByVal AcPolarAng As Boolean, ByVal IsSoudure As Boolean, ByVal FolderPath As String, ByVal InsItemUse As Integer) As pIns_Opt_TypeSymboleRow
            Dim rowpIns_Opt_TypeSymboleRow As pIns_Opt_TypeSymboleRow = CType(Me.NewRow,pIns_Opt_TypeSymboleRow)
            ' The order here must match the column order set up in InitClass: CFC at index 0
            ' through InsItemUse at index 23, 24 values in all. A reordering in InitClass without
            ' the same change here would put values into the wrong columns or fail type
            ' conversion.
            Dim columnValuesArray() As Object = New Object() {CFC, Materiel, Type, TypeSymbole, InsItemName, InsToLayer, OptRotate, OptMirror, OptMove, OptMoveRef, OptExplode, XRef, YRef, OSMODE, AUTOSNAP, POLARANG, POLARMODE, OSNAPCOORD, AcOsmode, AcPTSmode, AcPolarAng, IsSoudure, FolderPath, InsItemUse}
            ' A String argument passed as Nothing leaves that column's value untouched, so it
            ' keeps the default set by NewRow; Boolean and numeric arguments cannot be Nothing and
            ' always overwrite the default.
            rowpIns_Opt_TypeSymboleRow.ItemArray = columnValuesArray
            ' Checks the not-null, MaxLength and unique-key rules at this point; for example a CFC
            ' of 11 characters exceeds its limit of 10 and raises an exception, and the row is not
            ' added.
            Me.Rows.Add(rowpIns_Opt_TypeSymboleRow)
            Return rowpIns_Opt_TypeSymboleRow
        End Function
        
        ''' <summary>
        ''' Looks up a row by the primary key that InitClass declares over the four key columns; it
        ''' returns Nothing when no row matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByCFCMaterielTypeTypeSymbole(ByVal CFC As String, ByVal Materiel As String, ByVal Type As String, ByVal TypeSymbole As String) As pIns_Opt_TypeSymboleRow
            ' The key array must list the values in the constraint's column order, CFC, Materiel,
            ' Type, TypeSymbole; swapping two arguments searches for a different key.
            Return CType(Me.Rows.Find(New Object() {CFC, Materiel, Type, TypeSymbole}),pIns_Opt_TypeSymboleRow)
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance made by CreateInstance, and
        ''' InitVars then points the cached column fields at the clone's own columns by name, so the
        ''' clone's typed accessors read the clone's columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As pIns_Opt_TypeSymboleDataTable = CType(MyBase.Clone,pIns_Opt_TypeSymboleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Called by the base class whenever it needs a fresh table of the same type, as in Clone,
        ''' so copies stay pIns_Opt_TypeSymboleDataTable rather than plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New pIns_Opt_TypeSymboleDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds each cached column field by name without creating columns; a name not present in
        ''' Columns leaves its field set to Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCFC = MyBase.Columns("CFC")
            Me.columnMateriel = MyBase.Columns("Materiel")
            Me.columnType = MyBase.Columns("Type")
            Me.columnTypeSymbole = MyBase.Columns("TypeSymbole")
            ' The field columnInsLayerName holds the column named InsItemName, so the name used in
            ' lookups, in ItemArray order and in XML is InsItemName while the code refers to the
            ' field by its own name.
            Me.columnInsLayerName = MyBase.Columns("InsItemName")
            Me.columnInsToLayer = MyBase.Columns("InsToLayer")
            Me.columnOptRotate = MyBase.Columns("OptRotate")
            Me.columnOptMirror = MyBase.Columns("OptMirror")
            Me.columnOptMove = MyBase.Columns("OptMove")
            Me.columnOptMoveRef = MyBase.Columns("OptMoveRef")
            Me.columnOptExplode = MyBase.Columns("OptExplode")
            Me.columnXRef = MyBase.Columns("XRef")
            Me.columnYRef = MyBase.Columns("YRef")
            Me.columnOSMODE = MyBase.Columns("OSMODE")
            Me.columnAUTOSNAP = MyBase.Columns("AUTOSNAP")
            Me.columnPOLARANG = MyBase.Columns("POLARANG")
            Me.columnPOLARMODE = MyBase.Columns("POLARMODE")
            Me.columnOSNAPCOORD = MyBase.Columns("OSNAPCOORD")
            Me.columnAcOsmode = MyBase.Columns("AcOsmode")
            Me.columnAcPTSmode = MyBase.Columns("AcPTSmode")
            Me.columnAcPolarAng = MyBase.Columns("AcPolarAng")
            Me.columnIsSoudure = MyBase.Columns("IsSoudure")
            Me.columnFolderPath = MyBase.Columns("FolderPath")
            Me.columnInsItemUse = MyBase.Columns("InsItemUse")
        End Sub
        
        ''' <summary>
        ''' Creates every column in a fixed order, which decides ItemArray positions, then adds the
        ''' key constraint and finally sets nullability, defaults and maximum lengths.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCFC = New Global.System.Data.DataColumn("CFC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFC)
            Me.columnMateriel = New Global.System.Data.DataColumn("Materiel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMateriel)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnTypeSymbole = New Global.System.Data.DataColumn("TypeSymbole", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeSymbole)
            Me.columnInsLayerName = New Global.System.Data.DataColumn("InsItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' These extended properties record the property name, field name and user column name
            ' under which this column is exposed, keeping the field name apart from the column
            ' name InsItemName.
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "InsLayerNameColumn")
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnInsLayerName")
            Me.columnInsLayerName.ExtendedProperties.Add("Generator_UserColumnName", "InsItemName")
            MyBase.Columns.Add(Me.columnInsLayerName)
            Me.columnInsToLayer = New Global.System.Data.DataColumn("InsToLayer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsToLayer)
            Me.columnOptRotate = New Global.System.Data.DataColumn("OptRotate", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptRotate)
            Me.columnOptMirror = New Global.System.Data.DataColumn("OptMirror", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptMirror)
            Me.columnOptMove = New Global.System.Data.DataColumn("OptMove", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptMove)
            Me.columnOptMoveRef = New Global.System.Data.DataColumn("OptMoveRef", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptMoveRef)
            Me.columnOptExplode = New Global.System.Data.DataColumn("OptExplode", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptExplode)
            Me.columnXRef = New Global.System.Data.DataColumn("XRef", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXRef)
            Me.columnYRef = New Global.System.Data.DataColumn("YRef", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYRef)
            Me.columnOSMODE = New Global.System.Data.DataColumn("OSMODE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOSMODE)
            Me.columnAUTOSNAP = New Global.System.Data.DataColumn("AUTOSNAP", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTOSNAP)
            Me.columnPOLARANG = New Global.System.Data.DataColumn("POLARANG", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOLARANG)
            Me.columnPOLARMODE = New Global.System.Data.DataColumn("POLARMODE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOLARMODE)
            Me.columnOSNAPCOORD = New Global.System.Data.DataColumn("OSNAPCOORD", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOSNAPCOORD)
            Me.columnAcOsmode = New Global.System.Data.DataColumn("AcOsmode", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcOsmode)
            Me.columnAcPTSmode = New Global.System.Data.DataColumn("AcPTSmode", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcPTSmode)
            Me.columnAcPolarAng = New Global.System.Data.DataColumn("AcPolarAng", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcPolarAng)
            Me.columnIsSoudure = New Global.System.Data.DataColumn("IsSoudure", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSoudure)
            Me.columnFolderPath = New Global.System.Data.DataColumn("FolderPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFolderPath)
            Me.columnInsItemUse = New Global.System.Data.DataColumn("InsItemUse", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsItemUse)
            ' The final true makes this unique constraint the table's primary key, which is what
            ' Rows.Find needs; two rows with the same four key values cannot both be in the table.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCFC, Me.columnMateriel, Me.columnType, Me.columnTypeSymbole}, true))
            ' The key columns reject DBNull, and each has a default so a row from NewRow already
            ' holds a value in every key column before the caller sets the real ones.
            Me.columnCFC.AllowDBNull = false
            Me.columnCFC.DefaultValue = CType("",String)
            Me.columnCFC.MaxLength = 10
            Me.columnMateriel.AllowDBNull = false
            Me.columnMateriel.DefaultValue = CType("",String)
            Me.columnMateriel.MaxLength = 50
            Me.columnType.AllowDBNull = false
            Me.columnType.DefaultValue = CType("",String)
            Me.columnType.MaxLength = 50
            Me.columnTypeSymbole.AllowDBNull = false
            Me.columnTypeSymbole.DefaultValue = CType("",String)
            Me.columnTypeSymbole.MaxLength = 50
            ' InsItemName has a default but, unlike the key columns, may still be set to DBNull.
            Me.columnInsLayerName.DefaultValue = CType("0",String)
            Me.columnInsLayerName.MaxLength = 50
            Me.columnInsToLayer.DefaultValue = CType(false,Boolean)
            Me.columnOptRotate.DefaultValue = CType(true,Boolean)
            Me.columnOptMirror.DefaultValue = CType(true,Boolean)
            Me.columnOptMove.DefaultValue = CType(false,Boolean)
            Me.columnOptMoveRef.DefaultValue = CType(false,Boolean)
            Me.columnOptExplode.DefaultValue = CType(false,Boolean)
            Me.columnXRef.DefaultValue = CType(0,Double)
            Me.columnYRef.DefaultValue = CType(0,Double)
            ' Defaults such as these apply to rows created through NewRow or
            ' NewpIns_Opt_TypeSymboleRow; the full Add overload replaces each non-string column's
            ' default with its argument.
            Me.columnOSMODE.DefaultValue = CType(4133,Integer)
            Me.columnAUTOSNAP.DefaultValue = CType(63,Short)
            Me.columnPOLARANG.DefaultValue = CType(90,Double)
            Me.columnPOLARMODE.DefaultValue = CType(0,Short)
            Me.columnOSNAPCOORD.DefaultValue = CType(0,Short)
            Me.columnAcOsmode.DefaultValue = CType(false,Boolean)
            Me.columnAcPTSmode.DefaultValue = CType(false,Boolean)
            Me.columnAcPolarAng.DefaultValue = CType(false,Boolean)
            Me.columnIsSoudure.DefaultValue = CType(false,Boolean)
            Me.columnFolderPath.DefaultValue = CType("",String)
            ' FolderPath accepts at most 255 characters; a longer value throws when assigned.
            Me.columnFolderPath.MaxLength = 255
            Me.columnInsItemUse.DefaultValue = CType(0,Integer)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row filled with column defaults; it joins the table only after
        ''' being passed to AddpIns_Opt_TypeSymboleRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewpIns_Opt_TypeSymboleRow() As pIns_Opt_TypeSymboleRow
            Return CType(Me.NewRow,pIns_Opt_TypeSymboleRow)
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this for every new row, which is what guarantees that all rows
        ''' in this table are of the typed row class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New pIns_Opt_TypeSymboleRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row class this table produces.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(pIns_Opt_TypeSymboleRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first so untyped RowChanged subscribers are notified before the
        ''' typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' Checks the event's backing delegate so the typed event arguments are only allocated
            ' when at least one handler is attached.
            If (Not (Me.pIns_Opt_TypeSymboleRowChangedEvent) Is Nothing) Then
                RaiseEvent pIns_Opt_TypeSymboleRowChanged(Me, New pIns_Opt_TypeSymboleRowChangeEvent(CType(e.Row,pIns_Opt_TypeSymboleRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as OnRowChanged but before the change; an exception thrown by a handler
        ''' here stops the change from being applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.pIns_Opt_TypeSymboleRowChangingEvent) Is Nothing) Then
                RaiseEvent pIns_Opt_TypeSymboleRowChanging(Me, New pIns_Opt_TypeSymboleRowChangeEvent(CType(e.Row,pIns_Opt_TypeSymboleRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after a row has been deleted; the row is then in the Deleted state, so reading
        ''' its current values from a handler throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.pIns_Opt_TypeSymboleRowDeletedEvent) Is Nothing) Then
                RaiseEvent pIns_Opt_TypeSymboleRowDeleted(Me, New pIns_Opt_TypeSymboleRowChangeEvent(CType(e.Row,pIns_Opt_TypeSymboleRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before deletion while the row values can still be read; a handler that throws
        ''' prevents the delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.pIns_Opt_TypeSymboleRowDeletingEvent) Is Nothing) Then
                RaiseEvent pIns_Opt_TypeSymboleRowDeleting(Me, New pIns_Opt_TypeSymboleRowChangeEvent(CType(e.Row,pIns_Opt_TypeSymboleRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the collection at once rather than marking it deleted, so no
        ''' pending deletion is left for a later update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovepIns_Opt_TypeSymboleRow(ByVal row As pIns_Opt_TypeSymboleRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Supplies the XML schema type for this table when it is serialized alone: a sequence of
        ''' any element from the XML Schema namespace followed by one diffgram element, plus fixed
        ''' attributes naming the DataSet namespace and this table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway DataSet instance is built only to read its namespace and its
            ' serializable schema.
            Dim ds As DsPinsert = New DsPinsert()
            ' The first wildcard may occur zero up to Decimal.MaxValue times, which serializes as
            ' unbounded, and is processed laxly so unknown content is not an error.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard must appear at least once; MaxOccurs is left at its default of
            ' one.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Both attributes use FixedValue, so a document valid against this type must carry
            ' exactly these values.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "pIns_Opt_TypeSymboleDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The DataSet schema is added to the set unless an identical one under the same target
            ' namespace is already there, which keeps repeated calls from adding duplicates.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only when the set already holds schemas for this namespace does it compare bytes;
            ' otherwise it goes straight to adding.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is written once into s1; each candidate is then written
                    ' into s2 for comparison.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each write prevents a longer earlier candidate from
                        ' leaving trailing bytes that would spoil the length check.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Different lengths rule a candidate out without reading any bytes; for
                        ' example a 1200-byte DataSet schema is never compared against an
                        ' 1180-byte candidate.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams are rewound and read in step; the loop stops at the
                            ' first unequal byte pair or when s1 has been fully read.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, so the existing schema is
                            ' reused and the type returned without adding anything; the Finally
                            ' block still closes both streams on this early return.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Runs on every exit path, including the match return and any exception thrown
                    ' while writing schemas.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no candidate matched, or when the namespace was not yet in the set.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Pins_ListInsertDataTable
        Inherits Global.System.Data.TypedTableBase(Of Pins_ListInsertRow)
        
        ''' <summary>
        ''' Each of these ten fields caches one DataColumn of the table so typed accessors avoid
        ''' looking columns up by name.
        ''' </summary>
        Private columnFolderPath As Global.System.Data.DataColumn
        
        Private columnDwgName As Global.System.Data.DataColumn
        
        Private columnFullFolderPath As Global.System.Data.DataColumn
        
        Private columnFiles As Global.System.Data.DataColumn
        
        Private columnDésignation As Global.System.Data.DataColumn
        
        Private columnIsDynamic As Global.System.Data.DataColumn
        
        Private columnDynBlockName As Global.System.Data.DataColumn
        
        Private columnAsRef As Global.System.Data.DataColumn
        
        Private columnIndexList As Global.System.Data.DataColumn
        
        Private columnSelected As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The table name set here, pIns_ListInsert, differs from the class name and is the name
        ''' used inside the DataSet and in XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "pIns_ListInsert"
            ' BeginInit and EndInit bracket InitClass so the table treats column and constraint
            ' setup as one initialization step and completes it at EndInit.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings, not columns or rows, from an existing table that belongs to
        ''' a DataSet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its DataSet's value; otherwise the new table keeps inheriting them from whatever
            ' DataSet it later joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their names as strings, and Option Compare Text makes this
            ' and the namespace comparison below ignore letter case.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity have no DataSet-level counterpart here and are copied
            ' unconditionally.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
    End Class
    
End Class
