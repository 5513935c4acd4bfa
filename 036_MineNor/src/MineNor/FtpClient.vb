Option Compare Text

Imports System.Net
Imports System.Text
Imports System.IO
Imports System.Windows.Forms

Namespace MineNor
''' <summary>
''' Each operation builds a new FtpWebRequest into the single m_FtpRequest field, so one instance
''' runs one operation at a time. SetConfiguration must be called before any remote call.
''' </summary>
Public Class FtpClient

    ''' <summary>
    ''' Gestion des messages d'erreur
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event ErrorMessage As EventHandler(Of FtpErrorMessageEventArgs)

    ''' <summary>
    ''' Gestion des messages de status
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event StatusMessage As EventHandler(Of FtpStatusMessageEventArgs)

    ''' <summary>
    ''' Evenement de Transfert
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event Transfert As EventHandler(Of FtpTransfertEventArgs)

    ''' <summary>
    ''' Transfert completé
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event TransfertCompleted As EventHandler

    Private m_Credential As NetworkCredential
    ''' <summary>
    ''' Replaced by every call to CreateFtpWebRequest. The download cancel path aborts whatever
    ''' request this field holds at that moment.
    ''' </summary>
    Private m_FtpRequest As FtpWebRequest
    Private m_BaseAddress As String
    Private m_CurrentDirectoryPath As String
    Private m_OverwriteIfResumeFailed As Boolean = True
    ''' <summary>
    ''' Reported in transfer events. It is 1 until a batch method sets it, and it keeps the last
    ''' batch index afterwards.
    ''' </summary>
    Private m_FileIndex As Integer = 1
    Private m_Cancel As Boolean
    Public Property IfResumeFailedOverwriteFile As Boolean
        Get
            Return Me.m_OverwriteIfResumeFailed
        End Get
        Set(ByVal value As Boolean)
            Me.m_OverwriteIfResumeFailed = value
        End Set
    End Property

    Public Property CurrentDirectory As String
        Get
            Return Me.m_CurrentDirectoryPath
        End Get
        Set(ByVal value As String)
            Me.m_CurrentDirectoryPath = value
        End Set
    End Property

    Public ReadOnly Property BaseAddress As String
        Get
            Return Me.m_BaseAddress
        End Get
    End Property
    Public ReadOnly Property Credentials As NetworkCredential
        Get
            Return Me.m_Credential
        End Get
    End Property
    Public Property Canceled As Boolean
        Get
            Return Me.m_Cancel
        End Get
        Set(ByVal value As Boolean)
            Me.m_Cancel = value
        End Set
    End Property

    ''' <summary>
    ''' Determine les informations de connexion
    ''' </summary>
    ''' <param name="Address">Adresse</param>
    ''' <param name="User">Utilisateur</param>
    ''' <param name="Password">Mot de passe</param>
    ''' <remarks></remarks>
    Public Sub SetConfiguration(ByVal Address As String, ByVal User As String, ByVal Password As String)
        Me.m_BaseAddress = Address
        Me.m_Credential = New NetworkCredential(User, Password)
    End Sub

    ''' <summary>
    ''' Retourne le contenu dans un chemin
    ''' </summary>
    ''' <param name="path">Chemin du contenu à lister</param>
    ''' <returns>Liste des chemins inclus dans le répertoire</returns>
    ''' <remarks></remarks>
    Public Function GetDirectoryDetails(ByVal path As String) As List(Of EntryInfo)

        Dim CombinedPath As String = FtpUriUtils.CombineUri(m_BaseAddress, path)
        CreateFtpWebRequest(CombinedPath)
        SetFtpMethod(WebRequestMethods.Ftp.ListDirectoryDetails)

        Dim response As WebResponse = Nothing
        Dim List As New List(Of EntryInfo)
        Try

            response = m_FtpRequest.GetResponse()
            Dim webStream As Stream = response.GetResponseStream()
            Dim reader As New BinaryReader(webStream)
            ' Only the first 262144 bytes of the listing are read. Any listing text beyond that
            ' point is not parsed.
            Dim array As Byte() = New Byte(262143) {}
            array = reader.ReadBytes(array.Length)
            ' CRLF is first reduced to CR, then the text is split on CR and LF alike. This handles
            ' CRLF, CR-only and LF-only listings, with one element per line plus empty elements at
            ' the end.
            Dim FileList As New List(Of String)(Encoding.Default.GetString(array).Replace(Chr(13) & Chr(10), Chr(13)).Split((Chr(13) & Chr(10)).ToCharArray()))

            reader.Close()
            webStream.Close()
            webStream.Dispose()
            response.Close()


            For Each file As String In FileList

                List.Add(FtpUriUtils.ParseEntry(file, path))

                ' Blank lines parse as File entries with an empty name and are dropped here.
                If List(List.Count - 1).Filename = "" AndAlso List(List.Count - 1).Type = FileType.File Then
                    List.RemoveAt(List.Count - 1)
                End If

            Next


        Catch e As WebException

            ' Handle error codes here.
            ' Status contains the error code.
            Select Case e.Status


                ' Every status shows the same modal dialog and raises no ErrorMessage event. The
                ' method then returns the list as filled so far, which is empty when GetResponse
                ' failed.
                Case WebExceptionStatus.NameResolutionFailure ' Serveur non trouvé
                    MessageBox.Show(e.Message, "Erreur de connection", MessageBoxButtons.OK, MessageBoxIcon.Error)


                Case WebExceptionStatus.ProtocolError ' Problème ne Login
                    MessageBox.Show(e.Message, "Erreur de connection", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Case Else
                    MessageBox.Show(e.Message, "Erreur de connection", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Select

        End Try

        Return List
    End Function

    Public Function CreateDirectory(ByVal path As String) As Boolean
        CreateFtpWebRequest(FtpUriUtils.CombineUri(m_BaseAddress, path))
        SetFtpMethod(WebRequestMethods.Ftp.MakeDirectory)
        Try

            Dim response As WebResponse = m_FtpRequest.GetResponse()
            Dim webStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(webStream)

            RaiseEvent StatusMessage(Me, New FtpStatusMessageEventArgs(reader.ReadToEnd()))

            response.Close()
            webStream.Close()
            webStream.Dispose()
            reader.Close()
            reader.Dispose()

            Return True
        Catch ex As WebException
            RaiseEvent ErrorMessage(Me, New FtpErrorMessageEventArgs(ex.Message))
        End Try
        ' Nothing converts to False for a Boolean return. This applies to every method in this
        ' class that ends this way.
        Return Nothing

    End Function


    ''' <summary>
    ''' Retourne la taille d'un fichier en FTP 
    ''' </summary>
    ''' <param name="FtpPath">Chemin Ftp du fichier</param>
    ''' <returns>Taille du fichier</returns>
    ''' <remarks></remarks>
    Public Function GetFileSize(ByVal FtpPath As String) As Long
        Dim retour As Long
        Dim FileName As String = IO.Path.GetFileName(FtpPath)
        ' Lists the file path itself, not its parent. The size depends on the server returning an
        ' entry for that file. It returns 0 when no entry matches, and the last match wins when
        ' several do.
        Dim list As List(Of EntryInfo) = GetDirectoryDetails(FtpPath)
        For Each entry As EntryInfo In list
            If entry.Type = FileType.File Then
                ' Option Compare Text makes this comparison case-insensitive.
                If entry.Filename = FileName Then
                    retour = entry.FileSize
                End If
            End If
        Next

        Return retour

    End Function
    ''' <summary>
    ''' Retourne si un fichier existe ftp
    ''' </summary>
    ''' <param name="FtpPath">Chemin Ftp du fichier</param>
    ''' <returns>Détermine si le fichier existe</returns>
    ''' <remarks></remarks>
    Public Function FileExists(ByVal FtpPath As String) As Boolean
        Dim FileFound As Boolean = False
        Dim FileName As String = IO.Path.GetFileName(FtpPath)
        Dim RootPath As String = IO.Path.GetDirectoryName(FtpPath)
        ' Unlike GetFileSize, this lists the parent folder and looks for the name there.
        Dim list As List(Of EntryInfo) = GetDirectoryDetails(RootPath)
        For Each entry As EntryInfo In list
            If entry.Type = FileType.File Then
                ' Case-insensitive under Option Compare Text, so "A.TXT" matches "a.txt".
                If entry.Filename = FileName Then
                    FileFound = True
                End If
            End If
        Next

        Return FileFound

    End Function

    ''' <summary>
    ''' retourne la valeur : Le chemin existe en ftp
    ''' </summary>
    ''' <param name="path">chemin à tester</param>
    ''' <returns>bool</returns>
    ''' <remarks></remarks>
    Public Function DirectoryExists(ByVal path As String) As Boolean


        CreateFtpWebRequest(FtpUriUtils.CombineUri(m_BaseAddress, path))
        SetFtpMethod(WebRequestMethods.Ftp.ListDirectory)
        Try
            ' Any WebException counts as "does not exist", including login or connection failures.
            ' Other exception types propagate.
            m_FtpRequest.GetResponse().Close()
            Return True

        Catch ex As WebException
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Supprime un fichier
    ''' </summary>
    ''' <param name="path">chemin du fichier ftp qui combine l'uri à supprimer</param>
    ''' <returns>bool</returns>
    ''' <remarks></remarks>
    Public Function DeleteFile(ByVal path As String) As Boolean


        CreateFtpWebRequest(FtpUriUtils.CombineUri(m_BaseAddress, path))
        SetFtpMethod(WebRequestMethods.Ftp.DeleteFile)
        Try

            Dim response As WebResponse = m_FtpRequest.GetResponse()
            Dim webStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(webStream)

            RaiseEvent StatusMessage(Me, New FtpStatusMessageEventArgs(reader.ReadToEnd()))

            response.Close()
            webStream.Close()
            webStream.Dispose()
            reader.Close()
            reader.Dispose()

            Return True
        Catch ex As WebException
            RaiseEvent ErrorMessage(Me, New FtpErrorMessageEventArgs(ex.Message))
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Renomme un fichier sévereur
    ''' </summary>
    ''' <param name="RemotePath">Le chemoin serveur (via curent directory )</param>
    ''' <param name="NewName">Le nouveau nom</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Rename(ByVal RemotePath As String, ByVal NewName As String) As Boolean
        ' Keeps the folder part of RemotePath and swaps in the new name. For example, "/in/a.txt"
        ' with "b.txt" gives "/in/b.txt". RemotePath must contain "/", or Remove(-1) throws before
        ' the Try.
        Dim newpath As String = String.Format("{0}/{1}", RemotePath.Remove(RemotePath.LastIndexOf("/")), NewName)

        CreateFtpWebRequest(FtpUriUtils.CombineUri(m_BaseAddress, RemotePath))

        m_FtpRequest.UseBinary = True
        SetFtpMethod(WebRequestMethods.Ftp.Rename)
        ' RenameTo takes a server path, not a URI, so the base address is not prepended.
        m_FtpRequest.RenameTo = newpath
        Try

            Dim response As WebResponse = m_FtpRequest.GetResponse()
            Dim webStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(webStream)

            RaiseEvent StatusMessage(Me, New FtpStatusMessageEventArgs(reader.ReadToEnd()))

            response.Close()
            webStream.Close()
            webStream.Dispose()
            reader.Close()
            reader.Dispose()

            Return True
        Catch ex As WebException
            RaiseEvent ErrorMessage(Me, New FtpErrorMessageEventArgs(ex.Message))
        End Try
        Return Nothing
    End Function

    Public Sub DownloadFiles(ByVal RemoteFiles As String(), ByVal LocalPath As String, Optional ByVal Buffer As Integer = 1024)
        DownloadFiles(RemoteFiles, LocalPath, False, Buffer)
    End Sub

    Public Sub DownloadFiles(ByVal RemoteFiles As String(), ByVal LocalPath As String, ByVal ResumeDownload As Boolean, Optional ByVal Buffer As Integer = 1024)
        For i = 0 To RemoteFiles.Length - 1

            ' Zero-based here, while a single call outside a batch reports 1.
            m_FileIndex = i
            ' The local file name is taken from the remote path. An existing local copy is deleted
            ' unless it can be resumed.
            DownloadFile(RemoteFiles(i), IO.Path.Combine(LocalPath, IO.Path.GetFileName(RemoteFiles(i))), ResumeDownload, Buffer)

        Next
    End Sub
    ''' <summary>
    ''' Telécharge le fichier dans le local Path
    ''' </summary>
    ''' <param name="RemoteFile"></param>
    ''' <param name="LocalFilePath"></param>
    ''' <param name="Buffer"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DownloadFile(ByVal RemoteFile As String, ByVal LocalFilePath As String, Optional ByVal Buffer As Integer = 1024) As Boolean

        Return DownloadFile(RemoteFile, LocalFilePath, False, Buffer)

    End Function

    ''' <summary>
    ''' Telécharge le fichier dans le local Path
    ''' </summary>
    ''' <param name="RemoteFile"></param>
    ''' <param name="RemoteFileSize"></param>
    ''' <param name="LocalFilePath"></param>
    ''' <param name="ResumeDownload"></param>
    ''' <param name="Buffer"></param>
    ''' <returns>True si fichier entierement téléchargé</returns>
    ''' <remarks></remarks>
    Public Function DownloadFile(ByVal RemoteFile As String, ByVal RemoteFileSize As Long, ByVal LocalFilePath As String, ByVal ResumeDownload As Boolean, Optional ByVal Buffer As Integer = 1024) As Boolean
        'Telechargement par bloc estimé via propriete position par bloc du stream
        'et determination d'une offset secondaire pour reprendre les téléchargements
        ' http://www.codeproject.com/Articles/2106/Simple-Background-File-Copy
        m_Cancel = False
        Dim response As FtpWebResponse = Nothing
        Dim streamLocal As FileStream = Nothing
        Try

            CreateFtpWebRequest(FtpUriUtils.CombineUri(m_BaseAddress, RemoteFile))
            SetFtpMethod(WebRequestMethods.Ftp.DownloadFile)
            m_FtpRequest.UseBinary = True


            ' Resume applies only when the local file is shorter than RemoteFileSize. For example,
            ' local 4000 and remote 10000 gives offset 4000. An equal or larger local file,
            ' ResumeDownload False, or a size of 0 deletes it once the server answers and downloads
            ' from zero, unless IfResumeFailedOverwriteFile is False for a requested resume.
            Dim deleteLocal As Boolean = False
            If File.Exists(LocalFilePath) Then

                If ResumeDownload = True AndAlso New IO.FileInfo(LocalFilePath).Length < RemoteFileSize Then

                    ' ContentOffset must be set before GetResponse starts the request. The server
                    ' then sends only the bytes from this offset.
                    m_FtpRequest.ContentOffset = New IO.FileInfo(LocalFilePath).Length
                ElseIf ResumeDownload = False OrElse m_OverwriteIfResumeFailed Then
                    deleteLocal = True
                Else
                    Return False
                End If

            End If


            response = CType(m_FtpRequest.GetResponse(), FtpWebResponse)
            If deleteLocal Then File.Delete(LocalFilePath)
            Dim responseStream As Stream = response.GetResponseStream()

            ' Append creates the file when missing and writes after existing bytes. Resumed data
            ' therefore follows the partial file, and a deleted file restarts at zero.
            streamLocal = New FileStream(LocalFilePath, FileMode.Append, FileAccess.Write, FileShare.None, Buffer)
            Dim binaryLocalWriter = New BinaryWriter(streamLocal)

            Dim byteBuffer() As Byte = New Byte(Buffer - 1) {}
            ' Starting at 1 makes the loop run at least once. It ends when Read returns 0 at end
            ' of stream, and the final zero-length write adds nothing.
            Dim nLen As Integer = 1
            Do While nLen > 0

                nLen = responseStream.Read(byteBuffer, 0, byteBuffer.Length)
                binaryLocalWriter.Write(byteBuffer, 0, nLen)


                ' Position counts from the start of the local file, so a resumed download includes
                ' the earlier bytes and can be compared with RemoteFileSize. A handler stops the
                ' download by setting Cancel on these args.
                Dim updateArgs As New FtpTransfertEventArgs(TransfertMode.Download, RemoteFile, LocalFilePath, RemoteFileSize, binaryLocalWriter.BaseStream.Position, m_FileIndex, False)
                RaiseEvent Transfert(Me, updateArgs)
                ' Lets the UI process input such as a cancel button while the transfer runs on its
                ' thread. A handler that starts another operation here replaces m_FtpRequest.
                Application.DoEvents()
                If updateArgs.Cancel Then

                    Try
                        Me.m_Cancel = updateArgs.Cancel
                        nLen = 0
                        ' Only a WebException from Abort is ignored.
                        m_FtpRequest.Abort()

                    Catch ex As WebException
                    End Try
                End If


            Loop

            response.Close()
            responseStream.Close()
            responseStream.Dispose()

            binaryLocalWriter.Close()
            streamLocal.Close()
            streamLocal.Dispose()

            ' Raised after a cancelled download as well.
            RaiseEvent TransfertCompleted(Me, New EventArgs)

            ' True only when the loop ended without cancellation. A WebException falls through to
            ' the default False.
            Return Me.m_Cancel = False

        Catch e As WebException

            ' Handle error codes here.
            ' Status contains the error code.
            RaiseEvent ErrorMessage(Me, New FtpErrorMessageEventArgs(e.Message))

        Finally
            ' Releases the local file and the response after an error or a cancel as well.
            If streamLocal IsNot Nothing Then streamLocal.Dispose()
            If response IsNot Nothing Then
                Try
                    response.Close()
                Catch ex As WebException
                End Try
            End If
        End Try
    End Function
    ''' <summary>
    ''' Telécharge le fichier dans le local Path
    ''' </summary>
    ''' <param name="RemoteFile"></param>
    ''' <param name="LocalFilePath"></param>
    ''' <param name="ResumeDownload"></param>
    ''' <param name="Buffer"></param>
    ''' <returns>True si fichier entierement téléchargé</returns>
    ''' <remarks></remarks>
    Public Function DownloadFile(ByVal RemoteFile As String, ByVal LocalFilePath As String, ByVal ResumeDownload As Boolean, Optional ByVal Buffer As Integer = 1024) As Boolean

        ' Costs an extra listing request. A size of 0, when no entry matched, disables resume and
        ' forces a full download unless IfResumeFailedOverwriteFile is False.
        Dim filesize As Long = GetFileSize(RemoteFile)
        Return DownloadFile(RemoteFile, filesize, LocalFilePath, ResumeDownload, Buffer)

    End Function

    Public Sub UploadFiles(ByVal LocalFiles As String(), ByVal RemotePath As String, Optional ByVal Buffer As Integer = 1024)

        For i = 0 To LocalFiles.Length - 1
            m_FileIndex = i
            ' Path.Combine joins with a backslash on Windows unless RemotePath already ends with a
            ' separator.
            UploadFile(LocalFiles(i), IO.Path.Combine(RemotePath, IO.Path.GetFileName(LocalFiles(i))), Buffer)

        Next
    End Sub
    ''' <summary>
    ''' upload un fichier dans 
    ''' </summary>
    ''' <param name="LocalFile"></param>
    ''' <param name="RemoteFilePath"></param>
    ''' <param name="Buffer"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UploadFile(ByVal LocalFile As String, ByVal RemoteFilePath As String, Optional ByVal Buffer As Integer = 1024) As Boolean

        Dim fstream As FileStream = Nothing
        Dim remoteStream As Stream = Nothing
        m_Cancel = False

        Try
            ' FileInfo.Length throws FileNotFoundException for a missing file. That exception is
            ' not a WebException, so it propagates to the caller.
            Dim filesize As Long = New IO.FileInfo(LocalFile).Length
            Dim uri As String = FtpUriUtils.CombineUri(m_BaseAddress, RemoteFilePath)

            CreateFtpWebRequest(uri)
            ' Must be set before GetRequestStream opens the upload.
            m_FtpRequest.ContentLength = filesize
            SetFtpMethod(WebRequestMethods.Ftp.UploadFile)

            m_FtpRequest.UseBinary = True


            fstream = New FileStream(LocalFile, FileMode.Open, FileAccess.Read, FileShare.Read, Buffer)
            Dim filestreamLocal As New BinaryReader(fstream)

            remoteStream = m_FtpRequest.GetRequestStream()
            Dim byteBuffer() As Byte = New Byte(Buffer - 1) {}
            Dim nLen As Integer = 1
            Do While nLen > 0

                nLen = filestreamLocal.Read(byteBuffer, 0, byteBuffer.Length)
                remoteStream.Write(byteBuffer, 0, nLen)
                ' Both transfer directions pass source before destination, so here LocalFile comes
                ' first.
                Dim updateArgs As New FtpTransfertEventArgs(TransfertMode.Upload, LocalFile, RemoteFilePath, filesize, filestreamLocal.BaseStream.Position, m_FileIndex, m_Cancel)
                RaiseEvent Transfert(Me, updateArgs)


                Application.DoEvents()
                If updateArgs.Cancel OrElse m_Cancel Then
                    m_Cancel = True
                    nLen = 0
                    m_FtpRequest.Abort()
                End If

            Loop

            ' Closing the request stream ends the data transfer to the server.
            remoteStream.Close()
            remoteStream.Dispose()

            filestreamLocal.Close()

            fstream.Close()
            fstream.Dispose()

            RaiseEvent TransfertCompleted(Me, New EventArgs)
            Return Me.m_Cancel = False

        Catch e As WebException

            ' Handle error codes here.
            ' Status contains the error code.
            RaiseEvent ErrorMessage(Me, New FtpErrorMessageEventArgs(e.Message))

        Finally
            If Not fstream Is Nothing Then
                fstream.Dispose()
            End If
            If Not remoteStream Is Nothing Then
                Try
                    remoteStream.Dispose()
                Catch ex As WebException
                End Try
            End If
        End Try

    End Function

    ''' <summary>
    ''' Supprime un répertoire dans le CurrentDirectory
    ''' </summary>
    ''' <param name="path"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RemoveDirectory(ByVal path As String) As Boolean

        CreateFtpWebRequest(FtpUriUtils.CombineUri(m_BaseAddress, path))
        SetFtpMethod(WebRequestMethods.Ftp.RemoveDirectory)

        Try

            Dim response As WebResponse = m_FtpRequest.GetResponse()
            Dim webStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(webStream)

            RaiseEvent StatusMessage(Me, New FtpStatusMessageEventArgs(reader.ReadToEnd()))

            response.Close()
            webStream.Close()
            webStream.Dispose()
            reader.Close()
            reader.Dispose()
            Return True
        Catch ex As Exception
            RaiseEvent ErrorMessage(Me, New FtpErrorMessageEventArgs(ex.Message))
        End Try
        Return Nothing
    End Function

    Private Sub CreateFtpWebRequest(ByVal path As String)
        ' The combined address must use the ftp scheme, because another scheme yields a different
        ' request type and this cast throws.
        m_FtpRequest = CType(WebRequest.Create(path), FtpWebRequest)
        m_FtpRequest.Credentials = m_Credential
        ' The control connection closes after each request, so every call logs in again.
        m_FtpRequest.KeepAlive = False
    End Sub

    ''' <summary>
    ''' Récupère la date et l'heure d'un fichier en ftp
    ''' </summary>
    ''' <param name="path"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFileDateTime(ByVal path As String) As Date
        CreateFtpWebRequest(FtpUriUtils.CombineUri(m_BaseAddress, path))
        SetFtpMethod(WebRequestMethods.Ftp.GetDateTimestamp)
        Try
            Dim response As FtpWebResponse = CType(m_FtpRequest.GetResponse(), FtpWebResponse)
            Dim outdatetime As DateTime = response.LastModified
            response.Close()
            Return outdatetime
        Catch ex As Exception
            RaiseEvent ErrorMessage(Me, New FtpErrorMessageEventArgs(ex.Message))
            ' On failure the current local time is returned, which the caller cannot tell apart
            ' from a real timestamp.
            Return Now
        End Try
    End Function

    Private Sub SetFtpMethod(ByVal method As String)
        m_FtpRequest.Method = method
    End Sub

End Class
End Namespace
