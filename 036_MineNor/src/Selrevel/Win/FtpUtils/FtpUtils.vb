' Downloads a versions-and-identifiers XML file from an FTP server, loads it into a typed DataSet,
' and looks up one identifier's rows in it. The constructor reads the connection settings, remote
' folder and file name from the machine registry. DownloadFtpDatasSync or DownloadFtpDatasAsync
' then fills DsVersionIdents through SetDatasIdents. After that, IsIdentFound fills IdentRow,
' CodesRow and IdentFound from the loaded tables. InitDatas chains the async download and the
' lookup. Option Compare Text makes `=` string comparisons in this file case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms
Imports FluentFTP
Imports MelviBex
Imports Selrevel.Win.FtpUtils.DataSet
Imports Selrevel.Win.FtpUtils.Extension

Namespace Selrevel.Win.FtpUtils
Public Class FtpUtils
#Region "VARIABLES PRIVEES"
    Private m_FtpBaseAddress As String

    ''' <summary>
    ''' Host, user and password are the three values passed to the FTP client constructors below.
    ''' </summary>
    Private m_FtpHost As String

    ''' <summary>
    ''' Remote folder; it is joined with XmlFileVersion and backslashes become slashes to build the
    ''' server path.
    ''' </summary>
    Private m_FtpPath As String

    Private m_FtpUser As String

    Private m_FtpPassword As String

    Private m_PathDownload As String
    ' Répertoire de téléchargement des fichiers de version

    Private m_TempPath As String
    ' Répertoire temporaire de téléchargement des fichiers de version

    Private m_XmlFileVersion As String
    ' Nom du fichier XML des versions

    Private m_DsVersionIdents As DsVersionIdents
    ' DataSet contenant les versions et identifiants
#End Region

#Region "Constructeur"
    Public Sub New()
        GetRegValues()
    End Sub

    ''' <summary>
    ''' The stored Ident becomes the default key for IsIdentFound when it is called without an
    ''' argument, as InitDatas does.
    ''' </summary>
    Public Sub New(Ident As String)
        GetRegValues()
        m_Ident = Ident
    End Sub
#End Region

#Region "PROPRIETES"

    ''' <summary>
    ''' One name serves both the remote file and the local temp copy, so changing it before a
    ''' download changes both paths.
    ''' </summary>
    Public Property XmlFileVersion As String
        Get
            Return m_XmlFileVersion
        End Get
        Set(value As String)
            m_XmlFileVersion = value
        End Set
    End Property

    ''' <summary>
    ''' Path.Combine appends XmlFileVersion to this folder to give both the delete target and the
    ''' download destination.
    ''' </summary>
    Public Property TempPath As String
        Get
            Return m_TempPath
        End Get
        Set(value As String)
            m_TempPath = value
        End Set
    End Property

    Private m_Ident As String
    Public Property Ident As String
        Get
            Return m_Ident
        End Get
        Set(value As String)
            m_Ident = value
        End Set
    End Property

    Public ReadOnly Property FtpBaseAddress As String
        Get
            Return m_FtpBaseAddress
        End Get
    End Property

    Public ReadOnly Property FtpHost As String
        Get
            Return m_FtpHost
        End Get
    End Property

    Public ReadOnly Property FtpPath As String
        Get
            Return m_FtpPath
        End Get
    End Property

    Public ReadOnly Property FtpUser As String
        Get
            Return m_FtpUser
        End Get
    End Property

    Public ReadOnly Property FtpPassword As String
        Get
            Return m_FtpPassword
        End Get
    End Property

    Public ReadOnly Property DsVersionIdents As DsVersionIdents
        Get
            Return m_DsVersionIdents
        End Get
    End Property

    Public ReadOnly Property PathDownload As String
        Get
            Return m_PathDownload
        End Get
    End Property

    ''' <summary>
    ''' Written by IsIdentFound only when a match is found; that method's return value reflects the
    ''' latest lookup.
    ''' </summary>
    Private m_IdentFound As Boolean

    Public Property IdentFound As Boolean
        Get
            Return m_IdentFound
        End Get
        Set(value As Boolean)
            m_IdentFound = value
        End Set
    End Property

    ''' <summary>
    ''' First TblIdent row matched by the last IsIdentFound call, or Nothing when none matched.
    ''' </summary>
    Private m_IdentRow As DsVersionIdents.TblIdentRow
    Public ReadOnly Property IdentRow As DsVersionIdents.TblIdentRow
        Get
            Return m_IdentRow
        End Get
    End Property


    ''' <summary>
    ''' First TblCodes row found with the same filter; it can be Nothing even when IdentRow is set.
    ''' </summary>
    Private m_CodesRow As DsVersionIdents.TblCodesRow

    Public ReadOnly Property CodesRow As DsVersionIdents.TblCodesRow
        Get
            Return m_CodesRow
        End Get
    End Property


#End Region

#Region "Set et Get RegValues"

    ''' <summary>
    ''' Enregistre les valeurs du registre
    ''' </summary>
    Private Sub SetRegValues()
    End Sub

    ''' <summary>
    ''' Each call passes the machine root, a subkey, a value name and a default string.
    ''' </summary>
    Private Sub GetRegValues()
        m_FtpBaseAddress = CsRegistre.GetRegSZ(RegRootKey.MACHINE, "ADMIN\FTP", "FtpBaseAdresse", "ftp://updateuser@ftp.example", False)
        m_FtpHost = CsRegistre.GetRegSZ(RegRootKey.MACHINE, "ADMIN\FTP", "FtpHost", "ftp.example", False)
        m_FtpUser = CsRegistre.GetRegSZ(RegRootKey.MACHINE, "ADMIN\FTP", "FtpUser", "updateuser", False)
        m_FtpPassword = CsRegistre.GetRegSZ(RegRootKey.MACHINE, "ADMIN\FTP", "FtpPass", "<FTP_PASSWORD>", False)

        ' The remote folder and file name come from a different subkey than the connection
        ' settings.
        m_FtpPath = CsRegistre.GetRegSZ(RegRootKey.MACHINE, "FTPGESTION", "FtpPathManager", "/data/Manager/", False)
        m_XmlFileVersion = CsRegistre.GetRegSZ(RegRootKey.MACHINE, "FTPGESTION", "FtpXmlFileVersion", "UpdVersionIdent.xml", False)
        ' GetTempPath ends with a separator, so plain concatenation yields a SELREVEL subfolder of
        ' the user temp folder.
        m_TempPath = System.IO.Path.GetTempPath & "SELREVEL\"
    End Sub

#End Region

#Region "DOWNLOAD FTP FICHIER DE VERSIONS"

    ''' <summary>
    ''' Returns True only when the file was downloaded and SetDatasIdents loaded it. Returns False
    ''' when loading fails, since SetDatasIdents reports the error itself. Connection, transfer and
    ''' missing-file errors are rethrown to the caller.
    ''' </summary>
    Public Function DownloadFtpDatasSync() As Boolean
        Dim blnRet As Boolean = False

        ' Définir le chemin temporaire pour le téléchargement
        Dim TempFilePath As String = System.IO.Path.Combine(TempPath, XmlFileVersion)

        ' SUPPRIMER LE FICHIER TEMPORAIRE S'IL EXISTE
        If IO.File.Exists(TempFilePath) Then
            ' A failed delete only shows a message; execution continues to the download.
            Try
                IO.File.Delete(TempFilePath)
            Catch ex As Exception
                MessageBox.Show("Erreur lors de la suppression du fichier temporaire : " & ex.Message, "Téléchargement du fichier", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' CONSTRUIRE LE CHEMIN TEMPORAIRE
        ' TÉLÉCHARGER LE FICHIER XML DEPUIS LE SERVEUR FTP
        Dim destinationPath As String = System.IO.Path.Combine(TempPath, XmlFileVersion)
        ' For example, "/data/Manager/" and "UpdVersionIdent.xml" give
        ' "/data/Manager/UpdVersionIdent.xml". Without the trailing slash, Combine inserts a
        ' backslash, which Replace turns into "/".
        Dim sourcePath As String = System.IO.Path.Combine(FtpPath, XmlFileVersion).Replace("\", "/")

        ' Using disposes the client, closing the connection even when an exception leaves the
        ' block.
        Using client As FtpClient = New FtpClient(FtpHost, FtpUser, FtpPassword)
            Try
                ' 3. Connexion au serveur FTP
                client.Connect()

                ' 4. Téléchargement d'un fichier distant vers un fichier local
                If client.FileExists(sourcePath) Then
                    client.DownloadFile(destinationPath, sourcePath)
                Else
                    ' This exception reaches the Catch below and is rethrown, so the caller
                    ' receives a FileNotFoundException.
                    Throw New FileNotFoundException("Le fichier " & sourcePath & " n'existe pas sur le serveur FTP.")
                End If

                ' TempFilePath equals destinationPath, so the file parsed is the one just written.
                If SetDatasIdents(TempFilePath) Then
                    blnRet = True
                End If

            Catch ex As Exception
                ' Gérer les erreurs de téléchargement
                Throw

            End Try
        End Using

        Return blnRet
    End Function

    ''' <summary>
    ''' Creates the DataSet on first use and clears it before each load so rows from an earlier file
    ''' do not remain. Constraints are off during ReadXml so rows load in file order. Re-enabling
    ''' them raises a ConstraintException if the data breaks a key or relation; that error is shown
    ''' and the method returns False.
    ''' </summary>
    Private Function SetDatasIdents(XmlFile As String) As Boolean
        Dim blnRet As Boolean = False

        If m_DsVersionIdents Is Nothing Then
            m_DsVersionIdents = New DsVersionIdents
        End If

        Try
            If File.Exists(XmlFile) Then
                ' Clearing happens before parsing, so a failed read leaves the DataSet emptied or
                ' partly filled rather than holding the previous file.
                m_DsVersionIdents.Clear()
                m_DsVersionIdents.EnforceConstraints = False
                ' RECUPERATION DU DATASET DEPUIS LE FCIHIER XML SUR LE SERVEUR
                m_DsVersionIdents.ReadXml(XmlFile)

                m_DsVersionIdents.EnforceConstraints = True

                ' AcceptChanges marks the loaded rows as Unchanged, so they do not count as
                ' pending edits.
                m_DsVersionIdents.AcceptChanges()

                blnRet = True

            Else
                MessageBox.Show("Le Fichier <" & XmlFile & "> n'existe pas !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            MessageBox.Show($"Erreur :{vbCrLf}{vbCrLf}{ex.Message}", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return blnRet
    End Function

    ''' <summary>
    ''' Always clears IdentRow and CodesRow first. It then tries the key as given and, failing that,
    ''' the FormatKey(" ") form. It returns False without searching when no data is loaded or
    ''' TblIdent is empty.
    ''' </summary>
    Public Function IsIdentFound(Optional Ident As String = "") As Boolean
        m_IdentRow = Nothing
        m_CodesRow = Nothing
        ' An empty argument falls back to the Ident set through the constructor or property.
        If Ident = String.Empty Then Ident = m_Ident
        Dim blnRet As Boolean
        Try
            If Not DsVersionIdents Is Nothing Then
                If DsVersionIdents.TblIdent.Count > 0 Then
                    ' Single quotes are doubled to escape them in the DataTable filter; for
                    ' example, O'K becomes Ident='O''K'.
                    Dim strFilter As String = $"Ident='{Replace(Ident, "'", "''")}'"
                    ' Select returns DataRow(); the cast to the typed row array succeeds because
                    ' the typed table holds TblIdentRow objects.
                    Dim aTblIdentRows = CType(DsVersionIdents.TblIdent.Select(strFilter), DsVersionIdents.TblIdentRow())

                    If aTblIdentRows.Length > 0 Then
                        Dim Nbf As Integer = aTblIdentRows.Length

                        blnRet = Nbf > 0
                        IdentFound = blnRet

                        m_IdentRow = aTblIdentRows(0)
                        ' The same filter runs on TblCodes, matching on its Ident column;
                        ' FirstOrDefault yields Nothing when no codes row exists.
                        m_CodesRow = CType(DsVersionIdents.TblCodes.Select(strFilter), DsVersionIdents.TblCodesRow()).FirstOrDefault
                    Else
                        ' Essayer de retrouver l'identifiant avec un format différent 
                        ' Avec espace entre la lettre et le chiffre et 4 chiffres
                        ' Ex: IdentCode="U 0015", IdentMachine="U0002"
                        strFilter = $"Ident='{Replace(Ident.FormatKey(" "), "'", "''")}'"

                        ' The second attempt runs only when the exact key matched no row.
                        aTblIdentRows = CType(DsVersionIdents.TblIdent.Select(strFilter), DsVersionIdents.TblIdentRow())

                        If aTblIdentRows.Length > 0 Then
                            Dim Nbf As Integer = aTblIdentRows.Length

                            blnRet = Nbf > 0
                            IdentFound = blnRet

                            m_IdentRow = aTblIdentRows(0)
                            m_CodesRow = CType(DsVersionIdents.TblCodes.Select(strFilter), DsVersionIdents.TblCodesRow()).FirstOrDefault
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors such as a bad filter expression show a message and leave the result False.
            MessageBox.Show($"Erreur lors de l'extraction de l'identifiant de version : {ex.Message}", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return blnRet
    End Function

    ''' <summary>
    ''' Any exception from the download is swallowed and False is returned. IsIdentFound still runs
    ''' after a False load, against whatever the DataSet then holds. Its result is not returned, so
    ''' callers read IdentFound and IdentRow.
    ''' </summary>
    Public Async Function InitDatas() As Task(Of Boolean)
        Dim blnRet As Boolean = False
        Try
            ' Telechargement du Fichier de versions et identifiants depuis le serveur FTP
            blnRet = Await DownloadFtpDatasAsync()
            IsIdentFound()
        Catch ex As Exception

        End Try
        Return blnRet
    End Function

    ''' <summary>
    ''' Async counterpart of DownloadFtpDatasSync with the same delete, check, download and load
    ''' steps, each FTP call awaited.
    ''' </summary>
    Public Async Function DownloadFtpDatasAsync() As Task(Of Boolean)
        Dim blnRet As Boolean = False

        ' Définir le chemin temporaire pour le téléchargement
        Dim TempFilePath As String = System.IO.Path.Combine(TempPath, XmlFileVersion)

        ' SUPPRIMER LE FICHIER TEMPORAIRE S'IL EXISTE
        If IO.File.Exists(TempFilePath) Then
            Try
                IO.File.Delete(TempFilePath)
            Catch ex As Exception
                MessageBox.Show("Erreur lors de la suppression du fichier temporaire : " & ex.Message, "Téléchargement du fichier", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' CONSTRUIRE LE CHEMIN TEMPORAIRE
        ' TÉLÉCHARGER LE FICHIER XML DEPUIS LE SERVEUR FTP
        Dim destinationPath As String = System.IO.Path.Combine(TempPath, XmlFileVersion)
        Dim sourcePath As String = System.IO.Path.Combine(FtpPath, XmlFileVersion).Replace("\", "/")

        Using client As AsyncFtpClient = New AsyncFtpClient(FtpHost, FtpUser, FtpPassword)
            Try
                ' 3. Connexion au serveur FTP
                Await client.Connect()

                ' 4. Téléchargement d'un fichier distant vers un fichier local
                If Await client.FileExists(sourcePath) Then
                    Await client.DownloadFile(destinationPath, sourcePath)
                Else
                    Throw New FileNotFoundException("Le fichier " & sourcePath & " n'existe pas sur le serveur FTP.")
                End If

                ' The XML is parsed synchronously after the awaited transfer.
                If SetDatasIdents(TempFilePath) Then
                    blnRet = True
                End If

            Catch ex As Exception
                ' Gérer les erreurs de téléchargement
                Throw

            End Try
        End Using

        Return blnRet
    End Function

#End Region

End Class

End Namespace
