Imports Microsoft.Win32
Imports MelviBex
Imports Selrevel.Win.FtpUtils

''' <summary>
''' The updater (037): its search for an update reads the server's version file through FtpUtils
''' (036) with the settings the registry gives, then checks the workstation's ident, due date and
''' update right. Run against the local FTP server (vsftpd on 127.0.0.1). The window is WPF and does
''' not run here.
''' </summary>
<Collection("LocalFtp")>
Public Class WpfFtpUpdateTests
    Implements IDisposable

    Private Const FtpKey As String = "SOFTWARE\SELRILIN\SELREVEL\ADMIN\FTP"
    Private Const GestionKey As String = "SOFTWARE\SELRILIN\SELREVEL\FTPGESTION"
    ''' <summary>
    ''' The LocalFtp collection fixture supplies the running server; its root is where the files the
    ''' FTP server serves are written.
    ''' </summary>
    Private ReadOnly Server As LocalFtpServer
    Private ReadOnly Manager As String

    Public Sub New(Server As LocalFtpServer)
        Me.Server = Server
        ' This is the folder the tests publish into. Below it is registered as /data/Manager/, so
        ' the download only finds the file if the FTP path resolves under Server.Root's www
        ' folder.
        Manager = Path.Combine(Server.Root, "www", "data", "Manager")
        Directory.CreateDirectory(Manager)
        ' The settings go under HKLM, where FtpUtils reads them (see the registry test below).
        ' Dispose deletes both subtrees whole.
        Using Key = Registry.LocalMachine.CreateSubKey(FtpKey)
            Key.SetValue("FtpHost", "127.0.0.1")
            Key.SetValue("FtpUser", LocalFtpServer.User)
            Key.SetValue("FtpPass", LocalFtpServer.Password)
        End Using
        Using Key = Registry.LocalMachine.CreateSubKey(GestionKey)
            Key.SetValue("FtpPathManager", "/data/Manager/")
            Key.SetValue("FtpXmlFileVersion", "UpdVersionIdent.xml")
        End Using
    End Sub

    ''' <summary>
    ''' xUnit disposes after every test, so removing the version file here leaves the server without
    ''' one for a test that publishes none.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.LocalMachine.DeleteSubKeyTree(FtpKey, False)
        Registry.LocalMachine.DeleteSubKeyTree(GestionKey, False)
        If File.Exists(Path.Combine(Manager, "UpdVersionIdent.xml")) Then File.Delete(Path.Combine(Manager, "UpdVersionIdent.xml"))
    End Sub

    ''' <summary>The server's version file: one workstation, its due date and update right, one update.</summary>
    Private Sub PublishVersionFile(DueDate As Date, UpdateRight As Boolean)
        ' One row in each of the three tables, all joined by the spaced ident "ABCD 1234 EFGH".
        ' This is the layout the search expects in the downloaded file.
        Dim Ds As New MineNor.DsVersionIdents
        Dim Ident = Ds.TblIdent.NewRow()
        Ident("Ident") = "ABCD 1234 EFGH" : Ident("Name") = "Durand" : Ident("TypeLicence") = CInt(TypeLicence.SELREVEL)
        Ident("Echéance") = DueDate : Ident("Update") = UpdateRight
        Ds.TblIdent.Rows.Add(Ident)
        Dim Codes = Ds.TblCodes.NewRow()
        Codes("Ident") = "ABCD 1234 EFGH" : Codes("Key_1") = "SERVERKEY001"
        Ds.TblCodes.Rows.Add(Codes)
        Dim Update = Ds.TblUpdate.NewRow()
        ' TypeLicence is stored as its Integer value, the same number the Select filter in the
        ' first test builds, so that filter matches this row.
        Update("TypeLicence") = CInt(TypeLicence.SELREVEL) : Update("AddinVersion") = "2025" : Update("CurrentVersion") = "2025.12.00"
        Update("UpdateVersion") = "2025.13.00" : Update("FileName") = "setup.bin" : Update("PathName") = "x64"
        Ds.TblUpdate.Rows.Add(Update)
        Ds.WriteXml(Path.Combine(Manager, "UpdVersionIdent.xml"))
    End Sub

    <Fact>
    Public Sub Search_DownloadsTheVersionFile_AndFindsTheWorkstation()
        PublishVersionFile(Date.Today.AddMonths(6), True)
        Dim Utils As New FtpUtils()

        ' GetResult blocks on the task and rethrows its exception unwrapped rather than as an
        ' AggregateException; the missing-file test relies on that.
        Assert.True(Utils.DownloadFtpDatasAsync().GetAwaiter().GetResult())

        Assert.True(File.Exists(Path.Combine(Utils.TempPath, "UpdVersionIdent.xml")))
        Assert.True(Utils.IsIdentFound("ABCD1234EFGH")) ' the compact ident, found in its spaced form
        Assert.Equal("Durand", Utils.IdentRow.Name)
        Assert.Equal("SERVERKEY001", Utils.CodesRow.Key_1)
        Assert.True(Utils.IdentRow.Update)
        ' Passing True with a date six months ahead is valid; with yesterday's date (the overdue
        ' test) it is not.
        Assert.True(CsDateConverter.DateValide(Utils.IdentRow.Echéance, True)) ' the updater's due-date check
        Dim Row = Assert.Single(Utils.DsVersionIdents.TblUpdate.Select("TypeLicence=" & CInt(TypeLicence.SELREVEL)))
        Assert.Equal("2025.13.00", Row("UpdateVersion"))
    End Sub

    <Fact>
    Public Sub Search_AnUnknownWorkstation_IsNotFound()
        PublishVersionFile(Date.Today.AddMonths(6), True)
        ' The ident given to the constructor is the one InitDatas looks for after the download.
        ' InitDatas still returns True when the file loads but the ident is absent.
        Dim Utils As New FtpUtils("ZZZZ9999ZZZZ")

        Assert.True(Utils.InitDatas().GetAwaiter().GetResult())

        Assert.False(Utils.IdentFound)
        Assert.Null(Utils.IdentRow)
    End Sub

    <Fact>
    Public Sub Search_AnOverdueLicence_HasNoUpdateRight()
        PublishVersionFile(Date.Today.AddDays(-1), False)
        Dim Utils As New FtpUtils()
        ' The sync download is not asserted here; the spaced ident is looked up directly
        ' afterwards.
        Utils.DownloadFtpDatasSync()

        Assert.True(Utils.IsIdentFound("ABCD 1234 EFGH"))
        Assert.False(Utils.IdentRow.Update)
        Assert.False(CsDateConverter.DateValide(Utils.IdentRow.Echéance, True))
    End Sub

    <Fact>
    Public Sub Search_WithoutAVersionFileOnTheServer_Fails()
        Dim Utils As New FtpUtils()

        ' No file was published, so the async download throws FileNotFoundException, while
        ' InitDatas reports the same case as False.
        Assert.Throws(Of FileNotFoundException)(Sub() Utils.DownloadFtpDatasAsync().GetAwaiter().GetResult())
        Assert.False(Utils.InitDatas().GetAwaiter().GetResult()) ' the updater's start then has no data
    End Sub

    <Fact>
    Public Sub Search_AMalformedVersionFile_Fails()
        ' The truncated XML downloads fine but cannot be loaded.
        File.WriteAllText(Path.Combine(Manager, "UpdVersionIdent.xml"), "<DsVersionIdents><TblIdent><Ident>ABCD 1234 EFGH</Ident>") ' cut short

        Using Boxes As New LanvoViaTests.Boxes
            ' The sync path shows the load error in a single box titled Erreur and returns False
            ' instead of throwing.
            Assert.False(New FtpUtils().DownloadFtpDatasSync())
            Assert.Equal({"Erreur"}, Boxes.Titles) ' the load's error
        End Using
    End Sub

    <Fact>
    Public Sub Updater_TakesItsServerSettingsFromTheRegistry()
        ' The constructor reads host, user, path and file name from the two keys the test
        ' constructor wrote.
        Dim Utils As New FtpUtils("ABCD1234EFGH") ' as the updater's start (InitFtpClient) makes it

        Assert.Equal("127.0.0.1", Utils.FtpHost)
        Assert.Equal(LocalFtpServer.User, Utils.FtpUser)
        Assert.Equal("/data/Manager/", Utils.FtpPath)
        Assert.Equal("UpdVersionIdent.xml", Utils.XmlFileVersion)
        ' TempPath is the system temp folder's SELREVEL sub-folder, with a trailing backslash; the
        ' version file lands there.
        Assert.Equal(Path.Combine(Path.GetTempPath(), "SELREVEL") & "\", Utils.TempPath)

        Registry.LocalMachine.DeleteSubKeyTree(FtpKey, False)
        Assert.Equal("ftp.example", New FtpUtils().FtpHost) ' no server is named in the code: a placeholder
    End Sub

    <Fact>
    Public Sub Updater_Texts_LoadFromItsResources()
        Assert.Equal("Contrôle et récup version...", Selrevel.WPF.FtpUpdate.Resources.Resources.BtnDwn_Status_CtrlVersion)
    End Sub
End Class
