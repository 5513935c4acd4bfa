Imports System.Diagnostics
Imports System.Reflection
Imports System.Reflection.Emit
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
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

    ''' <summary>Writes a value into the run's own user registry (Mono's files under HOME), or into Store.</summary>
    Private Sub SetUserValue(Key As String, Name As String, Type As String, Value As String, Optional Store As String = Nothing)
        Dim KeyDir As String = Path.Combine(If(Store, Path.Combine(_dir, "home", ".mono", "registry", "CurrentUser")), Key.ToLowerInvariant().Replace("\"c, Path.DirectorySeparatorChar))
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

    ''' <summary>Runs the host on the start (after the probe) with the given input; returns its output. Start: the start
    ''' and drawing to open instead of the test folder's start; Machine: the run's own machine registry.</summary>
    Private Function RunStart(Input As String, Optional Start As String = Nothing, Optional Machine As String = Nothing) As String
        Dim Psi As New ProcessStartInfo("mono") With {
            .Arguments = """" & Path.Combine(AcHostTests.BinFolder, "AcHost.exe") & """ --echo """ & GetType(SolvoZoHostProbe).Assembly.Location & """ " & If(Start, """" & Path.Combine(_dir, "SolvoZo24r3.dll") & """"),
            .WorkingDirectory = _dir, .UseShellExecute = False,
            .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Psi.EnvironmentVariables("HOME") = Path.Combine(_dir, "home")
        If Machine IsNot Nothing Then Psi.EnvironmentVariables("MONO_REGISTRY_PATH") = Machine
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

    ''' <summary>As a user runs them: setup.sh, the trial date as the installer writes it, the host
    ''' on the start with the modules beside it, commands typed (no data step from the test). 033's start runs to its end
    ''' in the trial; SSLWLENGTH reports the length of a polyline of the drawing, and SSPERCEMENT, its dialog answered Ok,
    ''' places an opening, which the saved drawing holds; SSEDITPERCEMENT on it in the next session saves with Ok.</summary>
    <Fact>
    Public Sub Start_InTheTrial_RunsTheToolsAndTheOpenings()
        Dim Machine As String = Path.Combine(_dir, "machine")
        Dim Setup As New ProcessStartInfo("bash", """" & Path.Combine(Path.GetDirectoryName(AcHostTests.BinFolder), "setup.sh") & """ """ & Path.Combine(_dir, "data") & """") With {.UseShellExecute = False}
        Setup.EnvironmentVariables("HOME") = Path.Combine(_dir, "home")
        Setup.EnvironmentVariables("MONO_REGISTRY_PATH") = Machine
        Using P As Process = Process.Start(Setup)
            Assert.True(P.WaitForExit(120000) AndAlso P.ExitCode = 0)
        End Using
        SetUserValue("CLSID\{E84E32CD-D9AC-4B11-81DD-1A9321CDE8DE}", "ProgId", "string", Date.Today.ToFileTime().ToString(), Path.Combine(Machine, "ClassesRoot"))
        Directory.CreateDirectory(Path.Combine(Machine, "LocalMachine", "software", "selrilin", "selrevel", "ssapplication")) ' as test.sh: the installer's machine keys
        Dim Plan As String = Path.Combine(_dir, "plan.dwg"), Pline As String
        Using Db As New Database(True, True)
            Using Tr = Db.TransactionManager.StartTransaction()
                Dim Pl As New Polyline()
                Pl.AddVertexAt(0, New Point2d(0, 0), 0, 0, 0)
                Pl.AddVertexAt(1, New Point2d(1000, 0), 0, 0, 0)
                Pl.AddVertexAt(2, New Point2d(1000, 500), 0, 0, 0)
                Dim Ms = CType(Tr.GetObject(Db.CurrentSpaceId, OpenMode.ForWrite), BlockTableRecord)
                Ms.AppendEntity(Pl) : Tr.AddNewlyCreatedDBObject(Pl, True)
                Pline = Pl.Handle.ToString()
                Tr.Commit()
            End Using
            Db.SaveAs(Plan, DwgVersion.Current)
        End Using

        Dim Start As String = """" & Path.Combine(AcHostTests.BinFolder, "SolvoZo24r3.dll") & """ """ & Plan & """"
        Dim Output As String = RunStart("SSLWLENGTH" & vbLf & Pline & vbLf & "ZZOKNEXT" & vbLf & "SSPERCEMENT" & vbLf & "2000,300" & vbLf & "0" & vbLf & vbLf & vbLf & "QSAVE" & vbLf, Start, Machine)

        Assert.DoesNotContain("Exception in GarriVia", Output)
        Dim Rest As String = After(Output, "Command: SSLWLENGTH")
        Rest = After(Rest, "Longueur de la Polyligne : 1.5m")
        Rest = After(Rest, "Command: SSPERCEMENT")
        Rest = After(Rest, "[ok Création d'un Percement]")
        Assert.DoesNotContain("; error", Rest)
        Dim Opening As ObjectId
        Using Db As New Database(False, True)
            Db.ReadDwgFile(Plan, FileOpenMode.OpenForReadAndAllShare, True, "")
            Using Tr = Db.TransactionManager.StartTransaction()
                Dim Ms = CType(Tr.GetObject(Db.CurrentSpaceId, OpenMode.ForRead), BlockTableRecord)
                Opening = Ms.Cast(Of ObjectId)().FirstOrDefault(Function(Id) TypeOf Tr.GetObject(Id, OpenMode.ForRead) Is BlockReference AndAlso
                                    CType(Tr.GetObject(Id, OpenMode.ForRead), BlockReference).Name = "SSPERDYN_H")
                Assert.False(Opening.IsNull)
            End Using
        End Using
        ' SSEDITPERCEMENT in a later session (its dialog new), answered Ok.
        Rest = After(RunStart("ZZOKNEXT" & vbLf & "SSEDITPERCEMENT" & vbLf & Opening.Handle.ToString() & vbLf, Start, Machine), "[ok Edition d'un Percement]")
        Assert.DoesNotContain("[closed SetRegSZ", Rest)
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
''' the toolbars; after ZZOKNEXT the next window with an Ok button (BtnOk) is answered with it once it has settled.
''' </summary>
Public Class SolvoZoHostProbe
    Implements IExtensionApplication

    Private Shared Closer As Timer
    Private Shared OkNext As Integer

    Public Sub Initialize() Implements IExtensionApplication.Initialize
        Closer = New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    For Each Frm In Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Modal AndAlso F.Visible).ToList()
                                        Dim Text = Frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(Frm)
                                        Dim Ok = Frm.Controls.Find("BtnOk", True).OfType(Of Button)().FirstOrDefault()
                                        If OkNext > 0 AndAlso Ok IsNot Nothing Then
                                            OkNext += 1
                                            If OkNext < 5 Then Continue For
                                            OkNext = 0
                                            AcStandIn.HostSession.Write(vbLf & "[ok " & Frm.Text & "]" & vbLf)
                                            Frm.BeginInvoke(New Action(AddressOf Ok.PerformClick)) ' after this tick: it answers the boxes the click raises
                                            Continue For
                                        End If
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

    <CommandMethod("ZZOKNEXT")>
    Public Shared Sub OkNextWindow()
        OkNext = 1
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
