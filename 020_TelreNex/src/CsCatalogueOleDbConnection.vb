' Opens an OLE DB connection to an Access catalogue database, either from a connection string read
' from the registry or from a file path given by the caller, and records the outcome in fields
' exposed as properties. Each constructor first builds a connection string and checks that the
' database file exists. It then stores the string in the application settings and calls one of the
' two OpenDataOleDb overloads. Those overloads open the connection, set the base name and the
' validity flag, and may write the connection string and provider back to the registry. On failure
' they keep the exception, show an error box and drop the connection, and the caller decides
' whether a successful connection stays open afterwards.
Option Compare Text

Imports MelviBex
Imports System.Data.OleDb
Imports System.IO


Public Class CsCatalogueOleDbConnection

    Public Const DEF_CATALOGUE_SSCVSE_DATABASE_NAME As String = "SSCVSE.accdb"
    Public Const DEF_CATALOGUE_USER_DATABASE_NAME As String = "SSAcUSER.accdb"


    ''' <summary>
    ''' Registry value names; the connection one is also the application settings key under which
    ''' the accepted connection string is saved.
    ''' </summary>
    Public Const REG_SETTING_OLEDB_CATALOGUE_CONNECTION As String = "OleDbCatalogueConnectionString"
    Public Const REG_SETTING_OLEDB_CATALOGUE_PROVIDER As String = "OledbProvider"

    Private m_CatalogueDir As String
    ''' <summary>
    ''' Nothing until an open succeeds, and set back to Nothing after an open failure, so callers
    ''' must test it before use.
    ''' </summary>
    Private m_Connection As OleDbConnection
    Private m_ConnectionString As String
    ''' <summary>
    ''' Set by GetDataOleDbConnectionString(RootKey, ...) on the path route, or from the opened
    ''' connection on the registry route when the root key is RootEmpty.
    ''' </summary>
    Private m_OledbProvider As String
    Private m_CatalogueBaseName As String
    Private m_CatalogueBaseNamePath As String
    Private m_VersionCatalogueBase As String
    ''' <summary>
    ''' Starts False and becomes True only after Open succeeds; nothing in the class resets it.
    ''' </summary>
    Private m_CatalogueBaseIsValid As Boolean
    ''' <summary>
    ''' Holds the exception from a failed Open; stays Nothing when a constructor skips opening
    ''' because the file or string check failed.
    ''' </summary>
    Private m_LastError As Exception

    '---------------------------------------------------------------------------
    Public Sub New(CloseConnection As Boolean)

        ' The root key found here is later passed to OpenDataOleDb, where it decides whether the
        ' string is written back to the registry.
        Dim rootKey As RegRootKey = CsRegistre.GetRootKeyApplication(REG_SETTING_OLEDB_CATALOGUE_CONNECTION)
        Dim sRegDefConnection As String = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=C:\Program Files\SELREVEL\Catalogues\2025\SSCVSE.accdb"
        Dim sRegConnection As String = CsRegistre.GetRegSZ(rootKey, "SSAPPLICATION", REG_SETTING_OLEDB_CATALOGUE_CONNECTION, sRegDefConnection, False)

        ' initialisation de la definition de la base de données catalogue 
        m_ConnectionString = GetDataOleDbConnectionString(sRegConnection)

        ' An empty result means the data source file was not found and a message was already
        ' shown, so no connection is created. Option Compare Text makes this comparison
        ' case-insensitive.
        If m_ConnectionString <> String.Empty Then
            ' The accepted string is saved to the settings before opening, so it is kept even if
            ' Open then fails.
            My.Settings.Item(REG_SETTING_OLEDB_CATALOGUE_CONNECTION) = m_ConnectionString
            My.Settings.Save()
            OpenDataOleDb(rootKey, CloseConnection)
        End If

    End Sub

    Public Sub New(DataBaseFullName As String, SaveToRegistre As Boolean, CloseConnection As Boolean)

        Dim rootKey As RegRootKey = CsRegistre.GetRootKeyApplication(REG_SETTING_OLEDB_CATALOGUE_CONNECTION)

        ' A missing file makes this constructor do nothing: no message, no LastError, and
        ' CatalogueBaseIsValid stays False.
        If File.Exists(DataBaseFullName) Then

            ' initialisation de la definition de la base de données catalogue 
            m_ConnectionString = GetDataOleDbConnectionString(rootKey, DataBaseFullName)

            If m_ConnectionString <> String.Empty Then
                My.Settings.Item(REG_SETTING_OLEDB_CATALOGUE_CONNECTION) = m_ConnectionString
                My.Settings.Save()
                OpenDataOleDb(rootKey, m_ConnectionString, SaveToRegistre, CloseConnection)
            End If

        End If

    End Sub

    Public Property CatalogueDir As String
        Get
            Return m_CatalogueDir
        End Get
        Set(value As String)
            m_CatalogueDir = value
        End Set
    End Property

    Public ReadOnly Property Connection As OleDbConnection
        Get
            Return Me.m_Connection
        End Get
    End Property



    Public ReadOnly Property ConnectionString As String
        Get
            Return m_ConnectionString
        End Get
    End Property

    Public ReadOnly Property CatalogueBaseName As String
        Get
            Return m_CatalogueBaseName
        End Get
    End Property

    Public ReadOnly Property VersionCatalogueBase As String
        Get
            Return m_VersionCatalogueBase
        End Get
    End Property
    '-----------------------------------------------------------------------------------------------------------

    Public ReadOnly Property CatalogueBaseIsValid As Boolean
        Get
            Return m_CatalogueBaseIsValid
        End Get
    End Property

    Public ReadOnly Property LastError As Exception
        Get
            Return Me.m_LastError
        End Get
    End Property

    Public Function GetOleDbProvider(RootKey As RegRootKey) As String

        ' Strips a leading "Provider=", so a stored "Provider=Microsoft.ACE.OLEDB.12.0" yields
        ' "Microsoft.ACE.OLEDB.12.0"; String.Replace is case-sensitive whatever Option Compare
        ' says.
        Return CsRegistre.GetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_CATALOGUE_PROVIDER, "Microsoft.ACE.OLEDB.12.0", False).Replace("Provider=", String.Empty)

    End Function

    Private Sub OpenDataOleDb(RootKey As RegRootKey, CloseConnection As Boolean)

        m_Connection = New OleDbConnection(m_ConnectionString)
        Try
            m_Connection.Open()
            ' DataSource is the Data Source part of the string, here the full database path rather
            ' than a bare name.
            m_CatalogueBaseName = m_Connection.DataSource
            m_CatalogueBaseIsValid = True
            ' Only for a RootEmpty key are the string and the provider reported by the open
            ' connection written back to the registry.
            If RootKey = RegRootKey.RootEmpty Then
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_CATALOGUE_CONNECTION, m_ConnectionString, False)
                m_OledbProvider = m_Connection.Provider
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_CATALOGUE_PROVIDER, m_OledbProvider, False)
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show("Erreur d'ouverture d'une base de donnée !." + vbCrLf + vbCrLf + m_ConnectionString + vbCrLf + vbCrLf + ex.Message, "Base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_Connection = Nothing
        Finally
            ' And and AndAlso share precedence and group left to right, so the Nothing test
            ' short-circuits before State is read; when CloseConnection is False the caller
            ' receives an open connection and owns closing it.
            If Not m_Connection Is Nothing AndAlso m_Connection.State = ConnectionState.Open And CloseConnection Then
                m_Connection.Close()
            End If
        End Try

    End Sub

    Private Sub OpenDataOleDb(RootKey As RegRootKey, ConnectionString As String, SaveToRegistre As Boolean, CloseConnection As Boolean)

        m_Connection = New OleDbConnection(ConnectionString)

        Try
            m_Connection.Open()
            m_CatalogueBaseName = m_Connection.DataSource
            m_CatalogueBaseIsValid = True
            If SaveToRegistre Then
                ' Writes the connection's own ConnectionString property, paired with the provider
                ' set earlier by GetDataOleDbConnectionString.
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_CATALOGUE_CONNECTION, m_Connection.ConnectionString, False)
                CsRegistre.SetRegSZ(RootKey, "SSAPPLICATION", REG_SETTING_OLEDB_CATALOGUE_PROVIDER, m_OledbProvider, False)
            End If

        Catch ex As Exception
            m_LastError = ex
            MessageBox.Show("Erreur d'ouverture d'une base de donnée !." + vbCrLf + vbCrLf + ConnectionString + vbCrLf + vbCrLf + ex.Message, "Base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_Connection = Nothing
        Finally
            If Not m_Connection Is Nothing AndAlso m_Connection.State = ConnectionState.Open And CloseConnection Then
                m_Connection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Definit le nom du répertoire de la base de données catalogue 'SSCVSE.accdb' 
    ''' </summary>
    Private Function GetDataOleDbConnectionString(sRegConnection As String) As String

        Dim sConnection As String = String.Empty

        ' The connection object only parses the string to read its Data Source; it is never
        ' opened.
        Dim ole As OleDbConnection = New OleDbConnection(sRegConnection)

        If File.Exists(ole.DataSource) Then
            sConnection = sRegConnection
        Else
            MessageBox.Show("La base de donnée catalogue " + ole.DataSource + " n'existe pas !.", "Base de donnée catalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Return sConnection

    End Function

    ''' <summary>
    ''' Definit le nom du répertoire de la base de données catalogue 'SSCVSE.accdb' 
    ''' </summary>
    Private Function GetDataOleDbConnectionString(RootKey As RegRootKey, DataBaseFullName As String) As String

        m_OledbProvider = GetOleDbProvider(RootKey)
        ' Example: provider "Microsoft.ACE.OLEDB.12.0" and path C:\Data\cat.accdb give
        ' "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data
        ' Source=C:\Data\cat.accdb".
        Return "Provider=" + m_OledbProvider + ";Password=;User ID=Admin;Data Source=" + DataBaseFullName

    End Function

End Class
