Imports System.ComponentModel
Imports System.Data.OleDb

' Common part of the TableAdapters of the typed DataSets (TableAdapters.vb), written in the
' plain style of VS-generated ones with the members the suite calls: Connection, Transaction,
' ClearBeforeFill, Adapter, Fill, GetData and Update. It builds the SELECT/INSERT/UPDATE/DELETE
' commands from the columns and primary key of its DataTable (table and column names as in the
' DataSet), with OleDb "?" parameters. Without a connection set, the adapter opens the one of
' TelreNex's My.Settings (OleDbDataConnectionString, or OleDbCatalogueConnectionString).

''' <summary>
''' One OleDbDataAdapter over the table TTable.
''' </summary>
<DesignerCategory("code"), ToolboxItem(True)>
Public MustInherit Class CsOleDbTableAdapter(Of TTable As {DataTable, New})
    Inherits Component

    ''' <summary>
    ''' Stays Nothing until the first read of Adapter, when InitAdapter builds it.
    ''' </summary>
    Private _adapter As OleDbDataAdapter
    Private _connection As OleDbConnection
    Private _transaction As OleDbTransaction
    ''' <summary>
    ''' True by default, so Fill replaces the table's contents rather than adding to them.
    ''' </summary>
    Private _clearBeforeFill As Boolean = True
    ''' <summary>
    ''' The My.Settings key that Connection reads lazily when no connection has been set.
    ''' </summary>
    Private ReadOnly _settingName As String

    Protected Sub New(SettingName As String)
        _settingName = SettingName
    End Sub

    ''' <summary>
    ''' The first read builds the adapter and its commands from TTable, so the commands follow the
    ''' DataTable's columns and key, not the database schema.
    ''' </summary>
    Protected Friend ReadOnly Property Adapter() As OleDbDataAdapter
        Get
            If _adapter Is Nothing Then InitAdapter()
            Return _adapter
        End Get
    End Property

    Public Property Connection() As OleDbConnection
        Get
            If _connection Is Nothing Then
                ' Created but not opened; the DataAdapter opens a closed connection itself for
                ' Fill and Update and closes it again afterwards.
                _connection = New OleDbConnection(CStr(My.Settings.Item(_settingName)))
            End If
            Return _connection
        End Get
        Set(value As OleDbConnection)
            ' Setting the connection works before or after the adapter exists. Existing commands
            ' are updated here, and InitAdapter copies Connection into any commands it builds
            ' later.
            _connection = value
            For Each Cmd As OleDbCommand In Commands()
                Cmd.Connection = value
            Next
        End Set
    End Property

    Public Property Transaction() As OleDbTransaction
        Get
            Return _transaction
        End Get
        Set(value As OleDbTransaction)
            ' Like Connection, the transaction is pushed to existing commands here and copied by
            ' InitAdapter into later ones.
            _transaction = value
            For Each Cmd As OleDbCommand In Commands()
                Cmd.Transaction = value
            Next
        End Set
    End Property

    Public Property ClearBeforeFill() As Boolean
        Get
            Return _clearBeforeFill
        End Get
        Set(value As Boolean)
            _clearBeforeFill = value
        End Set
    End Property

    Public Overridable Function Fill(ByVal dataTable As TTable) As Integer
        ' With ClearBeforeFill False, rows whose primary key is already in the table are refreshed
        ' rather than duplicated. The return value is the number of rows filled.
        If _clearBeforeFill Then dataTable.Clear()
        Return Adapter.Fill(dataTable)
    End Function

    Public Overridable Function GetData() As TTable
        ' Always starts from a new table, so ClearBeforeFill has no effect here.
        Dim dataTable As New TTable()
        Adapter.Fill(dataTable)
        Return dataTable
    End Function

    Public Overridable Function Update(ByVal dataTable As DataTable) As Integer
        Return Adapter.Update(dataTable)
    End Function

    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer
        ' The name of a new TTable selects the DataSet table of the same name to send to the
        ' database.
        Return Adapter.Update(dataSet, New TTable().TableName)
    End Function

    Public Overridable Function Update(ByVal dataRow As DataRow) As Integer
        Return Adapter.Update(New DataRow() {dataRow})
    End Function

    Public Overridable Function Update(ByVal dataRows() As DataRow) As Integer
        Return Adapter.Update(dataRows)
    End Function

    Private Function Commands() As OleDbCommand()
        ' Before InitAdapter has run there are no commands, so the Connection and Transaction
        ' setters have nothing to update yet.
        If _adapter Is Nothing Then Return New OleDbCommand() {}
        Return (From Cmd In {_adapter.SelectCommand, _adapter.InsertCommand, _adapter.UpdateCommand, _adapter.DeleteCommand}
                Where Cmd IsNot Nothing).ToArray()
    End Function

    ''' <summary>
    ''' Every stored column (not computed ones) is read and inserted, AutoIncrement columns
    ''' being left to the database; updates and deletes find the row by the original values of
    ''' the primary key. A table without a primary key gets no UPDATE/DELETE command, as with
    ''' the designer.
    ''' </summary>
    Private Sub InitAdapter()
        ' For a table T with an AutoIncrement key Id and a column Name, this builds: SELECT [Id],
        ' [Name] FROM [T]; INSERT INTO [T] ([Name]) VALUES (?); UPDATE [T] SET [Name] = ? WHERE
        ' ([Id] = ?); DELETE FROM [T] WHERE ([Id] = ?).
        Dim Table As New TTable()
        Dim Name As String = "[" & Table.TableName & "]"
        Dim Cols = (From c As DataColumn In Table.Columns Where String.IsNullOrEmpty(c.Expression)).ToList()
        Dim DataCols = Cols.Where(Function(c) Not c.AutoIncrement).ToList()
        Dim Keys = Table.PrimaryKey

        _adapter = New OleDbDataAdapter()
        ' "Table" is the source table name that Fill uses by default, so this mapping sends the
        ' result columns into TTable's columns of the same names.
        Dim Mapping As New Common.DataTableMapping("Table", Table.TableName)
        For Each c In Cols
            Mapping.ColumnMappings.Add(c.ColumnName, c.ColumnName)
        Next
        _adapter.TableMappings.Add(Mapping)

        _adapter.SelectCommand = New OleDbCommand("SELECT " & ColumnList(Cols, "") & " FROM " & Name)
        _adapter.InsertCommand = New OleDbCommand("INSERT INTO " & Name & " (" & ColumnList(DataCols, "") & ") VALUES (" &
                                                  String.Join(", ", DataCols.Select(Function(c) "?")) & ")")
        AddParameters(_adapter.InsertCommand, DataCols, DataRowVersion.Current)

        If Keys.Length > 0 Then
            Dim Where As String = " WHERE " & String.Join(" AND ", Keys.Select(Function(c) "([" & c.ColumnName & "] = ?)"))
            _adapter.UpdateCommand = New OleDbCommand("UPDATE " & Name & " SET " & ColumnList(DataCols, " = ?") & Where)
            ' OleDb binds "?" parameters by position, so the SET parameters are added before the
            ' key parameters, matching their order in the command text.
            AddParameters(_adapter.UpdateCommand, DataCols, DataRowVersion.Current)
            AddParameters(_adapter.UpdateCommand, Keys, DataRowVersion.Original)
            _adapter.DeleteCommand = New OleDbCommand("DELETE FROM " & Name & Where)
            AddParameters(_adapter.DeleteCommand, Keys, DataRowVersion.Original)
        End If

        For Each Cmd As OleDbCommand In Commands()
            ' Reading Connection here creates a connection from settings if none was set.
            Cmd.Connection = Connection
            Cmd.Transaction = _transaction
        Next
    End Sub

    Private Shared Function ColumnList(Cols As IEnumerable(Of DataColumn), Suffix As String) As String
        Return String.Join(", ", Cols.Select(Function(c) "[" & c.ColumnName & "]" & Suffix))
    End Function

    Private Shared Sub AddParameters(Cmd As OleDbCommand, Cols As IEnumerable(Of DataColumn), Version As DataRowVersion)
        For Each c In Cols
            ' Key parameters get an "Original_" prefix and read the Original row version, so an
            ' UPDATE or DELETE still finds a row whose key was edited in memory.
            Dim Prm As New OleDbParameter(If(Version = DataRowVersion.Original, "Original_", "") & c.ColumnName,
                                          GetOleDbType(c.DataType), 0, c.ColumnName)
            Prm.SourceVersion = Version
            Prm.IsNullable = True
            Cmd.Parameters.Add(Prm)
        Next
    End Sub

    ''' <summary>
    ''' Maps a column's .NET type to the OleDb parameter type: Decimal maps to Currency, and any
    ''' type not listed falls back to Variant.
    ''' </summary>
    Private Shared Function GetOleDbType(T As Type) As OleDbType
        Select Case Type.GetTypeCode(T)
            Case TypeCode.Boolean : Return OleDbType.Boolean
            Case TypeCode.Byte : Return OleDbType.UnsignedTinyInt
            Case TypeCode.Int16 : Return OleDbType.SmallInt
            Case TypeCode.Int32 : Return OleDbType.Integer
            Case TypeCode.Int64 : Return OleDbType.BigInt
            Case TypeCode.Single : Return OleDbType.Single
            Case TypeCode.Double : Return OleDbType.Double
            Case TypeCode.Decimal : Return OleDbType.Currency
            Case TypeCode.DateTime : Return OleDbType.Date
            Case TypeCode.String, TypeCode.Char : Return OleDbType.VarWChar
        End Select
        If T Is GetType(Guid) Then Return OleDbType.Guid
        If T Is GetType(Byte()) Then Return OleDbType.LongVarBinary
        Return OleDbType.Variant
    End Function
End Class
