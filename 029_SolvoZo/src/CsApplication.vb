' Plugs into AutoCAD's load and unload cycle. On load it records its own folder and prints a
' banner, then creates the shared licence manager. It loads the extension DLLs and the menu
' allowed by the licence type and sets a registry flag. It defers the licence check to the first
' idle moment, when a one-shot handler validates the licence and decides from its status and
' remaining days whether to open the about dialog. The shared licence manager is used by that
' handler, by OpenAboutSELREVEL and by the SSABOUT command, and its messages are echoed to the
' command line.
Option Compare Text
Imports System
Imports System.IO
Imports System.Reflection
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports MelviBex
Imports SSAcAppInterop

Public Class CsApplication
    Implements IExtensionApplication


    ''' <summary>
    ''' Filled in by Initialize from the location of the executing assembly; extension DLLs are
    ''' resolved against this folder.
    ''' </summary>
    Private Shared _DirAssembly As String
    Private Shared _FullAssemblyName_Gravity As String

    Public Shared ReadOnly Property DirAssembly() As String
        Get
            Return _DirAssembly
        End Get
    End Property
    Public Shared ReadOnly Property FullAssemblyName_Gravity() As String
        Get
            Return _FullAssemblyName_Gravity
        End Get
    End Property

    ''' <summary>
    ''' WithEvents makes the Handles clause on _AcLicence_MessageEvent attach automatically when
    ''' Initialize assigns this field.
    ''' </summary>
    Private Shared WithEvents _AcLicence As DorriRia.CsLicenceManager
    Public Shared ReadOnly Property AcLicence() As DorriRia.CsLicenceManager
        Get
            Return _AcLicence
        End Get
    End Property

    Public Shared CUR_ACAD_VERSION As String

    Public Sub Initialize() Implements IExtensionApplication.Initialize
        _DirAssembly = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

        ' Taken before the Try so the Catch block can still write its error line to the command
        ' line.
        Dim AcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim acv As System.Version = Application.Version

        AcEd.WriteMessage(vbCrLf & "SSAPPINIT.NET for Autocad Copyright © 2002-2024 SELRILIN SA")
        AcEd.WriteMessage(" (Version " & acv.Major.ToString & "." & acv.Minor.ToString & ")")

' Only AutoCAD runtime exceptions are caught here; exceptions of any other type leave Initialize
' unhandled.
Try
        _AcLicence = New DorriRia.CsLicenceManager(True, False)

        ' Complete and BRIRORENChassis load the full module set, and DCTools loads only the tools
        ' module. Any other licence type loads no extension module.
        Select Case _AcLicence.Type_Licence
            Case TypeLicence.Complete, TypeLicence.BRIRORENChassis
                ExtensionLoader.Load(Path.Combine(_DirAssembly, "SSAcApp24r3.dll"))
                ExtensionLoader.Load(Path.Combine(_DirAssembly, "SylaVo24r3.dll"))
                ExtensionLoader.Load(Path.Combine(_DirAssembly, "SSAcTools24r3.dll"))
                ExtensionLoader.Load(Path.Combine(_DirAssembly, "TellaLia24r3.dll"))
                ExtensionLoader.Load(Path.Combine(_DirAssembly, "SSAcChSol24r3.dll"))
                ExtensionLoader.Load(Path.Combine(_DirAssembly, "SSAcChRad24r3.dll"))
            Case TypeLicence.DCTools
                ExtensionLoader.Load(Path.Combine(_DirAssembly, "SSAcTools24r3.dll"))
        End Select

        ' BRIRORENChassis loads its chassis module after the full set above.
        If _AcLicence.Type_Licence = TypeLicence.BRIRORENChassis Then
            ExtensionLoader.Load(Path.Combine(_DirAssembly, "BRIRORENAcChassis24r3.dll"))
        End If

        ' The licence check runs on the first idle event rather than inside Initialize, so its
        ' dialogs appear only once AutoCAD has finished loading.
        AddHandler Application.Idle, AddressOf Application_Idle

        ' The menu is loaded only when its group is not already present, which avoids loading it
        ' twice when the plugin is reloaded; other licence types load no menu here.
        Select Case _AcLicence.Type_Licence
            Case TypeLicence.Complete, TypeLicence.BRIRORENChassis
                If SSAcInterop.CsAcApplication.IsMenuLoaded("SELREVEL") Then
                Else
                    CsAcCommand.CmdLoadMenus()
                End If
            Case TypeLicence.DCTools
                If SSAcInterop.CsAcApplication.IsMenuLoaded("SSDwgCleanTools") Then
                Else
                    CsAcCommand.CmdLoadMenus()
                End If
        End Select

        ' Sets ShowEvalVersionMsg to True on every load, whatever the licence type.
        MelviBex.CsRegistre.SetXRegBOOL(MelviBex.RegRootKey.HKeyCurrentUser, "Licence\SELREVEL", "ShowEvalVersionMsg", True)

Catch ex As Autodesk.AutoCAD.Runtime.Exception
     AcEd.WriteMessage(vbCrLf & "SSAPPINIT.NET Initialize Modul Error")
     System.Windows.Forms.MessageBox.Show("Erreur lors de l'initialisation du module SSAPPINIT.NET" & vbCrLf & ex.Message, "Initalise le module SSAPPINIT.NET", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
End Try

    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate

    End Sub

    Public Shared Sub OpenAboutSELREVEL()
        Dim acadVer As String
        acadVer = Application.GetSystemVariable("_VERNUM").ToString()
        ' The SIG about form is used only when the licence name is SIG and the type is DCTools;
        ' under Option Compare Text the name comparison ignores case.
        If _AcLicence.LicName = "SIG" And _AcLicence.Type_Licence = TypeLicence.DCTools Then
            Application.ShowModalDialog(New DorriRia.CFAbout_SIG)
        Else
            Application.ShowModalDialog(New DorriRia.CFAbout)
        End If
    End Sub

    Private Sub Application_Idle(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The handler detaches before doing anything, so it runs once per load and the modal
        ' dialogs it opens cannot trigger it again.
        RemoveHandler Application.Idle, AddressOf Application_Idle
        Try
            ' Whether ShowMessageEcheance exists is checked separately from its value, because a
            ' missing key opens the about dialog for the three statuses below regardless of the
            ' day count.
            Dim ExistKey As Boolean = MelviBex.CsRegistre.ExistXValue(MelviBex.RegRootKey.HKeyCurrentUser, "Licence\SELREVEL", "ShowMessageEcheance")
            Dim ShowMsgEcheance As Boolean = MelviBex.CsRegistre.GetXRegBOOL(MelviBex.RegRootKey.HKeyCurrentUser, "Licence\SELREVEL", "ShowMessageEcheance", True)
            _AcLicence.GetValidLicence()
            Select Case _AcLicence.LicenceStatus
                Case DorriRia.LicStatus.EvalValid, DorriRia.LicStatus.LicValid, DorriRia.LicStatus.Unvalid
                    If Not ExistKey Then
                        CsApplication.OpenAboutSELREVEL()
                    Else
                        ' The 3-day branch is reached only when ShowMsgEcheance is False; for
                        ' example, 20 days with reminders off shows nothing, while 2 days shows
                        ' the dialog anyway.
                        Dim Jour As Integer = _AcLicence.GetEndOfEcheanceDays
                        If Jour <= 30 And ShowMsgEcheance Then
                            CsApplication.OpenAboutSELREVEL()
                        ElseIf Jour <= 3 Then
                            CsApplication.OpenAboutSELREVEL()
                        End If
                    End If
                Case DorriRia.LicStatus.LicExpiring
                    ' LicExpiring counts trial days instead of the échéance days used above, with
                    ' the same 30-day and 3-day thresholds.
                    Dim Jour As Integer = _AcLicence.GetEndOfTrialDays
                    If Jour <= 30 And ShowMsgEcheance Then
                        CsApplication.OpenAboutSELREVEL()
                    ElseIf Jour <= 3 Then
                        CsApplication.OpenAboutSELREVEL()
                    End If

                ' Every other status always opens the about dialog.
                Case Else
                    CsApplication.OpenAboutSELREVEL()
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            System.Windows.Forms.MessageBox.Show("Une erreur c'est produite lors de l'initialisation de SELREVEL !." & vbCrLf & ex.Message, "Application_Idle", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    Private Shared Sub _AcLicence_MessageEvent(ByVal sender As Object, ByVal e As DorriRia.LicenceMessageEventArgs) Handles _AcLicence.MessageEvent
        ' Writes each licence message to the command line of whichever document is active when the
        ' event fires.
        Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & e.Message)

    End Sub
End Class
