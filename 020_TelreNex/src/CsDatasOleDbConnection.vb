' Opens an OLE DB connection to an Access database file, taking the connection string either from
' a registry value (with a built-in default) or from a file path the caller passes. Each
' constructor first checks that the database file exists, saves the connection string into
' My.Settings, and then calls an OpenDataOleDb overload. That overload opens the connection, reads
' the version from a VersionBase table when one exists, and may write the connection string,
' provider and version back to the registry. On an open failure it shows a message box, records
' the exception in LastError, sets DataBaseIsValid to False and leaves Connection as Nothing; on
' success the CloseConnection flag decides whether the connection is left open for the caller.
Option Compare Text

Imports System.Data.OleDb
Imports MelviBex

Public Class CsDatasOleDbConnection
    ''' <summary>
    ''' Stays Nothing when the file check fails or opening throws; after a successful open it is
    ''' closed if CloseConnection was True, otherwise left open.
    ''' </summary>
    Private m_Connection As OleDbConnection
    ''' <summary>
    ''' Empty when the file check fails, and in that case no connection is attempted at all.
    ''' </summary>
    Private m_ConnectionString As String
    ''' <summary>
    ''' Must be set before GetDataOleDbConnectionString(RootKey, path) runs, because that method
    ''' builds the Provider part of the string from it.
    ''' </summary>
    Private m_OledbProvider As String

    Private m_DataBaseName As String
    Private m_DataBaseNamePath As String
    ''' <summary>
    ''' Comes from the Version column of the first VersionBase row; it is empty when that table is
    ''' absent or the read fails.
    ''' </summary>
    Private m_VersionDataBase As String
    Private m_DataBaseIsValid As Boolean
    ''' <summary>
    ''' Holds the latest exception from opening or from the version read; a later success does not
    ''' clear it.
    ''' </summary>
    Private m_LastError As Exception

    Public Const DEF_DATA_OLEDBDATABASE_NAME As String = "SELREVEL.accdb"
    Public Const DEF_DATA_SOURCE_OLD_ACCDB_OLEDBDATABASE_NAME As String = "SELREVEL.accdb"
    Public Const DEF_DATA_SOURCE_OLD_MDB_OLEDBDATABASE_NAME As String = "SELREVEL.mdb"
    Public Const DEF_DATA_SOURCE_OLED_PROVIDER As String = "Microsoft.ACE.OLEDB.12.0"
    ''' <summary>
    ''' Used both as the registry value name and as the My.Settings key for the connection string.
    ''' </summary>
    Public Const REG_SETTING_OLEDB_DATA_CONNECTION As String = "OleDbDataConnectionString"
    Public Const REG_SETTING_OLEDB_DATA_PROVIDER As String = "OledbProvider"
    Public Const REG_SETTING_OLEDB_DATA_VERSION As String = "VersionDataBase"

    '------------------------------------------------------------------------------------------------------------------------
    Public Sub New(CloseConnection As Boolean)
        '--------------------------------------------------------------------------------------------------------------------
        Dim RootKey As RegRootKey
        Dim DefValue As String
        Dim ConnectionRegString As String

        ' The root key returned here matters later: this constructor's OpenDataOleDb overload
        ' writes back to the registry only when it is HKEY_CURRENT_USER_USER.
        RootKey = CsRegistre.GetRootKeyApplication(REG_SETTING_OLEDB_DATA_CONNECTION)
        ' Fallback used only when the registry has no stored string; it points at a fixed install
        ' folder plus DEF_DATA_OLEDBDATABASE_NAME.
        DefValue = "Provider=" & DEF_DATA_SOURCE_OLED_PROVIDER & _
                   ";Password=" & _
                   ";User ID=Admin" & _
                   ";Data Source=" & "C:\Program Files\SELREVEL\Data\" & DEF_DATA_OLEDBDATABASE_NAME

        ConnectionRegString = CsRegistre.GetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_DATA_CONNECTION, DefValue, False)
        m_OledbProvider = DEF_DATA_SOURCE_OLED_PROVIDER

        ' Returns the registry string unchanged if its Data Source file exists, otherwise shows a
        ' message and returns an empty string.
        m_ConnectionString = GetDataOleDbConnectionString(ConnectionRegString)
        If m_ConnectionString <> String.Empty Then

            ' The settings are saved before the open attempt, so a string whose file exists but
            ' which then fails to open is still persisted.
            My.Settings.Item(REG_SETTING_OLEDB_DATA_CONNECTION) = m_ConnectionString
            My.Settings.Save()

            OpenDataOleDb(RootKey, CloseConnection)
        End If

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    Public Sub New(DataBaseFullName As String, SaveToRegistre As Boolean, CloseConnection As Boolean)
        '--------------------------------------------------------------------------------------------------------------------
        Dim RootKey As RegRootKey

        RootKey = CsRegistre.GetRootKeyApplication(REG_SETTING_OLEDB_DATA_CONNECTION)

        ' When the file is missing, this constructor does nothing: it shows no message, creates no
        ' connection and leaves every field at its default.
        If IO.File.Exists(DataBaseFullName) = True Then
            m_OledbProvider = DEF_DATA_SOURCE_OLED_PROVIDER
            ' The provider assigned on the previous line is what goes into the Provider= part;
            ' reversing the two lines would produce an empty provider.
            m_ConnectionString = GetDataOleDbConnectionString(RootKey, DataBaseFullName)

            If m_ConnectionString <> String.Empty Then

                My.Settings.Item(REG_SETTING_OLEDB_DATA_CONNECTION) = m_ConnectionString
                My.Settings.Save()

                ' In this path, writing to the registry depends only on SaveToRegistre, not on
                ' which root key was returned.
                OpenDataOleDb(RootKey, m_ConnectionString, SaveToRegistre, CloseConnection)
            End If

        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property Connection() As OleDbConnection
        '--------------------------------------------------------------------------------------------------------------------
        Get
            ' Callers should check DataBaseIsValid first, since this is Nothing after any failure
            ' and may already be closed if CloseConnection was True.
            Return m_Connection
        End Get
    End Property

    '------------------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property ConnectionString() As String
        '--------------------------------------------------------------------------------------------------------------------
        Get
            Return m_ConnectionString
        End Get
    End Property

    '------------------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property DataBaseName() As String
        '--------------------------------------------------------------------------------------------------------------------
        Get
            Return m_DataBaseName
        End Get
    End Property

    '------------------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property VersionDataBase() As String
        '--------------------------------------------------------------------------------------------------------------------
        Get
            Return m_VersionDataBase
        End Get
    End Property

    '------------------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property DataBaseIsValid() As Boolean
        '--------------------------------------------------------------------------------------------------------------------
        Get
            Return m_DataBaseIsValid
        End Get
    End Property

    '------------------------------------------------------------------------------------------------------------------------
    Public ReadOnly Property LastError() As Exception
        '--------------------------------------------------------------------------------------------------------------------
        Get
            Return m_LastError
        End Get
    End Property

    '======================================================================
    ' OLEDB
    '----------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------
    Private Sub OpenDataOleDb(RootKey As RegRootKey, CloseConnection As Boolean)
        '--------------------------------------------------------------------------------------------------------------------
        m_Connection = New OleDbConnection(m_ConnectionString)
        Try
            m_Connection.Open()
            ' DataSource is the file path from the Data Source part of the connection string.
            m_DataBaseName = m_Connection.DataSource
            ' This is set before the version read. If a later step throws, the Catch below
            ' sets DataBaseIsValid back to False.
            m_DataBaseIsValid = True
            ' Needs the connection still open, because it queries the schema and the VersionBase
            ' table through m_Connection.
            m_VersionDataBase = GetDataOleDbVersionBase()

            ' Writes the connection string, provider and version back only for this root key; with
            ' any other key the registry is left unchanged.
            If RootKey = RegRootKey.HKEY_CURRENT_USER_USER Then
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_DATA_CONNECTION, m_ConnectionString, False)
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_DATA_PROVIDER, m_OledbProvider, False)
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_DATA_VERSION, m_VersionDataBase, False)
            End If
        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show("Erreur d'ouverture d'une base de donnée !." & vbCrLf & vbCrLf & _
                            m_ConnectionString & vbCrLf & vbCrLf & ex.Message, _
                            "Base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_DataBaseIsValid = False
            ' Disposing and clearing the connection here is why the Finally block must test for
            ' Nothing before reading State.
            m_Connection.Dispose()
            m_Connection = Nothing
        Finally
            ' Comparison binds tighter than And, so this reads (State = Open) And CloseConnection;
            ' when CloseConnection is False, an open connection is handed to the caller still
            ' open.
            If m_Connection IsNot Nothing AndAlso
               m_Connection.State = ConnectionState.Open And CloseConnection Then
                m_Connection.Close()
            End If
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    Private Sub OpenDataOleDb(RootKey As RegRootKey, ConnectionString As String, SaveToRegistre As Boolean, CloseConnection As Boolean)
        '--------------------------------------------------------------------------------------------------------------------
        m_Connection = New OleDbConnection(ConnectionString)
        Try
            m_Connection.Open()
            m_DataBaseName = m_Connection.DataSource
            m_DataBaseIsValid = True
            m_VersionDataBase = GetDataOleDbVersionBase()

            If SaveToRegistre Then
                ' Unlike the other overload, this saves the string read back from the connection
                ' object rather than the field.
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_DATA_CONNECTION, m_Connection.ConnectionString, False)
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_DATA_PROVIDER, m_OledbProvider, False)
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_DATA_VERSION, m_VersionDataBase, False)
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show("Erreur d'ouverture d'une base de donnée !." & vbCrLf & vbCrLf & _
                            ConnectionString & vbCrLf & vbCrLf & ex.Message, _
                           "Base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_DataBaseIsValid = False
            m_Connection.Dispose()
            m_Connection = Nothing
        Finally
            If m_Connection IsNot Nothing AndAlso
               m_Connection.State = ConnectionState.Open And CloseConnection Then
                m_Connection.Close()
            End If
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    Private Function GetDataOleDbConnectionString(sRegConnection As String) As String
        '--------------------------------------------------------------------------------------------------------------------
        Dim sRet As String = String.Empty
        ' The connection is created only to parse the string and read its DataSource, and is never
        ' opened; a string with invalid syntax makes this constructor throw, and no Try here
        ' catches it.
        Dim TmpConn As New OleDbConnection(sRegConnection)

        ' With the default string, for example, the file C:\Program
        ' Files\SELREVEL\Data\SELREVEL.accdb must exist for the string to be accepted.
        If IO.File.Exists(TmpConn.DataSource) = True Then
            sRet = sRegConnection
        Else
            MessageBox.Show("La base de donnée " & TmpConn.DataSource & " n'existe pas !.", _
                            "Base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' An empty result tells the constructor to skip the settings save and the open attempt.
        Return sRet
    End Function

    '------------------------------------------------------------------------------------------------------------------------
    Private Function GetDataOleDbConnectionString(RootKey As RegRootKey, DataBaseFullName As String) As String
        '--------------------------------------------------------------------------------------------------------------------
        Dim sRet As String

        sRet = String.Empty
        If IO.File.Exists(DataBaseFullName) = True Then
            ' For a provider of Microsoft.ACE.OLEDB.12.0 and a path of D:\db.accdb, this yields
            ' "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=D:\db.accdb".
            sRet = "Provider=" & m_OledbProvider & _
                   ";Password=" & _
                   ";User ID=Admin" & _
                   ";Data Source=" & DataBaseFullName
        Else
            MessageBox.Show("La base de donnée " & DataBaseFullName & " n'existe pas !.", _
                            "Base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return sRet
    End Function

    '------------------------------------------------------------------------------------------------------------------------
    Private Function GetDataOleDbVersionBase() As String
        '--------------------------------------------------------------------------------------------------------------------
        Dim sRet As String = String.Empty
        Dim oleCmd As OleDbDataAdapter
        Dim oleDs As DataSet
        Dim existTbl As Boolean

        ' Checking first avoids running the SELECT against a table that is absent; a database
        ' without VersionBase simply gets an empty version.
        existTbl = TableExist("VersionBase")
        If existTbl = True Then
            oleCmd = New OleDbDataAdapter("SELECT * FROM VersionBase", m_Connection)
            oleDs = New DataSet

            Try
                oleCmd.Fill(oleDs, "VersionBase")
                ' If the table has no rows, Rows(0) throws. The Catch below then records the error
                ' and the version stays empty, while the connection is still treated as valid.
                If oleDs.Tables.Count > 0 Then
                    sRet = oleDs.Tables("VersionBase").Rows(0)("Version").ToString
                End If

            Catch ex As Exception
                m_LastError = ex
            End Try
        End If
        Return sRet
    End Function

    '------------------------------------------------------------------------------------------------------------------------
    Private Function TableExist(ByVal TblName As String) As Boolean
        '--------------------------------------------------------------------------------------------------------------------
        Dim restrictions(3) As String
        Dim oleDtDataBase As DataTable

        restrictions(2) = TblName
        ' Requires an open connection. An exception here is not caught locally and goes up to
        ' OpenDataOleDb's Catch, which then marks the database invalid.
        oleDtDataBase = m_Connection.GetSchema("Tables", restrictions)

        ' Any schema row with this name counts, whatever its table type.
        Return oleDtDataBase.Rows.Count > 0
    End Function
End Class
