Option Compare Text
Option Strict Off
Option Explicit On

Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

''' <summary>
''' Loads or reloads the custom .cuix menu groups, and looks up the running release year.
''' </summary>
Public Class CsAcMenu
    '-----------------------------------------------------------------------------------------
    ' Menu Constants
    '-----------------------------------------------------------------------------------------
    '
    Public Const DEF_MENU_SELREVEL_GROUPENAME As String = "SELREVEL"
    ''' <summary>
    ''' Each menu has four constants: a default menu name, a default group name and two key names.
    ''' For each menu the default menu name and group name are the same string, so one value can be
    ''' passed as both MenuName and MnuGroupeName to LoadMenu.
    ''' </summary>
    Public Const DEF_MENU_SELREVEL_NAME As String = "SELREVEL"
    Public Const REGKEY_MENU_SELREVEL_NAME As String = "SELREVEL_MenuName"
    Public Const REGKEY_MENU_SELREVEL_GROUPENAME As String = "SELREVEL_MenuGroupeName"

    ''' <summary>
    ''' The second menu follows the same pattern, but its key names drop the SS prefix that its
    ''' default names carry.
    ''' </summary>
    Public Const DEF_MENU_DwgCleanTools_GROUPENAME As String = "SSDwgCleanTools"
    Public Const DEF_MENU_DwgCleanTools_NAME As String = "SSDwgCleanTools"
    Public Const REGKEY_MENU_DwgCleanTools_NAME As String = "DwgCleanTools_MenuName"
    Public Const REGKEY_MENU_DwgCleanTools_GROUPENAME As String = "DwgCleanTools_MenuGroupeName"

    ''' <summary>
    ''' For the third menu, the key names keep the full default name as their prefix, for example
    ''' SSCVSEUNET_MenuName.
    ''' </summary>
    Public Const DEF_MENU_EUNET_GROUPENAME As String = "SSCVSEUNET"
    Public Const DEF_MENU_EUNET_NAME As String = "SSCVSEUNET"
    Public Const REGKEY_MENU_EUNET_NAME As String = "SSCVSEUNET_MenuName"
    Public Const REGKEY_MENU_EUNET_GROUPENAME As String = "SSCVSEUNET_MenuGroupeName"

    '-----------------------------------------------------------------------------------------
    Public Shared Function LoadMenu(MenuName As String, MnuGroupeName As String, SupportPath As String) As Boolean
        ' Needs an active document. This line runs before the Try, so a failure here reaches the
        ' caller.
        Dim Editor As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        ' From here on only Autodesk.AutoCAD.Runtime.Exception is caught. Other exception types,
        ' such as IO or dialog errors, still reach the caller.
        Try

            ' For example, MenuName "SELREVEL" gives "SELREVEL.cuix" inside SupportPath.
            Dim MenuFileName As String = MenuName + ".cuix"
            ' An empty SupportPath never leads to a load, since both branches below test it first
            ' and then fall through to return False with no message.
            Dim MenuFilePath = IO.Path.Combine(SupportPath, MenuFileName)

            ' A group that is already loaded leads to a reload prompt. Otherwise the menu loads
            ' with no prompt.
            If SSAcAppInterop.SSAcInterop.CsAcApplication.ExistMenuGroupe(MnuGroupeName) Then
                ' Reload menu ?
                If SupportPath <> String.Empty Then
                    ' Declining leaves the loaded group as it is and returns False.
                    If MessageBox.Show("Voulez-vous recharger le menu " + MenuName + " ?.", "Menu " + MenuName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        ' When the file is missing on reload, the error goes to both the command
                        ' line and a dialog, and the function returns False.
                        If System.IO.File.Exists(MenuFilePath) Then
                            ' The group is unloaded first so the file replaces the group already
                            ' present.
                            SSAcAppInterop.SSAcInterop.CsAcApplication.UnloadMenuGroupe(MnuGroupeName)
                            ' Unlike the first-load branch, these two calls have no inner Try. An
                            ' AutoCAD error from either one goes to the outer handler, which shows
                            ' it, and the function returns False.
                            SSAcAppInterop.SSAcInterop.CsAcApplication.LoadMenuGroupe(MenuFilePath)
                            Return True
                        Else
                            Editor.WriteMessage(vbNewLine + "*Error* Recharge le menu " + MnuGroupeName)
                            MessageBox.Show("Les fichiers " + MenuFilePath + " n'existe pas !." + vbNewLine + "Veuillez contrôler le dossier " + "SELREVEL" + ".", "Recharge le menu " + MnuGroupeName, MessageBoxButtons.OK)
                        End If
                    End If
                End If
            Else
                ' First load shows no prompt. A missing file or an empty SupportPath returns False
                ' silently, without the messages that the reload branch gives.
                If SupportPath <> String.Empty Then
                    If System.IO.File.Exists(MenuFilePath) Then
                        ' AutoCAD errors from this load are swallowed, so True here means the file
                        ' was found, not that it loaded.
                        Try
                            ' The message is written before the load, so it appears even when the
                            ' load then fails.
                            Editor.WriteMessage(vbNewLine + "Charge le menu " + MnuGroupeName)
                            SSAcAppInterop.SSAcInterop.CsAcApplication.LoadMenuGroupe(MenuFilePath)
                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        End Try
                        Return True
                    End If
                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Every path that does not reach a Return True ends with the function's default value
            ' False, including this handler after its messages.
            Editor.WriteMessage(vbNewLine + "Load Menu Error")
            MessageBox.Show("Erreur lors du chargement du menu " + MenuName + vbNewLine + ex.Message, "Load Menu Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Sets CsApplication.CUR_ACAD_VERSION from the running release, e.g. 24.3 gives "2024". Any
    ''' Major.Minor pair not listed, such as 21.0 or 25.0, leaves the value unchanged.
    ''' </summary>
    Public Shared Sub GetAcVersion()
        Dim AcadVer As System.Version
        ' As in LoadMenu, reading the Editor needs an active document. With none, the call fails
        ' before the version is read.
        Dim Editor As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        ' Version is the running host's version. Major picks the release family and Minor the year
        ' within it, so 18.1 gives "2011" and 23.1 gives "2020".
        AcadVer = Autodesk.AutoCAD.ApplicationServices.Core.Application.Version

        ' Both levels are nested Select Case blocks with no Case Else, so an unlisted Major or
        ' Minor falls through without any assignment.
        Select Case AcadVer.Major
            Case 17
                '2007(17), 2008(17.1), 2009(17.2)
                Select Case AcadVer.Minor
                    Case 0
                        CsApplication.CUR_ACAD_VERSION = "2007"
                    Case 1
                        CsApplication.CUR_ACAD_VERSION = "2008"
                    Case 2
                        CsApplication.CUR_ACAD_VERSION = "2009"
                End Select
            Case 18
                '2010(18), 2011(18.1), 2012(18.2)
                Select Case AcadVer.Minor
                    Case 0
                        CsApplication.CUR_ACAD_VERSION = "2010"
                    Case 1
                        CsApplication.CUR_ACAD_VERSION = "2011"
                    Case 2
                        CsApplication.CUR_ACAD_VERSION = "2012"
                End Select
            ' Only minors 0 and 1 are listed here, so 19.2 leaves the value unchanged.
            Case 19
                Select Case AcadVer.Minor
                    Case 0
                        CsApplication.CUR_ACAD_VERSION = "2013"
                    Case 1
                        CsApplication.CUR_ACAD_VERSION = "2014"
                End Select
            Case 20
                Select Case AcadVer.Minor
                    Case 0
                        CsApplication.CUR_ACAD_VERSION = "2015"
                    Case 1
                        CsApplication.CUR_ACAD_VERSION = "2016"
                    Case 2
                        CsApplication.CUR_ACAD_VERSION = "2017"
                End Select
            ' Under 22 only minor 0 maps, to "2018", so 22.1 leaves the value unchanged.
            Case 22
                Select Case AcadVer.Minor
                    Case 0
                        CsApplication.CUR_ACAD_VERSION = "2018"
                End Select
            Case 23
                Select Case AcadVer.Minor
                    Case 0
                        CsApplication.CUR_ACAD_VERSION = "2019"
                    Case 1
                        CsApplication.CUR_ACAD_VERSION = "2020"
                End Select
            ' Major 24 covers four minors, 0 to 3, for the years 2021 to 2024, and it is the
            ' highest major handled.
            Case 24
                Select Case AcadVer.Minor
                    Case 0
                        CsApplication.CUR_ACAD_VERSION = "2021"
                    Case 1
                        CsApplication.CUR_ACAD_VERSION = "2022"
                    Case 2
                        CsApplication.CUR_ACAD_VERSION = "2023"
                    Case 3
                        CsApplication.CUR_ACAD_VERSION = "2024"

                End Select
        End Select
    End Sub

End Class
