Imports Microsoft.Win32
Imports MelviBex
Imports Selrevel.WPF.Licence.Manager
Imports Selrevel.WPF.Licence.MVVM
Imports Selrevel.WPF.Licence.Utils

''' <summary>
''' The WPF licence manager (038) as the modules use it: licence data from the registry and the XML
''' file, the key check and the trial. Its key table is hidden data, a blank placeholder here, so no
''' key is ever valid. The windows are WPF and do not run here.
''' </summary>
<Collection("LicenceRegistry")>
Public Class WpfLicenceTests
    Implements IDisposable

    Private Const TrialKey As String = "CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}"
    Private Const LicenceKey As String = "SOFTWARE\SELRILIN\Licence\SELREVEL"
    Private ReadOnly TrialBefore As Object = Registry.GetValue("HKEY_CLASSES_ROOT\" & TrialKey, "ProgId", Nothing)

    Private ReadOnly CultureBefore As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture

    Public Sub New()
        ' The due date is stored and read as the Swiss French short date (dd.MM.yyyy).
        Globalization.CultureInfo.CurrentCulture = New Globalization.CultureInfo("fr-CH")
        Registry.LocalMachine.DeleteSubKeyTree(LicenceKey, False)
        Registry.CurrentUser.DeleteSubKeyTree(LicenceKey, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Globalization.CultureInfo.CurrentCulture = CultureBefore
        Registry.ClassesRoot.DeleteSubKeyTree(TrialKey, False)
        If TrialBefore IsNot Nothing Then SetTrialStart(Date.FromFileTime(CLng(TrialBefore)))
        Registry.LocalMachine.DeleteSubKeyTree(LicenceKey, False)
        Registry.CurrentUser.DeleteSubKeyTree(LicenceKey, False)
    End Sub

    Private Shared Sub SetTrialStart(FirstDay As Date)
        Using Key = Registry.ClassesRoot.CreateSubKey(TrialKey)
            Key.SetValue("ProgId", FirstDay.ToFileTime())
        End Using
    End Sub

    ''' <summary>A licence as the licence window saves it, with keys that were typed wrong.</summary>
    Private Shared Function WrongKeyLicence() As DataLicenceItem
        Return New DataLicenceItem(TypeDataProvenance.Registre, "ABCD1234EFGH") With {
            .Nom = "Durand", .Prenom = "Anne", .Ville = "Lausanne", .SendFrom = "anne@atelier.example",
            .TypeLicence = TypeLicence.SELREVEL, .TypeCodeLicence = TypeCodeLicence.None,
            .Key_1 = "WRNGKEY1WRNG", .Key_2 = "WRNGKEY2WRNG", .Key_3 = "WRNGKEY3WRNG", .Key_4 = "WRNGKEY4WRNG", .Key_5 = ""}
    End Function

    Private Shared Function ManagerOnRegistry() As CsLicenceManager
        Registry.LocalMachine.CreateSubKey(LicenceKey).Close() ' made by the installer
        Assert.True(CsLicenceUtils.WriteDataToRegistre(WrongKeyLicence()))
        Dim Manager As New CsLicenceManager("ABCD1234EFGH", TypeAddin.SELREVEL, TypeLicence.SELREVEL, TypeCodeLicence.None, Date.Today)
        Manager.GetDataLicenceFromRegistre()
        Return Manager
    End Function

    <Fact>
    Public Sub Manager_RefusesAWrongKeyFromTheRegistry_OnceTheTrialIsOver()
        SetTrialStart(Date.Today.AddDays(-60))

        Dim Manager = ManagerOnRegistry()

        Assert.Equal(TypeDataProvenance.Registre, Manager.TypeDataProvenance)
        Assert.Equal("WRNGKEY1WRNG", Manager.DataLicence.Key_1)
        Assert.Equal("Durand", Manager.DataLicence.Nom)
        Assert.False(Manager.Key_1_Valide)
        Assert.Equal(LicStatus.Invalid, Manager.LicenceStatus)
        Assert.Equal(LicStatus.NotValid, Manager.LicenceStatus) ' the name the modules test
        Assert.StartsWith("Licence ", Manager.MsgLicenceStatus)
        Assert.EndsWith(" : la licence n'est pas valide.", Manager.MsgLicenceStatus)
    End Sub

    <Theory>
    <InlineData(-10, LicStatus.Essais, 20)>
    <InlineData(-29, LicStatus.Essais, 1)>
    <InlineData(-30, LicStatus.Invalid, 0)>
    Public Sub Manager_WithAWrongKey_RunsTheThirtyDayTrial(StartOffset As Integer, Expected As LicStatus, DaysLeft As Integer)
        SetTrialStart(Date.Today.AddDays(StartOffset))

        Dim Manager = ManagerOnRegistry()

        Assert.Equal(Expected, Manager.LicenceStatus)
        Assert.Equal(DaysLeft, Manager.DayEvaluation)
    End Sub

    <Fact>
    Public Sub Manager_WithNoLicenceInTheRegistry_KeepsNoStatus()
        Dim Manager As New CsLicenceManager("ABCD1234EFGH", TypeAddin.SELREVEL, TypeLicence.SELREVEL, TypeCodeLicence.None, Date.Today)

        Assert.Null(CsLicenceUtils.GetDataFromRegistre())
        Manager.GetDataLicenceFromRegistre()

        Assert.False(Manager.DataLicenceDetected)
        Assert.Equal(LicStatus.None, Manager.LicenceStatus)
    End Sub

    ''' <summary>As 033's start builds the manager: meeting the blank key table, it computes no ident and no key
    ''' and goes on to the key check and the trial. No key passes: none stored, empty, one character repeated, wrong,
    ''' stored under the holder data or typed into the licence data the window shows; in the trial days the status is
    ''' the trial, after them Invalid, never Valid.</summary>
    <Theory>
    <InlineData(Nothing)>
    <InlineData("")>
    <InlineData("AAAAAAAAAAAA")>
    <InlineData("000000000000")>
    <InlineData("WRNGKEY1WRNG")>
    Public Sub Manager_AsTheModulesBuildIt_RefusesEveryKey(Key As String)
        Using Reg = Registry.LocalMachine.CreateSubKey(LicenceKey) ' the holder data, as setup.sh leaves them
            For i = 1 To 5
                If Key IsNot Nothing Then Reg.SetValue("Key_" & i, Key)
            Next
        End Using
        For Each Days In {-1, -60}
            SetTrialStart(Date.Today.AddDays(Days))
            Dim Expected As LicStatus = If(Days = -1, LicStatus.Essais, LicStatus.Invalid)
            Dim Manager As CsLicenceManager
            Using SelrevelTestData.AnswerBoxes() ' the due date's box, as the start shows it
                Manager = New CsLicenceManager(TypeAddin.AcTools, TypeLicence.SELREVEL, True, False, False, False)
            End Using

            Assert.Equal("", Manager.Ident)
            Assert.Equal(Expected, Manager.LicenceStatus)
            With Manager.DataLicence
                .Key_1 = Key : .Key_2 = Key : .Key_3 = Key : .Key_4 = Key
            End With
            Assert.Equal(Expected, Manager.GetValidLicence())
        Next
    End Sub

    <Fact>
    Public Sub Utils_LicenceXmlFile_RoundTrip()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "suite-lic-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "AcLicence.xml"), "old")
        Try
            Dim Item = WrongKeyLicence()
            Item.LicenceXmlFile = Path.Combine(Folder, "Licence.xml")
            Item.Key_2 = "WRNG-KEY2 WRNG"

            Assert.True(CsLicenceUtils.WriteDatasToXmlFile(Item))

            Assert.False(File.Exists(Path.Combine(Folder, "AcLicence.xml"))) ' the old licence file goes
            Dim Row = CsLicenceUtils.ReadXmlFile(Item.LicenceXmlFile)
            Assert.Equal("Durand", Row.Nom)
            Assert.Equal("WRNGKEY2WRNG", Row.Key_2) ' keys are stored without separators
            Assert.Equal(CInt(TypeLicence.SELREVEL), Row.TypeLicence)
            Assert.Equal("anne@atelier.example", Row.Email)
        Finally
            Directory.Delete(Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub LicenceItem_FlagsAKeyThatDiffersFromTheGeneratedOne()
        Dim Item = WrongKeyLicence()
        Item.KeyGen_1 = "GENERATED001"

        Assert.Equal("La clé n'est pas valide", Item("Key_1"))
        Item.Key_1 = "GENERATED001"
        Assert.Equal("", Item("Key_1"))
        Item.SendFrom = "not an address"
        Assert.Equal("Email : L'adresse e-mail n'est pas valide", Item("SendFrom"))
    End Sub
End Class
