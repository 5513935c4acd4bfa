Imports System.Diagnostics
Imports System.Net.Sockets
Imports MineNor

''' <summary>
''' A local FTP server for the tests: Debian's vsftpd on 127.0.0.1:21, anonymous read-only, serving a
''' folder made here (a setup file and the server's UpdVersionIdent.xml). The fixture starts it and
''' stops the process it started.
''' </summary>
Public Class LocalFtpServer
    Implements IDisposable

    Public Const Address As String = "ftp://127.0.0.1"
    Public Const User As String = "anonymous"
    Public Const Password As String = "tests@suite.example"
    ''' <summary>
    ''' The 8 hexadecimal characters from a new GUID give each fixture instance its own folder, so
    ''' two runs do not share or delete each other's files.
    ''' </summary>
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "suite-ftp-" & Guid.NewGuid().ToString("N").Substring(0, 8))
    ''' <summary>
    ''' 5000 bytes that cycle through 0 to 250. Since 1024 mod 251 is 20, a block written at a
    ''' shifted offset would not match the expected bytes.
    ''' </summary>
    Public ReadOnly SetupBytes As Byte() = Enumerable.Range(0, 5000).Select(Function(i) CByte(i Mod 251)).ToArray()
    Private ReadOnly Server As Process

    Public Sub New()
        ' anon_root points at Root/www, so the FTP path /data/download/SELREVEL resolves to this
        ' folder.
        Directory.CreateDirectory(Path.Combine(Root, "www", "data", "download", "SELREVEL"))
        ' An empty folder is given to the server as secure_chroot_dir.
        Directory.CreateDirectory(Path.Combine(Root, "empty"))
        File.WriteAllBytes(Path.Combine(Root, "www", "data", "download", "SELREVEL", "setup.bin"), SetupBytes)
        Dim Conf As String = Path.Combine(Root, "vsftpd.conf")
        ' The options are joined with line feeds, and the trailing empty string ends the file with
        ' a newline. background=NO keeps the daemon in the started process, so Server is the
        ' process that Dispose kills.
        File.WriteAllText(Conf, String.Join(vbLf, {
            "listen=YES", "listen_ipv6=NO", "listen_address=127.0.0.1", "listen_port=21", "background=NO",
            "anonymous_enable=YES", "local_enable=NO", "no_anon_password=YES", "write_enable=NO",
            "anon_root=" & Path.Combine(Root, "www"), "secure_chroot_dir=" & Path.Combine(Root, "empty"),
            "seccomp_sandbox=NO", "isolate=NO", "isolate_network=NO", "pasv_enable=YES", "pasv_address=127.0.0.1",
            "xferlog_enable=NO", ""}))
        ' With UseShellExecute False, the configuration path goes straight to vsftpd as its only
        ' argument.
        Server = Process.Start(New ProcessStartInfo("vsftpd", Conf) With {.UseShellExecute = False})
        Dim Until As Date = Date.Now.AddSeconds(10)
        Do
            Try
                ' A successful TCP connection means the server is listening; the probe is closed
                ' as the loop exits.
                Using Probe As New TcpClient("127.0.0.1", 21)
                    Exit Do
                End Using
            Catch ex As SocketException
                ' A refused connection is retried every 100 ms. The start fails after 10 s, or at
                ' once if the process has already exited, since no listener can come then.
                If Date.Now > Until OrElse Server.HasExited Then Throw New InvalidOperationException("vsftpd did not start on 127.0.0.1:21", ex)
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill()
        ' Waiting for the exit lets the process release its files before Root is deleted
        ' recursively. That deletion also removes the files the tests download into Root.
        Server.WaitForExit(5000)
        Directory.Delete(Root, True)
    End Sub
End Class

''' <summary>
''' xUnit builds one LocalFtpServer for every class in the "LocalFtp" collection and disposes it
''' after the last of their tests.
''' </summary>
<CollectionDefinition("LocalFtp")>
Public Class LocalFtpCollection
    Implements ICollectionFixture(Of LocalFtpServer)
End Class

<Collection("LocalFtp")>
Public Class MineNorTests
    Private ReadOnly Server As LocalFtpServer
    ''' <summary>
    ''' xUnit constructs the class once per test, so each test gets a fresh client, and handlers or
    ''' settings from one test do not carry into another.
    ''' </summary>
    Private ReadOnly Client As New FtpClient()

    Public Sub New(Server As LocalFtpServer)
        Me.Server = Server
        Client.SetConfiguration(LocalFtpServer.Address, LocalFtpServer.User, LocalFtpServer.Password)
    End Sub

    <Fact>
    Public Sub FtpClient_ListsAFolder_WithFileSizes()
        Dim Entries = Client.GetDirectoryDetails("/data/download/SELREVEL")

        ' The folder holds setup.bin and nothing else, so exactly one entry is expected.
        Dim Setup = Assert.Single(Entries)
        Assert.Equal("setup.bin", Setup.Filename)
        Assert.Equal(DirectoryEntryTypes.File, Setup.Type)
        Assert.Equal(5000L, Setup.FileSize)
        Assert.Contains(Client.GetDirectoryDetails("/data"), Function(E) E.Filename = "download" AndAlso E.Type = DirectoryEntryTypes.Directory)
    End Sub

    <Fact>
    Public Sub FtpClient_FileExists_AndGetFileSize_LookUpTheServer()
        Assert.True(Client.FileExists("/data/download/SELREVEL/setup.bin"))
        Assert.True(Client.FileExists("/data/download/SELREVEL/SETUP.BIN")) ' Option Compare Text in FtpClient
        Assert.False(Client.FileExists("/data/download/SELREVEL/other.bin"))
        Assert.Equal(5000L, Client.GetFileSize("/data/download/SELREVEL/setup.bin"))
        ' A missing file reports size 0 rather than throwing.
        Assert.Equal(0L, Client.GetFileSize("/data/download/SELREVEL/other.bin"))
        Assert.True(Client.DirectoryExists("/data/download"))
    End Sub

    <Fact>
    Public Sub FtpClient_DownloadsAFile_ReportingProgress()
        ' The file is placed under the fixture's Root so Dispose removes it; the GUID keeps names
        ' apart across tests.
        Dim Local As String = Path.Combine(Server.Root, "dl-" & Guid.NewGuid().ToString("N") & ".bin")
        Dim Progress As New List(Of Long)
        Dim Completed As Boolean
        AddHandler Client.Transfert, Sub(s, e) Progress.Add(e.BytesTranferred)
        AddHandler Client.TransfertCompleted, Sub(s, e) Completed = True

        ' In 1024-byte blocks, 5000 bytes arrive as 4 × 1024 + 904, which gives several progress
        ' reports; the last one is the full 5000.
        Assert.True(Client.DownloadFile("/data/download/SELREVEL/setup.bin", Local, 1024))

        Assert.Equal(Server.SetupBytes, File.ReadAllBytes(Local))
        Assert.True(Completed)
        Assert.Equal(5000L, Progress.Last())
        Assert.True(Progress.Count > 1)
    End Sub

    <Fact>
    Public Sub FtpClient_ResumesAPartialDownload()
        Dim Local As String = Path.Combine(Server.Root, "part-" & Guid.NewGuid().ToString("N") & ".bin")
        ' The prefix holds the same bytes as the remote file, so a correct resume yields exactly
        ' SetupBytes.
        File.WriteAllBytes(Local, Server.SetupBytes.Take(2000).ToArray())
        Dim First As Long = -1
        ' Only the first report is kept. A value above 2000 shows the count includes the bytes
        ' already on disk.
        AddHandler Client.Transfert, Sub(s, e) If First < 0 Then First = e.BytesTranferred

        Assert.True(Client.DownloadFile("/data/download/SELREVEL/setup.bin", Local, True))

        Assert.Equal(Server.SetupBytes, File.ReadAllBytes(Local))
        Assert.True(First > 2000, "the first block continues after the 2000 bytes already there")
    End Sub

    <Fact>
    Public Sub FtpClient_DownloadCancelledByTheHandler_ReturnsFalse()
        Dim Local As String = Path.Combine(Server.Root, "cancel-" & Guid.NewGuid().ToString("N") & ".bin")
        ' Cancelling from the first report stops the transfer before the file is complete.
        AddHandler Client.Transfert, Sub(s, e) e.Cancel = True

        Assert.False(Client.DownloadFile("/data/download/SELREVEL/setup.bin", Local, 1024))

        Assert.True(Client.Canceled)
        Assert.True(New FileInfo(Local).Length < 5000)
    End Sub

    <Fact>
    Public Sub FtpClient_ResumeThatCannotResume_KeepsTheLocalFile()
        ' A login error: the listing fails (its message box is closed), so the size is 0; the partial file stays.
        Dim Local As String = Path.Combine(Server.Root, "keep-" & Guid.NewGuid().ToString("N") & ".bin")
        File.WriteAllBytes(Local, Server.SetupBytes.Take(2000).ToArray())
        ' local_enable=NO admits only anonymous logins, so this user name is refused.
        Dim Refused As New FtpClient()
        Refused.SetConfiguration(LocalFtpServer.Address, "durand", LocalFtpServer.Password)
        Using Boxes As New LanvoViaTests.Boxes
            Assert.False(Refused.DownloadFile("/data/download/SELREVEL/setup.bin", Local, True))
            ' Exactly one message box, titled as shown, is expected from the failed login.
            Assert.Equal({"Erreur de connection"}, Boxes.Titles)
        End Using
        Assert.Equal(Server.SetupBytes.Take(2000).ToArray(), File.ReadAllBytes(Local))

        ' IfResumeFailedOverwriteFile False: a local file as long as the remote one is not replaced.
        Dim Mine As Byte() = Enumerable.Repeat(CByte(7), 5000).ToArray()
        File.WriteAllBytes(Local, Mine)
        Client.IfResumeFailedOverwriteFile = False
        ' The local file already has the remote size (5000 bytes), so there is nothing to resume
        ' and, with overwrite off, the call returns False.
        Assert.False(Client.DownloadFile("/data/download/SELREVEL/setup.bin", Local, True))
        Assert.Equal(Mine, File.ReadAllBytes(Local))
    End Sub

    <Fact>
    Public Sub FtpClient_MissingRemoteFile_RaisesErrorMessage_AndReturnsFalse()
        Dim Errors As New List(Of String)
        AddHandler Client.ErrorMessage, Sub(s, e) Errors.Add(e.Message)

        Assert.False(Client.DownloadFile("/data/download/SELREVEL/missing.bin", 0L, Path.Combine(Server.Root, "missing.bin"), False))
        ' The missing file raises ErrorMessage exactly once.
        Assert.Single(Errors)
    End Sub

    <Fact>
    Public Sub FtpConnect_LicenceServer_Refuses()
        Dim Connect As New FtpConnect(FtpConnect.ConnectOptions.ConnectAndDatas, "ABCD1234EFGH")

        Assert.False(Connect.ConnectAndImporteDatas_Status)
        Assert.False(Connect.IdentFound)
        Assert.Null(Connect.IdentRow)
    End Sub

    <Fact>
    Public Sub FtpConnect_FormatIdent_GroupsATwelveCharacterIdent()
        Dim Connect As New FtpConnect(FtpConnect.ConnectOptions.NoConnect)

        ' The 12 characters are split into three groups of 4 around the separator. A 3-character
        ' ident comes back unchanged, and UnFormatIdent drops the separating spaces.
        Assert.Equal("ABCD-1234-EFGH", Connect.FormatIdent("ABCD1234EFGH", "-"))
        Assert.Equal("ABC", Connect.FormatIdent("ABC"))
        Assert.Equal("ABCD1234EFGH", Connect.UnFormatIdent("ABCD 1234 EFGH"))
    End Sub
End Class
