Imports System.Windows.Forms
Imports Microsoft.Win32
Imports DorriRia
Imports MelviBex

''' <summary>
''' The licence manager (006) through its own code: key check, trial days, due date, data sources and
''' its two windows. Each test sets the registry values it reads and removes them afterwards.
''' </summary>
<Collection("LicenceRegistry")>
Public Class DorriRiaTests
    Implements IDisposable

    ''' <summary>
    ''' The trial's first-run date lives as a FileTime in this key's ProgId value, as SetTrialStart
    ''' writes it.
    ''' </summary>
    Private Const TrialKey As String = "CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}"
    Private Const LicenceKey As String = "SOFTWARE\SELRILIN\Licence\SELREVEL"
    Private Const OutlookKey As String = "Software\Microsoft\Windows\CurrentVersion\App Paths\OUTLOOK.EXE"
    ''' <summary>
    ''' Read once when the instance is built, before any test changes it, so Dispose can put the
    ''' machine's own value back; it is Nothing when no value exists.
    ''' </summary>
    Private ReadOnly TrialBefore As Object = Registry.GetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", Nothing)

    Public Sub New()
        ' The licence key is removed from both hives, so each test starts without stored data;
        ' False means no error when it is already missing.
        Registry.LocalMachine.DeleteSubKeyTree(LicenceKey, False) ' no LicName, no stored keys
        Registry.CurrentUser.DeleteSubKeyTree(LicenceKey, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.ClassesRoot.DeleteSubKeyTree(TrialKey, False)
        ' The test's trial key is removed first, then the saved first-run date, if any, is written
        ' again from its FileTime number.
        If TrialBefore IsNot Nothing Then SetTrialStart(Date.FromFileTime(CLng(TrialBefore)))
        Registry.LocalMachine.DeleteSubKeyTree(LicenceKey, False)
        Registry.CurrentUser.DeleteSubKeyTree(LicenceKey, False)
    End Sub

    ''' <summary>The first-run date, as the installer records it (FileTime under the CLSID key).</summary>
    Private Shared Sub SetTrialStart(FirstDay As Date)
        ' CreateSubKey opens the key or creates it.
        Using Key = Registry.ClassesRoot.CreateSubKey(TrialKey)
            Key.SetValue("ProgId", FirstDay.ToFileTime())
        End Using
    End Sub

    Private Shared Function ManagerWithKeys(ParamArray Keys() As String) As CsLicenceManager
        Dim Manager As New CsLicenceManager(False, True)
        ' Exactly four keys are read, so fewer throws; the ident stays fixed across tests.
        Manager.PropLicence = New PropLicenceItem With {.Ident = "ABCD 1234 EFGH", .Key_1 = Keys(0), .Key_2 = Keys(1), .Key_3 = Keys(2), .Key_4 = Keys(3)}
        Return Manager
    End Function

    <Fact>
    Public Sub Manager_RefusesAWrongKey_OnceTheTrialIsOver()
        ' Forty days ago is past the thirty-day trial, so wrong keys leave the status Invalid with
        ' no trial days.
        SetTrialStart(Date.Today.AddDays(-40))
        Dim Manager = ManagerWithKeys("WRONGKEY0001", "WRONGKEY0002", "WRONGKEY0003", "WRONGKEY0004")

        Assert.Equal(LicStatus.Invalid, Manager.GetValidLicence())
        Assert.False(Manager.Key_1_Valide)
        Assert.False(Manager.Key_4_Valide)
        Assert.Equal(0, Manager.DayEvaluation)
    End Sub

    <Fact>
    Public Sub Manager_WithoutValidKeys_RunsTheThirtyDayTrial()
        ' Ten days into a thirty-day trial leaves 30 − 10 = 20 days.
        SetTrialStart(Date.Today.AddDays(-10))
        Dim Manager = ManagerWithKeys("", "", "", "")

        Assert.Equal(LicStatus.Essais, Manager.GetValidLicence())
        Assert.Equal(20, Manager.DayEvaluation)
        Assert.Equal(Date.Today.AddDays(-10), Manager.DateFirst)
        ' A running trial counts as a valid licence.
        Assert.True(Manager.IsValidLicence()) ' the trial lets commands run
    End Sub

    ''' <summary>
    ''' The days left are 30 minus the days since the first run: −29 leaves 1 day, −30 leaves 0 and
    ''' ends the trial, and today leaves 30.
    ''' </summary>
    <Theory>
    <InlineData(-29, LicStatus.Essais, 1)>
    <InlineData(-30, LicStatus.Invalid, 0)>
    <InlineData(0, LicStatus.Essais, 30)>
    Public Sub Manager_TrialEndsAfterThirtyDays(StartOffset As Integer, Expected As LicStatus, DaysLeft As Integer)
        SetTrialStart(Date.Today.AddDays(StartOffset))
        Dim Manager = ManagerWithKeys("", "", "", "")

        Assert.Equal(Expected, Manager.GetValidLicence())
        Assert.Equal(DaysLeft, Manager.GetEndOfTrialDays())
    End Sub

    <Fact>
    Public Sub Manager_WithNoFirstRunDate_IsInvalid()
        ' Without a first-run date there is no trial, so the status is Invalid with 0 days.
        Registry.ClassesRoot.DeleteSubKeyTree(TrialKey, False)
        Dim Manager = ManagerWithKeys("", "", "", "")

        Assert.Equal(LicStatus.Invalid, Manager.GetValidLicence())
        Assert.Equal(0, Manager.GetEndOfTrialDays())
    End Sub

    <Fact>
    Public Sub Manager_CountsTheDaysToTheDueDate()
        ' The due date is read when a manager is built, so a new manager is made after each
        ' change.
        CsRegistre.SetEcheanceLicence(Date.Today.AddDays(15))
        Dim Manager As New CsLicenceManager(False, True)
        Assert.Equal(15, Manager.EndOfEcheanceDays)
        Assert.Equal(Date.Today.AddDays(15), Manager.DateEcheance)

        CsRegistre.SetEcheanceLicence(Date.Today.AddDays(-5))
        ' Days to a passed due date stay negative (−5) and are not cut to zero as trial days are.
        Assert.Equal(-5, New CsLicenceManager(False, True).GetEndOfEcheanceDays())
    End Sub

    <Fact>
    Public Sub Manager_WithoutDueDate_TakesTheYear2000()
        Dim Manager As New CsLicenceManager(False, True)

        ' With no due date stored the manager takes 1 January 2000, so the days to it are
        ' negative.
        Assert.Equal(#1/1/2000#, Manager.DateEcheance)
        Assert.True(Manager.EndOfEcheanceDays < 0)
    End Sub

    <Fact>
    Public Sub LicenceServer_Refuses()
        ' The server check is expected to give Nothing for this ident.
        Assert.Null(CsLicenceUtils.GetDataFromServeur("ABCD1234EFGH"))
    End Sub

    <Fact>
    Public Sub Utils_RegistryDataRoundTrip()
        Dim Item As New DataLicenceItem(TypeDataProvenance.Registry) With {
            .Entreprise = "Atelier Durand", .Nom = "Durand", .Prenom = "Anne", .Adresse = "1 rue Haute", .CodePostal = "1000",
            .Ville = "Lausanne", .NoTel = "-", .NoMobile = "-", .SendFrom = "anne@atelier.example", .Ident = "ABCD 1234 EFGH",
            .Key_1 = "K1", .Key_2 = "K2", .Key_3 = "K3", .Key_4 = "K4", .Key_5 = ""}
        ' Nothing is stored yet, since the constructor removed the licence key.
        Assert.Null(CsLicenceUtils.GetDataFromRegistre())
        ' The HKLM key is created so the write goes there and not to HKCU.
        Registry.LocalMachine.CreateSubKey(LicenceKey).Close() ' made by the installer; without it the values go to HKCU

        Assert.True(CsLicenceUtils.WriteDataToRegistre(Item))

        Dim Read = CsLicenceUtils.GetDataFromRegistre()
        Assert.Equal("Atelier Durand", Read.Entreprise)
        Assert.Equal("Lausanne", Read.Ville)
        Assert.Equal("K3", Read.Key_3)
        ' The data read back is marked Registation, not the Registry value it was written with;
        ' the two are compared as integers.
        Assert.Equal(CInt(TypeDataProvenance.Registation), CInt(Read.TypeProvenance))
    End Sub

    <Fact>
    Public Sub Utils_XmlFileRoundTrip()
        Dim File As String = Path.Combine(Path.GetTempPath(), "SSAcLicence-" & Guid.NewGuid().ToString("N") & ".xml")
        ' The row belongs to a DsLicence table and is added to it before it is written, as the
        ' licence window holds its data.
        Dim Table = New DsLicence().TblLicence ' as the licence window holds it
        Dim Row = Table.NewTblLicenceRow()
        Row.Nom = "Durand" : Row.Ville = "Lausanne" : Row.Ident = "ABCD 1234 EFGH" : Row.Key_2 = "K2" : Row.Echeance = #3/31/2027#
        Table.AddTblLicenceRow(Row)
        Try
            CsLicenceUtils.WriteDatasToXmlFile(Row, File)

            Dim Read = CsLicenceUtils.ReadXmlFile(File)
            Assert.Equal("Durand", Read.Nom)
            Assert.Equal("ABCD 1234 EFGH", Read.Ident)
            Assert.Equal("K2", Read.Key_2)
            Assert.Equal(#3/31/2027#, Read.Echeance)
        Finally
            ' The temporary file is removed even when an assertion fails.
            IO.File.Delete(File)
        End Try
    End Sub

    <Fact>
    Public Sub Utils_ConvertCode_StripsSeparators()
        ' Spaces and dashes are dropped and ends trimmed; twelve characters are then grouped in
        ' threes of four, while a shorter code like "ABC" comes back unchanged.
        Assert.Equal("ABCD1234EFGH", CsLicenceUtils.ConvertCode(" ABCD-1234 EFGH "))
        Assert.Equal("ABCD 1234 EFGH", CsLicenceUtils.ConvertCodeWithSpace("ABCD1234EFGH"))
        Assert.Equal("ABC", CsLicenceUtils.ConvertCodeWithSpace("ABC"))
    End Sub

    ' ---- windows (under xvfb) ----

    ''' <summary>Shows a form and closes the message boxes it opens, recording their texts.</summary>
    Private Shared Function ShowWithMessageBoxesClosed(Frm As Form, Messages As List(Of String)) As Timer
        ' Every 50 ms the timer closes any modal box other than the form, recording its caption
        ' and text.
        Dim Closer As New Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each Box In Application.OpenForms.Cast(Of Form)().Where(Function(F) F IsNot Frm AndAlso F.Modal).ToList()
                                        ' The text is taken from the box's private msgbox_text
                                        ' field when its type has one; otherwise ?. gives Nothing
                                        ' and only the caption is recorded.
                                        Dim Text = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Box)
                                        Messages.Add(Box.Text & ": " & CStr(Text))
                                        Box.Close()
                                    Next
                                End Sub
        Closer.Start()
        Frm.Show()
        Application.DoEvents()
        ' The caller disposes the returned timer, which stops it once the window is done.
        Return Closer
    End Function

    Private Shared Function Find(Frm As Form, Name As String) As Control
        ' Single fails when a name is missing or found twice, stricter than taking the first
        ' match.
        Return Frm.Controls.Find(Name, True).Single()
    End Function

    <Fact>
    Public Sub About_ShowsTheTrialStatus()
        SetTrialStart(Date.Today.AddDays(-10))
        Dim Messages As New List(Of String)
        Using About As New CFAbout()
            Using Closer = ShowWithMessageBoxesClosed(About, Messages)
                Assert.Contains("Version d'essais", About.Text)
                ' Ten days into the trial the label reads 20 days left.
                Assert.Equal("Version d'essais ... " & vbCrLf & "Reste 20 jours", Find(About, "LblInfoLicense").Text)
                Assert.StartsWith("Build Version : ", Find(About, "LblBuildVersion").Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Licence_ChecksLive_AndSavesTheHolderData()
        SetTrialStart(Date.Today.AddDays(-10))
        ' The licence XML file is backed up first and restored or removed in the Finally block,
        ' since applying writes to it.
        Dim XmlFile As String = CsLicenceUtils.GetLicenceXmlFile()
        Dim Before As Byte() = If(IO.File.Exists(XmlFile), IO.File.ReadAllBytes(XmlFile), Nothing)
        Dim Messages As New List(Of String)
        Try
            Using Licence As New CFLicence()
                Using Closer = ShowWithMessageBoxesClosed(Licence, Messages)
                    Assert.Equal("Version d'essais... Reste 20 jour(s).", Find(Licence, "LblStatus").Text)

                    ' The trial is moved to 45 days ago, so the refresh button must find it over
                    ' and show the licence as not valid.
                    SetTrialStart(Date.Today.AddDays(-45)) ' the next live check finds the trial over
                    Find(Licence, "ChpNom").Text = "Durand"
                    Find(Licence, "ChpVille").Text = "Lausanne"
                    Find(Licence, "ChpAdresse").Text = "1 rue Haute"
                    Find(Licence, "ChpNoTel").Text = "021 555 12 12"
                    CType(Find(Licence, "BtnActualise"), Button).PerformClick()
                    Assert.Contains("Non Valide", Find(Licence, "LblStatus").Text)

                    ' Applying must report success and store the holder data both in the XML file
                    ' and under HKCU Licence\SELREVEL.
                    CType(Find(Licence, "BtnAppliquer"), Button).PerformClick()
                    Application.DoEvents()
                End Using
            End Using

            Assert.Contains(Messages, Function(M) M.Contains("succès"))
            Assert.Equal("Durand", CsLicenceUtils.ReadXmlFile(XmlFile).Nom)
            Assert.Equal("Lausanne", CsRegistre.GetXRegSZ(RegRootKey.HKEY_CURRENT_USER, "Licence\SELREVEL", "Ville", ""))
            ' A second window must show the address and phone number that were applied.
            Using Reopened As New CFLicence() ' the window reopened shows what was applied
                Using Closer = ShowWithMessageBoxesClosed(Reopened, Messages)
                    Assert.Equal("1 rue Haute", Find(Reopened, "ChpAdresse").Text)
                    Assert.Equal("021 555 12 12", Find(Reopened, "ChpNoTel").Text)
                End Using
            End Using
        Finally
            If Before Is Nothing Then IO.File.Delete(XmlFile) Else IO.File.WriteAllBytes(XmlFile, Before)
        End Try
    End Sub

    <Fact>
    Public Sub Licence_RequestsCodesByMail_ThroughTheMailProgram()
        SetTrialStart(Date.Today.AddDays(-10))
        ' An App Paths entry for OUTLOOK.EXE makes the window see the mail program as installed.
        Registry.LocalMachine.CreateSubKey(OutlookKey).Close() ' the mail program is installed
        Dim Outbox As String = Path.Combine(Path.GetTempPath(), "Outlook", "Outbox")
        ' Files already in the temporary outbox are counted, so the test can check that exactly
        ' one message was added.
        Dim Sent As Integer = If(Directory.Exists(Outbox), Directory.GetFiles(Outbox).Length, 0)
        Dim Messages As New List(Of String)
        Try
            Using Licence As New CFLicence()
                Using Closer = ShowWithMessageBoxesClosed(Licence, Messages)
                    For Each Field In {"ChpNom:Durand", "ChpAdresse:1 rue Haute", "ChpCodePostal:1000", "ChpVille:Lausanne",
                                       "ChpSendFrom:anne@atelier.example", "ChpEmailRequestCode:code.request@licences.example"}
                        Find(Licence, Field.Split(":"c)(0)).Text = Field.Split(":"c)(1)
                    Next
                    ' The private click handler is called by reflection with no sender, as a click
                    ' would run it.
                    GetType(CFLicence).GetMethod("BtnSendEmail_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Licence, {Nothing, EventArgs.Empty})
                    Application.DoEvents()
                End Using
            End Using

            Assert.Contains(Messages, Function(M) M.Contains("bien été envoyée"))
            ' The newest outbox file by write time is taken as the message just sent.
            Dim Mail As String = File.ReadAllText(Directory.GetFiles(Outbox).OrderBy(Function(F) File.GetLastWriteTimeUtc(F)).Last())
            Assert.Equal(Sent + 1, Directory.GetFiles(Outbox).Length)
            Assert.Contains("To: code.request@licences.example", Mail)
            Assert.Contains("Subject: Demande de Code SELREVEL", Mail)
            Assert.Contains("Nom : Durand", Mail)
        Finally
            ' The App Paths entry is removed even when an assertion fails.
            Registry.LocalMachine.DeleteSubKeyTree(OutlookKey, False)
        End Try
    End Sub
End Class
