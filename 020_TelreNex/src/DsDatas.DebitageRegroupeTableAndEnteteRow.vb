' Defines a typed table for grouped rows, each keyed by the pair NoSortie plus Index and holding
' article, quantity, length and price columns, plus a typed row over a header table with
' null-tolerant accessors. InitClass builds the column set and primary key, and InitVars rebinds
' the cached column fields to whatever columns the table holds, so the two must stay in step. New
' rows come from NewRow through NewRowFromBuilder, get filled positionally in column order, and
' are added under the NoSortie plus Index uniqueness rule. Every base row event is relayed as a
' typed event, and GetTypedTableSchema registers the dataset schema only once per schema set.
Option Strict Off
Option Explicit On

Partial Public Class DsDatas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sMat_DebitageRegroupeDataTable
        Inherits Global.System.Data.TypedTableBase(Of sMat_DebitageRegroupeRow)
        
        ''' <summary>
        ''' Raised from OnRowDeleting before a row is deleted, and only when at least one handler is
        ''' attached.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_DebitageRegroupeRowDeleting As sMat_DebitageRegroupeRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleted after the deletion has been applied, and only when a handler is
        ''' attached.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event sMat_DebitageRegroupeRowDeleted As sMat_DebitageRegroupeRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row built by this table's NewRow or NewsMat_DebitageRegroupeRow; the collection
        ''' rejects a row that belongs to another table, and the NoSortie plus Index key must not
        ''' collide with an existing row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddsMat_DebitageRegroupeRow(ByVal row As sMat_DebitageRegroupeRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and adds a row in one call, taking the NoSortie key from the parent header
        ''' row rather than from a parameter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddsMat_DebitageRegroupeRow(ByVal parentsMat_EnteteRowBysMat_EnteteToDebitageRegroupe As sMat_EnteteRow, ByVal Index As Integer, ByVal ObjectType As String, ByVal Tarif As String, ByVal NoTarifCAN As Short, ByVal NoCAN As Single, ByVal NoArticle As String, ByVal Qte As Double, ByVal MQte As Double, ByVal Majoration As Double, ByVal Désignation As String, ByVal Unité As String, ByVal EDV As Integer, ByVal Dimension As String, ByVal NoTroncon As Integer, ByVal Longueur As Double, ByVal PrixNet As Single, ByVal PrixBrut As Single, ByVal PrixPrefab As Single, ByVal PrixTotal As Single) As sMat_DebitageRegroupeRow
            ' NewRow goes through NewRowFromBuilder, which makes this cast to the typed row valid
            ' and starts every column at its default.
            Dim rowsMat_DebitageRegroupeRow As sMat_DebitageRegroupeRow = CType(Me.NewRow,sMat_DebitageRegroupeRow)
            ' Values are positional and must follow the column order set in InitClass; slot 0 is
            ' NoSortie and stays Nothing unless a parent is given, and a Nothing entry in
            ' ItemArray leaves that column at its default.
            Dim columnValuesArray() As Object = New Object() {Nothing, Index, ObjectType, Tarif, NoTarifCAN, NoCAN, NoArticle, Qte, MQte, Majoration, Désignation, Unité, EDV, Dimension, NoTroncon, Longueur, PrixNet, PrixBrut, PrixPrefab, PrixTotal}
            ' The key is copied from the parent's first column by position, not by name, so the
            ' header table's first column must hold its NoSortie value. With no parent, NoSortie
            ' keeps the default "No Sortie", so two parentless calls with Index 3 both yield the
            ' key ("No Sortie", 3) and the second add fails the uniqueness constraint.
            If (Not (parentsMat_EnteteRowBysMat_EnteteToDebitageRegroupe) Is Nothing) Then
                columnValuesArray(0) = parentsMat_EnteteRowBysMat_EnteteToDebitageRegroupe(0)
            End If
            ' Assigning ItemArray converts each value to its column type, and a string longer than
            ' its column's MaxLength is rejected here.
            rowsMat_DebitageRegroupeRow.ItemArray = columnValuesArray
            ' Adding checks the primary key and raises the Changing and Changed events with the
            ' Add action before the row is returned.
            Me.Rows.Add(rowsMat_DebitageRegroupeRow)
            Return rowsMat_DebitageRegroupeRow
        End Function
        
        ''' <summary>
        ''' Looks up one row by its full primary key and returns Nothing when no row matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByNoSortieIndex(ByVal NoSortie As String, ByVal Index As Integer) As sMat_DebitageRegroupeRow
            ' The key array must list NoSortie first and Index second, the same order as the
            ' columns in the primary key set in InitClass.
            Return CType(Me.Rows.Find(New Object() {NoSortie, Index}),sMat_DebitageRegroupeRow)
        End Function
        
        ''' <summary>
        ''' Clones the schema only, without rows, and returns it as the typed table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base clone builds its new instance through CreateInstance, so the cast to the
            ' typed table holds.
            Dim cln As sMat_DebitageRegroupeDataTable = CType(MyBase.Clone,sMat_DebitageRegroupeDataTable)
            ' The clone has its own column objects, so its cached column fields must be rebound;
            ' otherwise typed accessors on the clone would index it with columns of the source
            ' table.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Used by the base Clone and Copy paths so that duplicates are created as this typed table
        ''' rather than a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New sMat_DebitageRegroupeDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds each cached column field by looking its name up in the current column
        ''' collection; a name that is not found yields Nothing, so a column renamed in InitClass
        ''' must be renamed here too.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNoSortie = MyBase.Columns("NoSortie")
            Me.columnIndex = MyBase.Columns("Index")
            Me.columnObjectType = MyBase.Columns("ObjectType")
            Me.columnTarif = MyBase.Columns("Tarif")
            Me.columnNoTarifCAN = MyBase.Columns("NoTarifCAN")
            Me.columnNoCAN = MyBase.Columns("NoCAN")
            Me.columnNoArticle = MyBase.Columns("NoArticle")
            Me.columnQte = MyBase.Columns("Qte")
            Me.columnMQte = MyBase.Columns("MQte")
            Me.columnMajoration = MyBase.Columns("Majoration")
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
        End Sub
        
        ''' <summary>
        ''' Creates the twenty columns in a fixed order, which is the position order that
        ''' AddsMat_DebitageRegroupeRow and ItemArray rely on, and then applies the key and column
        ''' rules.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            ' NoSortie comes first and is the first half of the primary key.
            Me.columnNoSortie = New Global.System.Data.DataColumn("NoSortie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoSortie)
            Me.columnIndex = New Global.System.Data.DataColumn("Index", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndex)
            Me.columnObjectType = New Global.System.Data.DataColumn("ObjectType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnObjectType)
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
            Me.columnMQte = New Global.System.Data.DataColumn("MQte", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMQte)
            Me.columnMajoration = New Global.System.Data.DataColumn("Majoration", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMajoration)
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
            ' The final argument True makes this constraint the table's primary key on NoSortie
            ' then Index, which is what Rows.Find in FindByNoSortieIndex needs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnNoSortie, Me.columnIndex}, true))
            ' NoSortie may not be DBNull, but its default "No Sortie" means a new row still passes
            ' this rule if the key is never set.
            Me.columnNoSortie.AllowDBNull = false
            Me.columnNoSortie.DefaultValue = "No Sortie"
            ' Strings longer than 50 characters are refused for NoSortie.
            Me.columnNoSortie.MaxLength = 50
            ' Index is the second key part, non-null with default 0, so two rows added without
            ' setting either key part collide on ("No Sortie", 0).
            Me.columnIndex.AllowDBNull = false
            Me.columnIndex.DefaultValue = CType(0,Integer)
            Me.columnObjectType.DefaultValue = ""
            Me.columnObjectType.MaxLength = 50
            Me.columnTarif.DefaultValue = ""
            Me.columnTarif.MaxLength = 50
            Me.columnNoTarifCAN.DefaultValue = CType(0,Short)
            Me.columnNoCAN.DefaultValue = CType(0,Single)
            ' NoArticle is a string column whose default is the text "0", limited to 15
            ' characters.
            Me.columnNoArticle.DefaultValue = "0"
            Me.columnNoArticle.MaxLength = 15
            ' Qte and MQte both default to 1 rather than 0, so a row added without quantities
            ' counts as one unit in each.
            Me.columnQte.DefaultValue = CType(1,Double)
            Me.columnMQte.DefaultValue = CType(1,Double)
            Me.columnMajoration.DefaultValue = CType(0,Double)
            Me.columnDésignation.DefaultValue = ""
            ' Désignation allows up to 255 characters, the longest limit in this table.
            Me.columnDésignation.MaxLength = 255
            Me.columnUnité.DefaultValue = ""
            Me.columnUnité.MaxLength = 25
            Me.columnEDV.DefaultValue = CType(0,Integer)
            Me.columnDimension.DefaultValue = ""
            Me.columnDimension.MaxLength = 50
            Me.columnNoTroncon.DefaultValue = CType(0,Integer)
            ' Length and all four price columns default to 0, so unset prices add nothing to any
            ' sum over the rows.
            Me.columnLongueur.DefaultValue = CType(0,Double)
            Me.columnPrixNet.DefaultValue = CType(0,Single)
            Me.columnPrixBrut.DefaultValue = CType(0,Single)
            Me.columnPrixPrefab.DefaultValue = CType(0,Single)
            Me.columnPrixTotal.DefaultValue = CType(0,Single)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row filled with column defaults; it joins the table only when passed
        ''' to AddsMat_DebitageRegroupeRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewsMat_DebitageRegroupeRow() As sMat_DebitageRegroupeRow
            Return CType(Me.NewRow,sMat_DebitageRegroupeRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, so every row this table creates is the typed row and the
        ''' casts in the event relays hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New sMat_DebitageRegroupeRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row type to use when it allocates typed row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(sMat_DebitageRegroupeRow)
        End Function
        
        ''' <summary>
        ''' Runs the base handling first, then relays the change as a typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The event's backing field is checked so that no typed event argument is built when
            ' nobody listens.
            If (Not (Me.sMat_DebitageRegroupeRowChangedEvent) Is Nothing) Then
                RaiseEvent sMat_DebitageRegroupeRowChanged(Me, New sMat_DebitageRegroupeRowChangeEvent(CType(e.Row,sMat_DebitageRegroupeRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Relays a pending change before it is committed; an exception thrown by a handler
        ''' propagates out of the operation that caused the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.sMat_DebitageRegroupeRowChangingEvent) Is Nothing) Then
                RaiseEvent sMat_DebitageRegroupeRowChanging(Me, New sMat_DebitageRegroupeRowChangeEvent(CType(e.Row,sMat_DebitageRegroupeRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Relays after a row has been marked deleted; the row's current values are no longer
        ''' readable at this point.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.sMat_DebitageRegroupeRowDeletedEvent) Is Nothing) Then
                RaiseEvent sMat_DebitageRegroupeRowDeleted(Me, New sMat_DebitageRegroupeRowChangeEvent(CType(e.Row,sMat_DebitageRegroupeRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Relays before a deletion takes effect, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.sMat_DebitageRegroupeRowDeletingEvent) Is Nothing) Then
                RaiseEvent sMat_DebitageRegroupeRowDeleting(Me, New sMat_DebitageRegroupeRowChangeEvent(CType(e.Row,sMat_DebitageRegroupeRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Remove deletes the row and accepts that change at once, so the row leaves the table
        ''' entirely and no Deleted state remains to be sent back to a data source.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovesMat_DebitageRegroupeRow(ByVal row As sMat_DebitageRegroupeRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Describes this table in XML schema terms for the typed dataset and makes sure the
        ''' dataset's own schema is present in the given set exactly once.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dataset instance is built only to read its namespace and its serializable
            ' schema.
            Dim ds As DsDatas = New DsDatas()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard admits any number of elements from the XML Schema namespace, from
            ' zero upward.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue here stands for an unbounded occurrence count.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard requires at least one element from the diffgram namespace used
            ' for DataSet change serialization.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' FixedValue pins the attribute to the dataset's namespace, and the next attribute
            ' pins the table type name, so the schema identifies exactly this table type.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "sMat_DebitageRegroupeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only when the set already has schemas for this target namespace is a duplicate check
            ' needed; otherwise the schema is added directly.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is serialized once into s1, and each candidate from the
                    ' set is serialized into s2 for a byte-by-byte comparison.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is emptied before each candidate so that bytes from an earlier schema
                        ' cannot remain in it.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Comparing lengths first skips the byte loop for candidates that cannot
                        ' be equal.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances while the bytes match; AndAlso stops before reading once s1
                            ' is exhausted, so reaching the end of s1 means every byte was equal.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' An identical schema is already in the set, so the type is returned
                            ' without adding a second copy.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The streams are closed on every path, including the early return from inside
                    ' the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no byte-identical schema was found, or when the namespace was absent
            ' from the set.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class sMat_EnteteRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Created only through a row builder, so the row is always attached to its table's schema
        ''' when constructed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The typed table is cached so that every accessor can reach its column fields without
            ' casting again.
            Me.tablesMat_Entete = CType(Me.Table,sMat_EnteteDataTable)
        End Sub
        
        ''' <summary>
        ''' Unlike the other accessors here, this getter has no null fallback, so reading a DBNull
        ''' NoSortie surfaces as a cast error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoSortie() As String
            Get
                Return CType(Me(Me.tablesMat_Entete.NoSortieColumn),String)
            End Get
            Set
                Me(Me.tablesMat_Entete.NoSortieColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading a DBNull Date fails the cast and is rethrown as a StrongTypingException; call
        ''' Is_DateNull first to avoid it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property _Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tablesMat_Entete.DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Date' dans la table 'sMat_Entete' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesMat_Entete.DateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns 1 for DBNull, so a stored 1 and a missing value read the same; use IsQteNull to
        ''' tell them apart.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Qte() As Double
            Get
                If Me.IsQteNull Then
                    Return CType(1,Double)
                Else
                    Return CType(Me(Me.tablesMat_Entete.QteColumn),Double)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.QteColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull reads as an empty string, so an empty DwgName and a missing one cannot be told
        ''' apart through this getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DwgName() As String
            Get
                If Me.IsDwgNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Entete.DwgNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.DwgNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull reads as 0, so a client number of 0 and an unset one look identical to callers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoClient() As Integer
            Get
                If Me.IsNoClientNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tablesMat_Entete.NoClientColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.NoClientColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Objet and the text accessors that follow all map DBNull to an empty string and write any
        ''' assigned value straight to the column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Objet() As String
            Get
                If Me.IsObjetNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Entete.ObjetColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.ObjetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NoAffaire() As String
            Get
                If Me.IsNoAffaireNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Entete.NoAffaireColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.NoAffaireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Chantier() As String
            Get
                If Me.IsChantierNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Entete.ChantierColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.ChantierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Désignation() As String
            Get
                If Me.IsDésignationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Entete.DésignationColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.DésignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RemLstMat() As String
            Get
                If Me.IsRemLstMatNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Entete.RemLstMatColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.RemLstMatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RemLstPref() As String
            Get
                If Me.IsRemLstPrefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tablesMat_Entete.RemLstPrefColumn),String)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.RemLstPrefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DBNull reads as False here and in MajorationPref, so an unset flag behaves as switched
        ''' off.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MajorationMat() As Boolean
            Get
                If Me.IsMajorationMatNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablesMat_Entete.MajorationMatColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.MajorationMatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MajorationPref() As Boolean
            Get
                If Me.IsMajorationPrefNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tablesMat_Entete.MajorationPrefColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tablesMat_Entete.MajorationPrefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Navigates the named relation to the client row; the getter returns Nothing when no
        ''' parent row matches this row's key values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property sCom_ClientRow() As sCom_ClientRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("sCom_ClientToMat_Entete")),sCom_ClientRow)
            End Get
            Set
                ' Setting the parent writes the parent's key values into this row's related
                ' columns through the named relation.
                Me.SetParentRow(value, Me.Table.ParentRelations("sCom_ClientToMat_Entete"))
            End Set
        End Property
        
        ''' <summary>
        ''' Same navigation as the client parent, through the relation to the object row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property sCom_ObjetRow() As sCom_ObjetRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("sCom_ObjetToMat_Entete")),sCom_ObjetRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("sCom_ObjetToMat_Entete"))
            End Set
        End Property
        
        ''' <summary>
        ''' Check this before reading _Date, whose getter throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function Is_DateNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.DateColumn)
        End Function
        
        ''' <summary>
        ''' Convert.DBNull is DBNull.Value, so this stores a database null rather than a default
        ''' date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub Set_DateNull()
            Me(Me.tablesMat_Entete.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Distinguishes a real DBNull Qte from a stored 1, which the Qte getter reports the same
        ''' way.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsQteNull() As Boolean
            Return Me.IsNull(Me.tablesMat_Entete.QteColumn)
        End Function
        
    End Class
    
End Class
