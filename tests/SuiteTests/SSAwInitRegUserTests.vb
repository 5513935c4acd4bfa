Imports System.Diagnostics
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Xml.Linq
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

    ''' <summary>/Unregistre removes the loader that /Install registered.</summary>
    <Fact>
    Public Sub Unregistre_RemovesTheLoaderThatInstallWrote()
        Assert.Equal(0, RunProgram("/Install"))
        Assert.NotNull(UserValue(AcadKey, "Applications\SolvoZo", "LOADER"))

        Assert.Equal(0, RunProgram("/Unregistre"))

        Assert.Null(Registry.CurrentUser.OpenSubKey(AcadKey & "\Applications\SolvoZo"))
    End Sub

    ''' <summary>/Install on a machine whose SSAPPLICATION settings are not the user's clears the machine's
    ''' and keeps the user's.</summary>
    <Fact>
    Public Sub Install_KeepsTheUsersApplicationSettings()
        Const AppKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
        Using Child As New ChildProgram()
            Child.SetRegValue("LocalMachine", AppKey, "DataDir", "string", "C:\SELREVEL\Data")
            Child.SetRegValue("CurrentUser", AppKey, "DataDir", "string", "/home/user/SELREVEL/Data")

            Child.Start(Path.Combine(ProgramDir, "SSAwInitRegUser.exe"), "/Install")
            Assert.True(Child.WaitForExit(), Child.Printed)

            Assert.Equal("/home/user/SELREVEL/Data", Child.RegValue("CurrentUser", AppKey, "DataDir"))
            Assert.Null(Child.RegValue("LocalMachine", AppKey, "DataDir"))
        End Using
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
    Public Sub Start_WithoutArgument_TheTickedVersionGetsItsLoaderAndPaths()
        ' The program started alone, on a registry of its own holding one CAD version without the
        ' loader: its window lists the version unticked; ticked there and Ok, the version gets the
        ' loader activated and the INI's trusted and support paths.
        Using Child As New ChildProgram()
            Child.SetRegValue("LocalMachine", AcadKey, "ProductName", "string", "AutoCAD Test 23.9")
            Directory.CreateDirectory(Child.RegDir("CurrentUser", AcadKey & "\Applications"))
            Child.SetRegValue("CurrentUser", AcadKey & "\Profiles", "", "string", "<<Test>>")
            Child.SetRegValue("CurrentUser", AcadKey & "\Profiles\<<Test>>\Variables", "TRUSTEDPATHS", "string", "C:\Old")
            Child.SetRegValue("CurrentUser", AcadKey & "\Profiles\<<Test>>\General", "ACAD", "string", "C:\Support")

            Child.Start(Path.Combine(ProgramDir, "SSAwInitRegUser.exe"))
            Dim Frm = Child.WaitWindow("Initialise l'utilisateur courant")
            Child.Click(Frm, "^AutoCAD Test 23\.9$")
            Child.Click(Frm, "^Ok$")
            Assert.True(Child.WaitForExit(), Child.Printed)

            Dim Loader As String = AcadKey & "\Applications\SolvoZo"
            Assert.Equal(CStr(CInt(ApplicationLoader.Activate)), Child.RegValue("CurrentUser", Loader, "LOADCTRLS"))
            Assert.Equal(Path.Combine(ProgramDir, "SolvoZo24r3.dll"), Child.RegValue("CurrentUser", Loader, "LOADER"))
            Assert.Equal("C:\Old;C:\SELREVEL", Child.RegValue("CurrentUser", AcadKey & "\Profiles\<<Test>>\Variables", "TRUSTEDPATHS"))
            Assert.Equal("C:\Support;C:\SELREVEL\Support", Child.RegValue("CurrentUser", AcadKey & "\Profiles\<<Test>>\General", "ACAD"))
        End Using
    End Sub

    ''' <summary>A profile whose trusted paths hold a longer path that begins with the INI's, and whose
    ''' support paths hold the INI's in other case: the INI's trusted path is added, its support path
    ''' is not added a second time.</summary>
    <Fact>
    Public Sub ProfilePaths_AreComparedWholeAndIgnoringCase()
        Using k = Registry.CurrentUser.CreateSubKey(AcadKey & "\Profiles\<<Test>>\Variables") : k.SetValue("TRUSTEDPATHS", "C:\SELREVEL\Old") : End Using
        Using k = Registry.CurrentUser.CreateSubKey(AcadKey & "\Profiles\<<Test>>\General") : k.SetValue("ACAD", "c:\selrevel\support") : End Using

        ' What /Install does.
        Dim Reg As New AcadRegistreUtils(True)
        Reg.SetTrustedPaths()
        Reg.SetSupportPaths()

        Assert.Equal("C:\SELREVEL\Old;C:\SELREVEL", UserValue(AcadKey, "Profiles\<<Test>>\Variables", "TRUSTEDPATHS"))
        Assert.Equal("c:\selrevel\support", UserValue(AcadKey, "Profiles\<<Test>>\General", "ACAD"))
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

''' <summary>
''' A program of the suite started from bin as a process under the test's display, with a user and a
''' machine registry of its own (Mono's files under Home, which holds the machine keys of an installed
''' machine); its windows are found by their X names and clicked with xdotool (real pointer events).
''' </summary>
Friend NotInheritable Class ChildProgram
    Implements IDisposable

    Public ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "child-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Output As New Text.StringBuilder()
    Private ReadOnly Before As New HashSet(Of String)
    Private Proc As Process

    Public Sub New()
        SetRegValue("LocalMachine", "SOFTWARE\SELRILIN\Network", "InternetCheckHost", "string", "127.0.0.1")
        Directory.CreateDirectory(RegDir("LocalMachine", "SOFTWARE\SELRILIN\Licence"))
        Directory.CreateDirectory(RegDir("LocalMachine", "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"))
    End Sub

    Public Function RegDir(Hive As String, Key As String) As String
        Dim Root As String = If(Hive = "LocalMachine", Path.Combine(Home, "machine", Hive), Path.Combine(Home, ".mono", "registry", Hive))
        Return Path.Combine(Root, Key.ToLowerInvariant().Replace("\"c, Path.DirectorySeparatorChar))
    End Function

    ''' <summary>Writes a value into the child's registry (Hive LocalMachine or CurrentUser; Type string, int...).</summary>
    Public Sub SetRegValue(Hive As String, Key As String, Name As String, Type As String, Value As String)
        Dim ValuesFile As String = Path.Combine(RegDir(Hive, Key), "values.xml")
        Directory.CreateDirectory(Path.GetDirectoryName(ValuesFile))
        Dim Values As XElement = If(File.Exists(ValuesFile), XElement.Load(ValuesFile), New XElement("values"))
        Values.Add(New XElement("value", New XAttribute("name", Name), New XAttribute("type", Type), Value))
        Values.Save(ValuesFile)
    End Sub

    ''' <summary>A value of the child's registry as its file holds it, Nothing when absent.</summary>
    Public Function RegValue(Hive As String, Key As String, Name As String) As String
        Dim ValuesFile As String = Path.Combine(RegDir(Hive, Key), "values.xml")
        If Not File.Exists(ValuesFile) Then Return Nothing
        Return XElement.Load(ValuesFile).Elements("value").Where(Function(v) CStr(v.Attribute("name")) = Name).Select(Function(v) v.Value).FirstOrDefault()
    End Function

    Public Sub Start(Exe As String, Optional Arg As String = "")
        Before.UnionWith(Windows("-root -children").Select(Function(w) w.Key))
        Dim Psi As New ProcessStartInfo("mono", """" & Exe & """ " & Arg) With {
            .WorkingDirectory = Path.GetDirectoryName(Exe), .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Psi.EnvironmentVariables("HOME") = Home
        Psi.EnvironmentVariables("MONO_REGISTRY_PATH") = Path.Combine(Home, "machine")
        Psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Proc = Process.Start(Psi)
        AddHandler Proc.OutputDataReceived, Sub(s, e) AppendOutput(e.Data)
        AddHandler Proc.ErrorDataReceived, Sub(s, e) AppendOutput(e.Data)
        Proc.BeginOutputReadLine()
        Proc.BeginErrorReadLine()
    End Sub

    Private Sub AppendOutput(Line As String)
        SyncLock Output : Output.AppendLine(Line) : End SyncLock
    End Sub

    ''' <summary>What the program printed so far (stdout and stderr).</summary>
    Public ReadOnly Property Printed As String
        Get
            SyncLock Output : Return Output.ToString() : End SyncLock
        End Get
    End Property

    ''' <summary>The X windows that xwininfo lists with the given options: id and name.</summary>
    Private Shared Function Windows(Options As String) As List(Of KeyValuePair(Of String, String))
        Dim Psi As New ProcessStartInfo("xwininfo", Options) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
            .StandardOutputEncoding = Text.Encoding.GetEncoding("ISO-8859-1")}
        Using P As Process = Process.Start(Psi)
            Dim Listing As String = P.StandardOutput.ReadToEnd()
            P.WaitForExit()
            Return Listing.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries) _
                .Select(Function(l) Text.RegularExpressions.Regex.Match(l, "^\s*(0x[0-9a-f]+) ""(.*)"": ")).Where(Function(m) m.Success) _
                .Select(Function(m) New KeyValuePair(Of String, String)(m.Groups(1).Value, m.Groups(2).Value)).ToList()
        End Using
    End Function

    ''' <summary>Whether the window is mapped and shown (the program has made it visible).</summary>
    Private Shared Function Viewable(Id As String) As Boolean
        Using P As Process = Process.Start(New ProcessStartInfo("xwininfo", "-id " & Id) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim Info As String = P.StandardOutput.ReadToEnd()
            P.WaitForExit()
            Return Info.Contains("IsViewable")
        End Using
    End Function

    ''' <summary>Waits (60 s at most) for a new top-level window of the program whose name matches Pattern; returns its id and name.</summary>
    Public Function WaitWindow(Pattern As String) As KeyValuePair(Of String, String)
        Dim Started As Date = Date.Now
        Do
            Dim Found = Windows("-root -children").FirstOrDefault(Function(w) Not Before.Contains(w.Key) AndAlso Text.RegularExpressions.Regex.IsMatch(w.Value, Pattern))
            If Found.Key IsNot Nothing AndAlso Viewable(Found.Key) Then Return Found
            Assert.False(Proc.HasExited OrElse (Date.Now - Started).TotalSeconds > 60, "No window " & Pattern & ": " & Printed)
            Threading.Thread.Sleep(200)
        Loop
    End Function

    ''' <summary>A mouse click on the control of the window Top whose name matches Pattern.</summary>
    Public Sub Click(Top As KeyValuePair(Of String, String), Pattern As String)
        Dim Ctl = Windows("-tree -id " & Top.Key).First(Function(w) Text.RegularExpressions.Regex.IsMatch(w.Value, Pattern))
        Dim Started As Date = Date.Now
        Do Until Viewable(Ctl.Key) OrElse (Date.Now - Started).TotalSeconds > 20
            Threading.Thread.Sleep(100)
        Loop
        Using P As Process = Process.Start(New ProcessStartInfo("xdotool", "mousemove --window " & Ctl.Key & " 8 8 click 1") With {.UseShellExecute = False})
            P.WaitForExit()
        End Using
        Threading.Thread.Sleep(300)
    End Sub

    ''' <summary>Waits (60 s at most) for the program to end; returns whether it did.</summary>
    Public Function WaitForExit() As Boolean
        Return Proc.WaitForExit(60000)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Proc IsNot Nothing Then
            If Not Proc.HasExited Then Proc.Kill()
            Proc.WaitForExit()
            Proc.Dispose()
        End If
        Directory.Delete(Home, True)
    End Sub
End Class
