Option Compare Text

Imports MelviBex
Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports MelviBex.CsTools
Imports MelviBex.CsRegistre
Imports MelviBex.CsZip
Imports MelviBex.CsCript

Namespace MineNor
''' <summary>
''' Holds one FTP listing request to the licence server. On demand it downloads the identifier XML
''' into a typed dataset and looks up the current Ident there. Results are kept in fields that
''' callers read back through the read-only properties below.
''' </summary>
Public Class FtpConnect
    Private m_FtpBaseAdresse As String
    Private m_FtpPath As String
    Private m_FtpUser As String
    Private m_FtpPass As String

    ''' <summary>
    ''' m_FtpRequest is created once in InitFtpConnection and reused by Connection and
    ''' ConnectAndImporteDatas. m_WebResp keeps the response from the last Connection call, and its
    ''' stream is later read for the directory listing.
    ''' </summary>
    Private m_Credential As NetworkCredential
    Private m_FtpRequest As FtpWebRequest
    Private m_WebResp As FtpWebResponse

    Private m_Connected As Boolean
    Private m_ConnectionEstablished As Boolean
    ''' <summary>
    ''' m_FileLicenceFound, m_IdentFound and m_CodesFound are only ever set to True and never reset,
    ''' so a reused instance keeps earlier results.
    ''' </summary>
    Private m_FileLicenceFound As Boolean
    Private m_Ident As String
    Private m_IdentFound As Boolean
    Private m_IdentForCriteria As String
    Private m_IdentFormated As Boolean
    Private m_Email As String
    Private m_TypeLicence As TypeLicence
    Private m_TypeCodeLicence As TypeCodeLicence
    ''' <summary>
    ''' Keeps the default Date value until a found Ident row supplies its due date.
    ''' </summary>
    Private m_Echeance As Date = Nothing
    ''' <summary>
    ''' Stays Success unless a WebException caught in ConnectAndImporteDatas or GetDirectoryDetails
    ''' records its Status here.
    ''' </summary>
    Private m_ErrorWebStatus As WebExceptionStatus
    Private m_ExistUpdVersionIdent As Boolean

    ''' <summary>
    ''' Created by the parameterless constructor and by the ConnectAndDatas option; the other
    ''' constructor branches leave it Nothing.
    ''' </summary>
    Private m_FtpDsVersionIdents As DsVersionIdents
    Private m_IdentRow As DsVersionIdents.TblIdentRow
    Private m_CodesRows() As DsVersionIdents.TblCodesRow
    Private m_CurrentCodesRow As DsVersionIdents.TblCodesRow
    Private m_UpdateRow As DsVersionIdents.TblUpdateRow
    Private m_ClientsRow As DsVersionIdents.TblClientsRow
    Private m_CodesFound As Boolean

    ''' <summary>
    ''' Holds the return value of ConnectAndImporteDatas when a constructor ran it.
    ''' </summary>
    Private m_ConnectAndImporteDatas As Boolean

    ''' <summary>
    ''' Progress text raised at each stage; messages raised inside New reach no handler, because
    ''' none can be attached before the constructor returns.
    ''' </summary>
    Public Event Message As EventHandler(Of FtpStatusMessageEventArgs)
#Region "Constructeurs"
    ''' <summary>
    ''' Prepares the request and an empty dataset without contacting the server.
    ''' </summary>
    Public Sub New()
        InitFtpConnection()
        m_FtpDsVersionIdents = New DsVersionIdents()
    End Sub
    ''' <summary>
    ''' FTP_Licence has the same value as Connect, so both select the same constructor branch.
    ''' </summary>
    Enum ConnectOptions
        <System.ComponentModel.Description("Ne pas ce connecter au serveur FTP")> NoConnect
        <System.ComponentModel.Description("Connection au serveur FTP")> Connect
        <System.ComponentModel.Description("Connection au serveur FTP et Importe les Datas ")> ConnectAndDatas
        FTP_Licence = Connect
    End Enum
    ''' <summary>
    ''' NoConnect only initialises fields. Connect runs Connection without keep-alive.
    ''' ConnectAndDatas keeps the control connection alive and runs the full import, but with no
    ''' Ident set the lookup step is skipped.
    ''' </summary>
    Public Sub New(ConnectOptions As ConnectOptions)
        InitFtpConnection()

        Select Case ConnectOptions
            Case ConnectOptions.NoConnect
                m_Connected = False
            Case ConnectOptions.Connect
                m_Connected = Connection(False)
            Case ConnectOptions.ConnectAndDatas
                m_FtpDsVersionIdents = New DsVersionIdents
                m_ConnectAndImporteDatas = ConnectAndImporteDatas(True)
        End Select
    End Sub
    ''' <summary>
    ''' m_Ident is assigned before connecting because ConnectAndImporteDatas reads it to decide
    ''' whether to download and search.
    ''' </summary>
    Public Sub New(ConnectOptions As ConnectOptions, Ident As String)
        m_Ident = Ident
        InitFtpConnection()

        Select Case ConnectOptions
            Case ConnectOptions.NoConnect
                m_Connected = False
            Case ConnectOptions.Connect
                m_Connected = Connection(False)
            Case ConnectOptions.ConnectAndDatas
                m_FtpDsVersionIdents = New DsVersionIdents
                m_ConnectAndImporteDatas = ConnectAndImporteDatas(True)
        End Select
    End Sub
#End Region


#Region "Déclaration des propriétés"

    Public ReadOnly Property FtpBaseAdresse As String
        Get
            Return Me.m_FtpBaseAdresse
        End Get
    End Property

    Public ReadOnly Property FtpPath() As String
        Get
            Return Me.m_FtpPath
        End Get
    End Property

    Public ReadOnly Property FtpUser() As String
        Get
            Return Me.m_FtpUser
        End Get
    End Property

    Public ReadOnly Property FtpPass() As String
        Get
            Return Me.m_FtpPass
        End Get
    End Property

    Public ReadOnly Property Credential As NetworkCredential
        Get
            Return m_Credential
        End Get
    End Property
    Public ReadOnly Property WebResp() As FtpWebResponse
        Get
            Return Me.m_WebResp
        End Get
    End Property

    Public ReadOnly Property ErrorWebStatus As WebExceptionStatus
        Get
            Return Me.m_ErrorWebStatus
        End Get
    End Property

    Public ReadOnly Property ExistUpdVersionIdent As Boolean
        Get
            Return m_ExistUpdVersionIdent
        End Get
    End Property

    Public ReadOnly Property Connected As Boolean
        Get
            Return Me.m_Connected
        End Get
    End Property

    Public ReadOnly Property IdentFound As Boolean
        Get
            Return Me.m_IdentFound
        End Get
    End Property

    Public Property Ident As String
        Get
            Return Me.m_Ident
        End Get
        Set(value As String)
            Me.m_Ident = value
        End Set
    End Property

    Public ReadOnly Property FtpDsVersionIdents As DsVersionIdents
        Get
            Return Me.m_FtpDsVersionIdents
        End Get
    End Property

    Public ReadOnly Property IdentRow As DsVersionIdents.TblIdentRow
        Get
            Return Me.m_IdentRow
        End Get
    End Property

    Public ReadOnly Property CodesRows() As DsVersionIdents.TblCodesRow()
        Get
            Return Me.m_CodesRows
        End Get
    End Property

    Public ReadOnly Property UpdateRow As DsVersionIdents.TblUpdateRow
        Get
            Return Me.m_UpdateRow
        End Get
    End Property

    Public ReadOnly Property ClientsRow As DsVersionIdents.TblClientsRow
        Get
            Return Me.m_ClientsRow
        End Get
    End Property

    Public ReadOnly Property IdentForCriteria As String
        Get
            Return Me.m_IdentForCriteria
        End Get
    End Property

    Public ReadOnly Property IdentFormated As Boolean
        Get
            Return Me.m_IdentFormated
        End Get
    End Property

    Public ReadOnly Property CurrentCodesRow As DsVersionIdents.TblCodesRow
        Get
            Return Me.m_CurrentCodesRow
        End Get
    End Property

    Public ReadOnly Property ConnectionEstablished As Boolean
        Get
            Return Me.m_ConnectionEstablished
        End Get
    End Property

    Public ReadOnly Property FileLicenceFound As Boolean
        Get
            Return Me.m_FileLicenceFound
        End Get
    End Property

    Public ReadOnly Property CodesFound As Boolean
        Get
            Return Me.m_CodesFound
        End Get
    End Property

    Public ReadOnly Property ConnectAndImporteDatas_Status As Boolean
        Get
            Return Me.m_ConnectAndImporteDatas
        End Get
    End Property

    Public Property TypeLicence() As TypeLicence
        Get
            Return Me.m_TypeLicence
        End Get
        Set(ByVal value As TypeLicence)
            Me.m_TypeLicence = value
        End Set
    End Property

    Public Property TypeCodeLicence() As TypeCodeLicence
        Get
            Return Me.m_TypeCodeLicence
        End Get
        Set(ByVal value As TypeCodeLicence)
            Me.m_TypeCodeLicence = value
        End Set
    End Property

    Public Property Echeance() As Date
        Get
            Return Me.m_Echeance
        End Get
        Set(ByVal value As Date)
            Me.m_Echeance = value
        End Set
    End Property

    Public Property Email As String
        Get
            Return Me.m_Email
        End Get
        Set(value As String)
            Me.m_Email = value
        End Set
    End Property
#End Region


#Region "Méthodes"

    ''' <summary>
    ''' Order matters: the credential must exist before CreateFtpWebRequest copies it into the
    ''' request. The target is the root of the base address because m_FtpPath is empty.
    ''' </summary>
    Private Sub InitFtpConnection()
        m_FtpBaseAdresse = FtpDeclare.DEF_FTP_BASEADRESSE_SELREVEL
        m_FtpPath = ""
        m_FtpUser = FtpDeclare.DEF_FTP_USER
        m_FtpPass = FtpDeclare.DEF_FTP_PASS
        m_Credential = New NetworkCredential(m_FtpUser, m_FtpPass)
        m_ErrorWebStatus = WebExceptionStatus.Success
        CreateFtpWebRequest(FtpUriUtils.CombineUri(m_FtpBaseAdresse, "/"))
    End Sub

    ''' <summary>
    ''' The listing method makes a successful response report OpeningData, which is the status
    ''' Connection and ConnectAndImporteDatas test.
    ''' </summary>
    Private Sub CreateFtpWebRequest(ByVal path As String)
        m_FtpRequest = DirectCast(WebRequest.Create(path), FtpWebRequest)
        m_FtpRequest.Credentials = m_Credential
        m_FtpRequest.Method = WebRequestMethods.Ftp.ListDirectoryDetails
    End Sub

    ''' <summary>
    ''' Returns True only when the listing response status is OpeningData. Any other status returns
    ''' the default False, and any exception is caught and also gives False. The response is kept in
    ''' m_WebResp and its data stream is not read here.
    ''' </summary>
    Public Function Connection(ByVal KeepAlive As Boolean) As Boolean
        m_FtpRequest.KeepAlive = KeepAlive
        RaiseEvent Message(Me, New FtpStatusMessageEventArgs("Connection au serveur de licence..."))

        Try
            m_WebResp = DirectCast(m_FtpRequest.GetResponse(), FtpWebResponse)

            If m_WebResp.StatusCode = FtpStatusCode.OpeningData Then
                RaiseEvent Message(Me, New FtpStatusMessageEventArgs("Serveur de licence connecté..."))
                Connection = True
            Else
                RaiseEvent Message(Me, New FtpStatusMessageEventArgs("Serveur de licence non connecté..."))
            End If
        Catch e As Exception
            RaiseEvent Message(Me, New FtpStatusMessageEventArgs("Serveur de licence Erreur..."))
            Connection = False
        End Try

    End Function

    ''' <summary>
    ''' True means the connection succeeded and no WebException escaped, even when the file or Ident
    ''' is missing; callers must check FileLicenceFound, IdentFound and CodesFound. False means
    ''' Connection failed or a WebException occurred, and its status goes to ErrorWebStatus.
    ''' Exceptions of other types, such as the one DownloadFile throws, are not caught here.
    ''' </summary>
    Public Function ConnectAndImporteDatas(ByVal KeepAlive As Boolean) As Boolean

        If Me.Connection(KeepAlive) Then

            Try
                Dim response As FtpWebResponse = DirectCast(m_FtpRequest.GetResponse(), FtpWebResponse)

                m_ConnectionEstablished = response.StatusCode = FtpStatusCode.OpeningData

                If m_ConnectionEstablished Then
                    Dim ResponseStream As Stream

                    RaiseEvent Message(Me, New FtpStatusMessageEventArgs("Connexion établie..."))
                    ' GetDirectoryDetails closes both this stream and the response passed with it,
                    ' so neither can be used afterwards.
                    ResponseStream = m_WebResp.GetResponseStream()
                    Dim iList As List(Of EntryInfo)
                    iList = GetDirectoryDetails(response, ResponseStream)
                    Dim comparer As New EntryComparer()
                    iList.Sort(0, iList.Count, comparer)


                    ' The file name is read from the CURRENT_USER registry value
                    ' FtpXmlFileVersion, defaulting to UpdVersionIdent.xml, and is matched
                    ' case-insensitively because of Option Compare Text. The check only gates the
                    ' download; DownloadFile fetches a fixed name.
                    If FtpFileExist(iList, GetRegSZ(RegRootKey.CURRENT_USER, "SSAPPLICATION", "FtpXmlFileVersion", "UpdVersionIdent.xml", False)) Then
                        m_FileLicenceFound = True
                        RaiseEvent Message(Me, New FtpStatusMessageEventArgs("Fichier Licence trouvé ..."))

                        ' Under VB string comparison Nothing equals String.Empty, so a Nothing
                        ' Ident also skips the download and the lookup.
                        If m_Ident <> String.Empty Then
                            m_ExistUpdVersionIdent = True

                            Dim iMemStr As IO.MemoryStream = DownloadFile()

                            If Not iMemStr Is Nothing Then

                                ' CopyTo leaves the position at the end of the stream, so it must
                                ' be rewound or ReadXml would find nothing to read.
                                iMemStr.Position = 0
                                FtpDsVersionIdents.ReadXml(iMemStr)

                                If FtpDsVersionIdents.TblIdent.Rows.Count > 0 Then

                                    'Recherche de l'Ident
                                    Dim Criteria As String = "Ident='" & FormatIdent(m_Ident, " ").Replace("'", "''") & "'"
                                    Dim rowsIdent() As DsVersionIdents.TblIdentRow = FtpDsVersionIdents.TblIdent.Select(Criteria)

                                    If rowsIdent.Length > 0 Then
                                        m_IdentRow = rowsIdent(0)
                                        ' Records the form that matched so that TblCodes is
                                        ' queried with the same text.
                                        m_IdentForCriteria = FormatIdent(m_Ident, " ")
                                        m_IdentFormated = True
                                        m_IdentFound = True
                                        ' m_Ident is replaced by the spelling stored in the file.
                                        m_Ident = rowsIdent(0).Ident
                                        m_TypeLicence = rowsIdent(0).TypeLicence
                                        m_TypeCodeLicence = rowsIdent(0).TypeCodeLicence
                                        m_Echeance = rowsIdent(0).Echéance
                                        m_Email = rowsIdent(0).Email

                                    End If

                                    'si ident toujours pas trouvé, on cherche le format xxxxxxxxxxxx
                                    If Not m_IdentFound Then

                                        ' The second pass strips spaces and dashes. Example:
                                        ' ABCD-1234-5678 has 14 characters, so FormatIdent
                                        ' returned it unchanged and the first pass missed it; here
                                        ' it becomes ABCD12345678, and m_IdentFormated False
                                        ' records the compact form.
                                        Dim iIdent As String = m_Ident.Replace(" ", "")
                                        iIdent = iIdent.Replace("-", "")
                                        'Recherche de l'Ident format xxxxxxxxxxxx

                                        rowsIdent = TryCast(FtpDsVersionIdents.TblIdent.Select("Ident='" + iIdent.Replace("'", "''") + "'"), DsVersionIdents.TblIdentRow())

                                        If rowsIdent.Length > 0 Then
                                            m_IdentRow = rowsIdent(0)
                                            m_IdentForCriteria = iIdent
                                            m_IdentFormated = False
                                            m_IdentFound = True
                                            m_Ident = rowsIdent(0).Ident
                                            m_TypeLicence = rowsIdent(0).TypeLicence
                                            m_TypeCodeLicence = rowsIdent(0).TypeCodeLicence
                                            m_Echeance = rowsIdent(0).Echéance
                                            m_Email = rowsIdent(0).Email

                                        End If

                                    End If

                                    If m_IdentFound Then

                                        RaiseEvent Message(Me, New FtpStatusMessageEventArgs("Ident trouvé..."))

                                        'récupération de la ligne Codes pour l'ident
                                        m_CodesRows = FtpDsVersionIdents.TblCodes.Select("Ident='" & m_IdentForCriteria.Replace("'", "''") & "'")
                                        m_CurrentCodesRow = m_CodesRows(0)

                                        m_CodesFound = Not m_CodesRows Is Nothing

                                    Else
                                        RaiseEvent Message(Me, New FtpStatusMessageEventArgs("Ident non trouvé..."))
                                    End If

                                Else
                                    ' An empty TblIdent is reported both as an event and as a
                                    ' modal box, which blocks the calling thread until the user
                                    ' dismisses it.
                                    Dim iMsgError As String = "Le Fichier UpdVersionIdent.xml ne contient aucune valeur !."
                                    RaiseEvent Message(Me, New FtpStatusMessageEventArgs(iMsgError))
                                    MessageBox.Show(iMsgError, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End If

                            End If

                        Else
                            RaiseEvent Message(Me, New FtpStatusMessageEventArgs("StatusMessage"))
                        End If

                    End If

                End If
                ' This line is reached whenever no WebException was thrown, including when the
                ' file or Ident was not found.
                ConnectAndImporteDatas = True

            Catch e As WebException
                m_ErrorWebStatus = e.Status
            End Try

        End If

    End Function

    ''' <summary>
    ''' Splits a 12-character Ident into three groups of four joined by LitteralChar; Nothing or any
    ''' other length is returned unchanged. Example: ABCD12345678 with a dash gives ABCD-1234-5678.
    ''' </summary>
    Function FormatIdent(Indent As String, Optional LitteralChar As String = " ") As String
        Dim oIndent As String = Indent
        If Indent IsNot Nothing AndAlso Indent.Length = 12 Then
            Dim p1 As String = Indent.Substring(0, 4)
            Dim p2 As String = Indent.Substring(4, 4)
            Dim p3 As String = Indent.Substring(8, 4)

            oIndent = p1 + LitteralChar + p2 + LitteralChar + p3
        End If
        Return oIndent
    End Function

    ''' <summary>
    ''' Only a 14-character input is stripped of spaces and dashes, so ABCD 1234 5678 becomes
    ''' ABCD12345678. Other lengths are returned unchanged, and any exception is swallowed.
    ''' </summary>
    Function UnFormatIdent(Indent As String) As String
        Dim tmpIdent As String = Indent
        Try
            If Not Indent Is Nothing Then
                If Indent.Length() = 14 Then
                    tmpIdent = Indent.Replace(" ", "")
                    tmpIdent = tmpIdent.Replace("-", "")
                End If
            End If
        Catch ex As Exception

        End Try

        Return tmpIdent
    End Function

    ''' <summary>
    ''' Reads the listing with a single ReadBytes call, so anything beyond the buffer size is cut
    ''' off. The bytes are decoded with Encoding.Default and each line is parsed against the root
    ''' path. On a WebException the status is recorded and the list built so far is returned.
    ''' </summary>
    Public Function GetDirectoryDetails(ByVal WebResp As FtpWebResponse, ByVal ResponseStream As Stream) As List(Of EntryInfo)

        Dim iList As New List(Of EntryInfo)
        Dim path As String = "/"

        Try
            Dim reader As New BinaryReader(ResponseStream)
            ' The upper bound 262143 gives 262144 bytes. The array only sets the requested count
            ' and is replaced by the ReadBytes result, which may be shorter.
            Dim buffer As Byte() = New Byte(262143) {}

            buffer = reader.ReadBytes(buffer.Length)

            ' CRLF is first collapsed to CR so each line break yields one split point, and
            ' splitting on both CR and LF also covers bare LF. Example: a CRLF b becomes a CR b
            ' and splits into a and b, with no empty item between them.
            Dim strList As New List(Of String)(System.Text.Encoding.Default.GetString(buffer).Replace(vbCrLf, ControlChars.Cr).Split(ControlChars.CrLf.ToCharArray()))
            reader.Close()
            ResponseStream.Close()
            ResponseStream.Dispose()
            WebResp.Close()

            For Each item In strList
                iList.Add(FtpUriUtils.ParseEntry(item, path))
                ' Entries that ParseEntry returns as a File with an empty name are dropped, so
                ' they can never match a file name.
                If iList(iList.Count() - 1).Filename() = "" AndAlso iList(iList.Count() - 1).Type() = EntryType.File Then
                    iList.RemoveAt(iList.Count() - 1)
                End If
            Next

        Catch e As WebException
            m_ErrorWebStatus = e.Status
        End Try

        GetDirectoryDetails = iList

    End Function

    ''' <summary>
    ''' True if any File entry's name equals FileName, compared case-insensitively under Option
    ''' Compare Text; directories are ignored. An empty list or no match returns the default False.
    ''' </summary>
    Private Function FtpFileExist(iList As List(Of EntryInfo), FileName As String) As Boolean
        For Each item In iList
            If item.Type = EntryType.File AndAlso item.Filename = FileName Then
                FtpFileExist = True
            End If
        Next
    End Function

    ''' <summary>
    ''' Uses its own download request for UpdVersionIdent.xml under the base address, in passive
    ''' binary mode without SSL, and buffers the whole file in memory with the position left at the
    ''' end. A WebException is rethrown as a plain Exception carrying the server's status
    ''' description.
    ''' </summary>
    Private Function DownloadFile() As MemoryStream

        Dim iMemStr As New MemoryStream

        Try
            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(FtpUriUtils.CombineUri(m_FtpBaseAdresse, "/UpdVersionIdent.xml")), FtpWebRequest)
            request.Method = WebRequestMethods.Ftp.DownloadFile
            request.Credentials = Me.m_Credential
            request.UsePassive = True
            request.UseBinary = True
            request.EnableSsl = False

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)

            Dim sourceStream As Stream = response.GetResponseStream()

            sourceStream.CopyTo(iMemStr)
        Catch e As WebException
            iMemStr = Nothing
            Throw New Exception(TryCast(e.Response, FtpWebResponse).StatusDescription)
        End Try
        Return iMemStr
    End Function
#End Region

    ''' <summary>
    ''' Raises Message once with fixed text, so a caller can check that its handler is wired up.
    ''' </summary>
    Sub TestWithEvents()
        RaiseEvent Message(Me, New FtpStatusMessageEventArgs("TestWithEvents"))

    End Sub

End Class
End Namespace
