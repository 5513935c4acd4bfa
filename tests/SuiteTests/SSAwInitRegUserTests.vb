Imports System.Diagnostics
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports SSAwInitRegUser

''' <summary>
''' 002_SSAwInitRegUser on fake CAD product keys in the (Mono) registry, with an InstallSettings.ini
''' beside the program (the folder of MelviBex.dll, CsFileFolder.GetAppPath): the test folder for the
''' program started as a process, the runner's shadow copy for the classes used here.
''' </summary>
Public Class SSAwInitRegUserTests
    Implements IDisposable

    Private Const AcadKey As String = "SOFTWARE\Autodesk\AutoCAD\R23.9\ACAD-9001:409"
    Private Const NewAcadKey As String = "SOFTWARE\Autodesk\AutoCAD\R25.9\ACAD-9101:409"
    Private Const NamelessKey As String = "SOFTWARE\Autodesk\AutoCAD\R23.8\ACAD-9002:409"
    Private ReadOnly AppDir As String = Path.GetDirectoryName(GetType(MelviBex.CsRegistre).Assembly.Location)
    Private ReadOnly ProgramDir As String = Path.GetDirectoryName(New Uri(GetType(MelviBex.CsRegistre).Assembly.CodeBase).LocalPath)
    Private ReadOnly IniFiles As String() = {Path.Combine(AppDir, "InstallSettings.ini"), Path.Combine(ProgramDir, "InstallSettings.ini")}

    Public Sub New()
        Dispose()
        AddProduct(AcadKey, "AutoCAD Test 23.9")
        AddProduct(NewAcadKey, "AutoCAD Test 25.9")
        Using k = Registry.CurrentUser.CreateSubKey(AcadKey & "\Applications\SylaVo") : k.SetValue("LOADCTRLS", 2) : End Using
        For Each IniFile In IniFiles
            File.WriteAllLines(IniFile, {"[InstallVersion]", "InstallKeys=" & AcadKey,
                                         "[TRUSTEDPATHS]", "Paths=C:\SELREVEL", "[SUPPORTPATHS]", "Paths=C:\SELREVEL\Support"})
        Next
    End Sub

    Private Shared Sub AddProduct(Key As String, ProductName As String)
        Using k = Registry.LocalMachine.CreateSubKey(Key) : If ProductName IsNot Nothing Then k.SetValue("ProductName", ProductName)
        End Using
        Using k = Registry.CurrentUser.CreateSubKey(Key & "\Applications") : End Using
        Using k = Registry.CurrentUser.CreateSubKey(Key & "\Profiles") : k.SetValue("", "<<Test>>") : End Using
        Using k = Registry.CurrentUser.CreateSubKey(Key & "\Profiles\<<Test>>\Variables") : k.SetValue("TRUSTEDPATHS", "C:\Old") : End Using
        Using k = Registry.CurrentUser.CreateSubKey(Key & "\Profiles\<<Test>>\General") : k.SetValue("ACAD", "C:\Support") : End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Key In {AcadKey, NewAcadKey, NamelessKey}
            Dim Version As String = Key.Substring(0, Key.LastIndexOf("\"c))
            Registry.LocalMachine.DeleteSubKeyTree(Version, False)
            Registry.CurrentUser.DeleteSubKeyTree(Version, False)
        Next
        For Each IniFile In IniFiles : File.Delete(IniFile) : Next
    End Sub

    Private Function RunProgram(Arg As String) As Integer
        Dim Exe As String = Path.Combine(ProgramDir, "SSAwInitRegUser.exe")
        Dim Psi As ProcessStartInfo = If(Type.GetType("Mono.Runtime") IsNot Nothing,
                                         New ProcessStartInfo("mono", """" & Exe & """ " & Arg), New ProcessStartInfo(Exe, Arg))
        Psi.UseShellExecute = False
        Psi.RedirectStandardError = True
        Using P As Process = Process.Start(Psi)
            Dim Errors As String = P.StandardError.ReadToEnd()
            If Not P.WaitForExit(60000) Then P.Kill() : Return -1
            If P.ExitCode <> 0 Then Console.Error.WriteLine(Errors)
            Return P.ExitCode
        End Using
    End Function

    Private Shared Function UserValue(Key As String, SubKey As String, Name As String) As Object
        Using k = Registry.CurrentUser.OpenSubKey(Key & "\" & SubKey)
            Return If(k Is Nothing, Nothing, k.GetValue(Name))
        End Using
    End Function

    <Fact>
    Public Sub Install_WritesTheLoaderAndPathsForEachInstallKey()
        Assert.Equal(0, RunProgram("/Install"))

        Assert.Equal(Path.Combine(ProgramDir, "SolvoZo24r3.dll"), UserValue(AcadKey, "Applications\SolvoZo", "LOADER"))
        Assert.Equal(2, UserValue(AcadKey, "Applications\SolvoZo", "LOADCTRLS"))
        Assert.Equal(1, UserValue(AcadKey, "Applications\SolvoZo", "MANAGED"))
        Assert.Null(Registry.CurrentUser.OpenSubKey(AcadKey & "\Applications\SylaVo"))
        Assert.Equal("C:\Old;C:\SELREVEL", UserValue(AcadKey, "Profiles\<<Test>>\Variables", "TRUSTEDPATHS"))
        Assert.Equal("C:\Support;C:\SELREVEL\Support", UserValue(AcadKey, "Profiles\<<Test>>\General", "ACAD"))
        ' A product not named in InstallKeys gets no loader.
        Assert.Null(Registry.CurrentUser.OpenSubKey(NewAcadKey & "\Applications\SolvoZo"))
    End Sub

    <Fact>
    Public Sub Unregistre_ShowsItsProgressAndLeavesTheLoader()
        Using k = Registry.CurrentUser.CreateSubKey(AcadKey & "\Applications\SolvoZo") : k.SetValue("LOADCTRLS", 2) : End Using

        Assert.Equal(0, RunProgram("/Unregistre"))

        Assert.Equal(2, UserValue(AcadKey, "Applications\SolvoZo", "LOADCTRLS"))
    End Sub

    <Fact>
    Public Sub Window_UncheckedVersionGetsItsLoaderUnactivated()
        Using k = Registry.CurrentUser.CreateSubKey(AcadKey & "\Applications\SolvoZo") : k.SetValue("LOADCTRLS", 2) : End Using

        Using Frm As New InitRegistryUser()
            Frm.Show()
            Dim Boxes = Frm.Controls.Find("PanelListAc", True)(0).Controls.OfType(Of CheckBox)().ToList()
            Dim Ck As CheckBox = Boxes.Single(Function(c) String.Equals(CStr(c.Tag), AcadKey, StringComparison.OrdinalIgnoreCase))
            Dim CkNew As CheckBox = Boxes.Single(Function(c) String.Equals(CStr(c.Tag), NewAcadKey, StringComparison.OrdinalIgnoreCase))
            Assert.Equal("AutoCAD Test 23.9", Ck.Text)
            Assert.True(Ck.Checked)
            Assert.True(Ck.Enabled)
            ' Release 25 and later are listed but can't be chosen.
            Assert.Equal("AutoCAD Test 25.9 (non supporté)", CkNew.Text)
            Assert.False(CkNew.Enabled)

            Ck.Checked = False
            CType(Frm.Controls.Find("BtnOk", True)(0), Button).PerformClick()
        End Using

        Assert.Equal(CInt(ApplicationLoader.Unactivate), UserValue(AcadKey, "Applications\SolvoZo", "LOADCTRLS"))
        Assert.Equal("C:\Old;C:\SELREVEL", UserValue(AcadKey, "Profiles\<<Test>>\Variables", "TRUSTEDPATHS"))
    End Sub

    <Fact>
    Public Sub ProductNames_StayAlignedWithTheKeysWhenOneHasNoName()
        AddProduct(NamelessKey, Nothing)

        Dim Reg As New AcadRegistreUtils(False)

        Assert.Equal(Reg.RegACAD.Count, Reg.RegProductName.Count)
        Dim Index As Integer = Reg.RegACAD.FindIndex(Function(k) String.Equals(k, AcadKey, StringComparison.OrdinalIgnoreCase))
        Assert.Equal("AutoCAD Test 23.9", Reg.RegProductName(Index))
    End Sub

End Class
