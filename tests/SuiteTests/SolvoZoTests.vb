Imports System.Diagnostics
Imports System.Reflection
Imports System.Reflection.Emit
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Runtime
Imports Microsoft.Win32

' The test assembly loaded as a plug-in names its one command class and application, as a plug-in may: else the
' host reads every test class, and their references load the real modules before the start's own.
<Assembly: CommandClass(GetType(SolvoZoHostProbe))>
<Assembly: ExtensionApplication(GetType(SolvoZoHostProbe))>

' 029_SolvoZo, the start: the host program (bin/AcHost.exe) loads SolvoZo24r3.dll as the CAD host
' does. Each test runs it as a process from a folder of its own (the start loads its modules from
' its own folder: here small module files made by the test) with a user registry of its own (HOME),
' and reads its output. The probe below is loaded first: it closes each modal window the run opens.
<Collection("LicenceRegistry")>
Public Class SolvoZoTests
    Implements IDisposable

    Private Const LicenceKey As String = "SOFTWARE\SELRILIN\Licence\SELREVEL"
    Private Shared ReadOnly FullSet As String() = {"SSAcApp24r3", "SylaVo24r3", "SSAcTools24r3", "TellaLia24r3", "SSAcChSol24r3", "SSAcChRad24r3"}
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "solvozo_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _licenceKeyExisted As Boolean

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(_dir, "home"))
        File.Copy(Path.Combine(AcHostTests.BinFolder, "SolvoZo24r3.dll"), Path.Combine(_dir, "SolvoZo24r3.dll"))
        File.WriteAllText(Path.Combine(_dir, "SELREVEL.cuix"),
            "<CustomizationSection MenuGroup=""SELREVEL"">" &
            "<PopMenu Name=""Selrevel""><MenuItem Name=""A propos"" Macro=""^C^CSSABOUT "" /></PopMenu>" &
            "<PopMenu Name=""Outils""><MenuItem Name=""Menu"" Macro=""^C^CSSMENU "" /></PopMenu>" &
            "<Toolbar Name=""SELREVEL"" Visible=""false""><Button Name=""A propos"" Macro=""^C^CSSABOUT "" /></Toolbar>" &
            "</CustomizationSection>")
        ' the holder data stand in the registry, without keys (as setup.sh leaves them)
        _licenceKeyExisted = Registry.LocalMachine.OpenSubKey(LicenceKey) IsNot Nothing
        Registry.LocalMachine.CreateSubKey(LicenceKey).Close()
        ' the support folder (menu) is the test folder
        SetUserValue("SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION", "AppSupportLocal", "string", _dir)
        SetUserValue("SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION", "CkLocal", "int", "1")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _licenceKeyExisted Then Registry.LocalMachine.DeleteSubKeyTree(LicenceKey, False)
        Directory.Delete(_dir, True)
    End Sub

    ''' <summary>Writes a value into the run's own user registry (Mono's files under HOME).</summary>
    Private Sub SetUserValue(Key As String, Name As String, Type As String, Value As String)
        Dim KeyDir As String = Path.Combine(_dir, "home", ".mono", "registry", "CurrentUser", Key.ToLowerInvariant().Replace("\"c, Path.DirectorySeparatorChar))
        Directory.CreateDirectory(KeyDir)
        Dim ValuesFile As String = Path.Combine(KeyDir, "values.xml")
        Dim Values As XElement = If(File.Exists(ValuesFile), XElement.Load(ValuesFile), New XElement("values"))
        Values.Add(New XElement("value", New XAttribute("name", Name), New XAttribute("type", Type), Value))
        Values.Save(ValuesFile)
    End Sub

    Private Function UserRegistryText() As String
        Return String.Join(vbLf, Directory.GetFiles(Path.Combine(_dir, "home", ".mono", "registry"), "values.xml", SearchOption.AllDirectories).Select(Function(F) File.ReadAllText(F)))
    End Function

    ''' <summary>Writes a module the start loads by file name: an extension application that reports its start.</summary>
    Private Sub WriteModule(Name As String)
        Dim Asm = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName(Name), AssemblyBuilderAccess.Save, _dir)
        Dim AppType = Asm.DefineDynamicModule(Name, Name & ".dll").DefineType(Name & ".App", TypeAttributes.Public, GetType(Object), {GetType(IExtensionApplication)})
        AppType.DefineDefaultConstructor(MethodAttributes.Public)
        For Each Member In {"Initialize", "Terminate"}
            Dim Il = AppType.DefineMethod(Member, MethodAttributes.Public Or MethodAttributes.Virtual Or MethodAttributes.Final Or MethodAttributes.HideBySig Or MethodAttributes.NewSlot, GetType(Void), Type.EmptyTypes).GetILGenerator()
            If Member = "Initialize" Then
                Il.Emit(OpCodes.Ldstr, vbLf & "[module " & Name & " started]")
                Il.Emit(OpCodes.Call, GetType(Console).GetMethod("Write", {GetType(String)}))
            End If
            Il.Emit(OpCodes.Ret)
        Next
        AppType.CreateType()
        Asm.Save(Name & ".dll")
    End Sub

    ''' <summary>Runs the host on the start (after the probe) with the given input; returns its output.</summary>
    Private Function RunStart(Input As String) As String
        Dim Psi As New ProcessStartInfo("mono") With {
            .Arguments = """" & Path.Combine(AcHostTests.BinFolder, "AcHost.exe") & """ --echo """ & GetType(SolvoZoHostProbe).Assembly.Location & """ """ & Path.Combine(_dir, "SolvoZo24r3.dll") & """",
            .WorkingDirectory = _dir, .UseShellExecute = False,
            .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Psi.EnvironmentVariables("HOME") = Path.Combine(_dir, "home")
        Psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Psi.EnvironmentVariables("ACHOST_TRACE") = "1"
        Using P As Process = Process.Start(Psi)
            Dim Errors = P.StandardError.ReadToEndAsync()
            Dim Output = P.StandardOutput.ReadToEndAsync()
            P.StandardInput.Write(Input)
            P.StandardInput.Close()
            Dim Ended As Boolean = P.WaitForExit(120000)
            If Not Ended Then P.Kill()
            Assert.True(Ended, "the host did not end: " & Output.Result)
            Return Output.Result & Errors.Result
        End Using
    End Function

    Private Shared Function After(Output As String, Marker As String) As String
        Dim At As Integer = Output.IndexOf(Marker)
        Assert.True(At >= 0, "missing """ & Marker & """ in: " & Output)
        Return Output.Substring(At + Marker.Length)
    End Function

    ' ---- the start ----

    <Fact>
    Public Sub Start_LoadsTheModulesPresent_AndReportsTheMissingOne()
        For Each Name In FullSet
            WriteModule(Name)
        Next
        SetUserValue("SOFTWARE\SELRILIN\Licence\SELREVEL", "TypeLicence", "int", "10") ' BRIRORENChassis: the full set, then the chassis module
        Dim Output As String = RunStart("")

        Dim Rest As String = Output
        For Each Name In FullSet
            Rest = After(Rest, "[module " & Name & " started]")
        Next
        Assert.Contains("BRIRORENAcChassis24r3.dll", Rest)  ' no source: the host reports it missing
        Assert.DoesNotContain("Charge le menu", Output)    ' the start stops there
    End Sub

    <Fact>
    Public Sub Start_LoadsTheMenu_AndChecksTheLicenceAtTheFirstIdle()
        For Each Name In FullSet
            WriteModule(Name)
        Next
        Dim Output As String = RunStart("")   ' licence type by default: 2, the full set

        Dim Rest As String = After(Output, "[module SSAcChRad24r3 started]")
        Rest = After(Rest, "Charge le menu SELREVEL")
        Rest = After(Rest, "GetValidLicence")             ' at the first Idle
        Assert.Contains("[dialog ", Rest)           ' no opt-out stored: the About dialog opens
        Assert.Contains("ShowEvalVersionMsg", UserRegistryText())
    End Sub

    <Theory>
    <InlineData(60, False)>
    <InlineData(2, True)>
    Public Sub Start_OptedOut_ShowsTheAboutDialogOnlyNearTheDueDate(DaysLeft As Integer, Shown As Boolean)
        WriteModule("SSAcTools24r3")
        SetUserValue("SOFTWARE\SELRILIN\Licence\SELREVEL", "TypeLicence", "int", "4") ' DCTools: the tools module only
        SetUserValue("SOFTWARE\SELRILIN\Licence\SELREVEL", "ShowMessageEcheance", "int", "0")
        SetUserValue("SOFTWARE\SELRILIN\Licence\SELREVEL", "RentLicenceExpire", "string", Date.Today.AddDays(DaysLeft).ToShortDateString())
        Dim Output As String = RunStart("")

        Dim Rest As String = After(After(Output, "[module SSAcTools24r3 started]"), "GetValidLicence")
        Assert.Equal(Shown, Rest.Contains("[dialog "))
    End Sub

    ' ---- the commands ----

    <Fact>
    Public Sub SSMENU_ReloadsTheMenu_WhenTheUserSaysYes()
        For Each Name In FullSet
            WriteModule(Name)
        Next
        Dim Output As String = RunStart("SSMENU" & vbLf & "ZZHOSTSTATE" & vbLf)

        Dim Rest As String = After(Output, "Command: SSMENU")
        Rest = After(Rest, "Voulez-vous recharger le menu SELREVEL")   ' answered Yes by the probe
        Rest = After(Rest, "Décharge le groupe de menu SELREVEL")
        Rest = After(Rest, "Charge le groupe de menu " & Path.Combine(_dir, "SELREVEL.cuix"))
        Assert.Contains("menubar: Outils|Selrevel", Rest)
    End Sub

    <Fact>
    Public Sub SSMENUGROUP_PutsTheGroupPopupsAtTheEnd_AndSSTOOLBARS_ShowsItsToolbars()
        For Each Name In FullSet
            WriteModule(Name)
        Next
        Dim Output As String = RunStart("ZZHOSTSTATE" & vbLf & "SSMENUGROUP" & vbLf & "SSTOOLBARS" & vbLf & "Selrevel" & vbLf & "Oui" & vbLf & "ZZHOSTSTATE" & vbLf)

        Dim Rest As String = After(Output, "Command: ZZHOSTSTATE")
        Assert.Contains("menubar: Outils|Selrevel", Rest)          ' the start inserts them from the end
        Assert.Contains("toolbar SELREVEL/SELREVEL: hidden", Rest)
        Rest = After(Rest, "Command: SSMENUGROUP")
        Rest = After(Rest, "Command: ZZHOSTSTATE")
        Assert.Contains("menubar: Selrevel|Outils", Rest)
        Assert.Contains("toolbar SELREVEL/SELREVEL: visible", Rest)
        Assert.DoesNotContain("; error", Output)
    End Sub

    <Fact>
    Public Sub SSABOUT_OpensTheAboutDialog()
        For Each Name In FullSet
            WriteModule(Name)
        Next
        Dim Output As String = RunStart("SSABOUT" & vbLf)

        Dim Rest As String = After(Output, "Command: SSABOUT")
        Rest = After(Rest, "[dialog ")
        Assert.Contains("[closed ", Rest)           ' the probe closed it: it was open
        Assert.DoesNotContain("; error", Rest)
    End Sub
End Class

''' <summary>
''' Test plug-in, loaded into the host before the start: closes each modal window the run opens
''' (a message box answered Yes, or OK) and prints its text; ZZHOSTSTATE prints the menu bar and
''' the toolbars.
''' </summary>
Public Class SolvoZoHostProbe
    Implements IExtensionApplication

    Private Shared Closer As Timer

    Public Sub Initialize() Implements IExtensionApplication.Initialize
        Closer = New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    For Each Frm In Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Modal AndAlso F.Visible).ToList()
                                        Dim Text = Frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(Frm)
                                        AcStandIn.HostSession.Write(vbLf & "[closed " & Frm.Text & If(Text Is Nothing, "", ": " & CStr(Text)) & "]" & vbLf)
                                        If Text Is Nothing Then
                                            Frm.Close()
                                        Else
                                            Frm.DialogResult = If(Frm.Controls.OfType(Of Button)().Any(Function(B) B.Text.Replace("&", "") = "Yes"), DialogResult.Yes, DialogResult.OK)
                                        End If
                                    Next
                                End Sub
        Closer.Start()
    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate
        Closer.Stop()
    End Sub

    <CommandMethod("ZZHOSTSTATE")>
    Public Shared Sub PrintState()
        Dim App = CType(Autodesk.AutoCAD.ApplicationServices.Application.AcadApplication, AcadApplication)
        AcStandIn.HostSession.Write(vbLf & "menubar: " & String.Join("|", App.MenuBar.Cast(Of AcadPopupMenu)().Select(Function(P) P.Name)) & vbLf)
        For Each Group As AcadMenuGroup In App.MenuGroups
            For Each Bar As AcadToolbar In Group.Toolbars
                AcStandIn.HostSession.Write("toolbar " & Group.Name & "/" & Bar.Name & ": " & If(Bar.Visible, "visible", "hidden") & vbLf)
            Next
        Next
    End Sub
End Class
