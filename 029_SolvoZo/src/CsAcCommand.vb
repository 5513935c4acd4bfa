' Provides the AutoCAD commands SSMENU, SSMENUGROUP, SSTOOLBARS and SSABOUT. The menu commands
' pick a menu name and a menu group name from the current user's registry according to the licence
' type. SSMENU loads the menu from the support folder and shows it as a popup, while SSMENUGROUP
' only adds the group. SSTOOLBARS asks for a toolbar set and a visibility choice and applies it.
' SSABOUT opens the about dialog through CsApplication, which relies on the licence manager
' created there at load time.
Option Compare Text
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices
Imports MelviBex
Imports SSAcAppInterop


Public Class CsAcCommand


    <Autodesk.AutoCAD.Runtime.CommandMethod("SSMENU")> _
    Public Shared Sub CmdLoadMenus()


        Dim RegMenuName As String = String.Empty
        Dim RegMenuGroupeName As String = String.Empty
        ' Gratuit, Eval and SIG leave both names empty, and those empty strings still reach
        ' LoadMenu below; Complete and BRIRORENChassis share the SELREVEL entries and DCTools uses
        ' the SSDwgCleanTools entries.
        Select Case CsRegistre.GetTypeLicence
            Case TypeLicence.Gratuit, TypeLicence.Eval
            Case TypeLicence.SIG
            Case TypeLicence.Complete, TypeLicence.BRIRORENChassis
                RegMenuName = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSAPPLICATION", "SELREVEL_MenuName", "SELREVEL", False)
                RegMenuGroupeName = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSAPPLICATION", "SELREVEL_MenuGroupeName", "SELREVEL", False)
            Case TypeLicence.DCTools
                RegMenuName = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSAPPLICATION", "DwgCleanTools_MenuName", "SSDwgCleanTools", False)
                RegMenuGroupeName = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSAPPLICATION", "DwgCleanTools_MenuGroupeName", "SSDwgCleanTools", False)

        End Select

        ' The popup is shown only when LoadMenu reports success, so a failed load never tries to
        ' display a menu group that is not there.
        If CsAcMenu.LoadMenu(RegMenuName, RegMenuGroupeName, CsFileFolder.GetRacineSupportFolderPath) Then

            SSAcInterop.CsAcApplication.PopupMenu(RegMenuGroupeName)
        End If


    End Sub

    ''' <summary>
    ''' Chooses the names by licence exactly as SSMENU does, but only registers the menu group and
    ''' neither loads a menu file nor shows a popup.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSMENUGROUP")> _
    Public Shared Sub CmdMenugroupe()

        Dim RegMenuName As String = String.Empty
        Dim RegMenuGroupeName As String = String.Empty
        Select Case CsRegistre.GetTypeLicence
            Case TypeLicence.Gratuit, TypeLicence.Eval
            Case TypeLicence.SIG
            Case TypeLicence.Complete, TypeLicence.BRIRORENChassis
                RegMenuName = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSAPPLICATION", "SELREVEL_MenuName", "SELREVEL", False)
                RegMenuGroupeName = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSAPPLICATION", "SELREVEL_MenuGroupeName", "SELREVEL", False)
            Case TypeLicence.DCTools
                RegMenuName = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSAPPLICATION", "DwgCleanTools_MenuName", "SSDwgCleanTools", False)
                RegMenuGroupeName = CsRegistre.GetRegSZ(RegRootKey.HKeyCurrentUser, "SSAPPLICATION", "DwgCleanTools_MenuGroupeName", "SSDwgCleanTools", False)

        End Select

        SSAcInterop.CsAcApplication.AddMenuGroup(RegMenuGroupeName)


    End Sub

    <Autodesk.AutoCAD.Runtime.CommandMethod("SSTOOLBARS")> _
    Public Shared Sub CmdInitToolBar()

        ' Needs an active document, because both prompts go through that document's editor.
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acEd As Editor = acDoc.Editor

        ' Define the options popped up to the keywords 
        Dim promptNameOpts As New PromptKeywordOptions("")
        Dim VisibleOpts As New PromptKeywordOptions("")

        ' Set the normal user input options 
        With promptNameOpts
            .Message = "" & vbCrLf & "Contrôle la visibilité des barres d'outils du menu"                 ' The options popped as the user input prompt 
            .Keywords.Add("Selrevel")                       ' Add the keywords to the collection 
            .Keywords.Add("selrevelEunet")
            .Keywords.Add("Tous")
            .Keywords.Default = "Tous"
            ' With AllowNone off, Enter alone is not accepted; the user must type a keyword or
            ' rely on the Tous default.
            .AllowNone = False                                      ' Prevent the user from pressing Enter 
        End With

        With VisibleOpts
            .Message = "" & vbCrLf & "Visibles"
            .Keywords.Add("Oui")
            .Keywords.Add("Non")
            .Keywords.Default = "Oui"
            .AllowNone = False

        End With
        ' Prompt for the user input  and get the result 
        Dim resultName As PromptResult = acEd.GetKeywords(promptNameOpts)
        Dim BtoolbarOn As Boolean
        Dim BisCancel As Boolean
        ' If the first prompt is cancelled, the visibility prompt is skipped and BisCancel stays
        ' False, so the early exit below is not taken.
        If resultName.Status <> PromptStatus.Cancel Then
            Dim resultVisible As PromptResult = acEd.GetKeywords(VisibleOpts)
            Select Case resultVisible.Status
                Case PromptStatus.Cancel
                    BisCancel = True
                ' Any status other than OK or Cancel leaves BtoolbarOn at its initial False, so
                ' the chosen toolbars are then hidden.
                Case PromptStatus.[Error]
                Case PromptStatus.Keyword
                Case PromptStatus.None
                Case PromptStatus.OK
                    Dim strKeyword As String = resultVisible.StringResult
                    ' Option Compare Text makes this match case-insensitive, so "oui" and "OUI"
                    ' both count as Oui.
                    Select Case strKeyword
                        Case "Oui"
                            BtoolbarOn = True
                        Case "Non"
                            BtoolbarOn = False
                    End Select
                Case Else
            End Select
        End If
        If BisCancel Then Exit Sub

        ' Process based on what the user selected 
        Select Case resultName.StringResult
            Case "Selrevel"
                SSAcInterop.CsAcApplication.SetToolBars("SELREVEL", BtoolbarOn)
            Case "selrevelEunet"
                SSAcInterop.CsAcApplication.SetToolBars("SSCVSEUNET", BtoolbarOn)
            Case "Tous"
                SSAcInterop.CsAcApplication.SetToolBars("SELREVEL", BtoolbarOn)
                SSAcInterop.CsAcApplication.SetToolBars("SSCVSEUNET", BtoolbarOn)
        End Select

    End Sub
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSABOUT")> _
    Public Shared Sub CmdAbout()
        ' The dialog uses the licence stored by CsApplication.Initialize, so this command depends
        ' on that load having run first.
        CsApplication.OpenAboutSELREVEL()
    End Sub

End Class
