' Shows one checkbox per entry of an AcadRegistreUtils instance; on OK, migrates and cleans
' machine registry keys, then rewrites each entry's loader setting. The constructor fills
' PanelListAc and, in the same loop, appends one ItemAppLoader per entry to
' m_ObjRegistre.LoadControl. BtnOk_Click pairs panel controls and LoadControl items by index, so
' both must keep the same order and the panel must hold only these checkboxes.
Imports MelviBex
Imports Microsoft
Imports Microsoft.VisualBasic
Imports Microsoft.Win32

Public Class InitRegistryUser

    Private m_ObjRegistre As AcadRegistreUtils
    Public Sub New()
        InitializeComponent()
        Me.Text = " Initialise l'utilisateur courant"
        Me.BackColor = Color.LightGray
        Dim j As Integer
        m_ObjRegistre = New AcadRegistreUtils(False)
        With m_ObjRegistre

            If .RegProductName.Count > 0 Then

                Dim Depth As Integer = 5
                For j = 0 To .RegProductName.Count - 1

                    Dim objCheckBox As New CheckBox

                    ' Characters 27 and 28 of the j-th GetRegACAD entry are parsed as a number.
                    ' For example, 24 marks the entry as supported, while 25 or more disables its
                    ' checkbox. A non-numeric pair makes CInt throw.
                    Dim bSupported As Boolean = CInt(m_ObjRegistre.GetRegACAD.Item(j).Substring(27, 2)) < 25
                    Dim bCheckValue As Boolean
                    Dim CheckValue As Integer = m_ObjRegistre.IsActivate(m_ObjRegistre.RegACAD(j), bCheckValue)

                    With objCheckBox
                        .Name = "Ck" & j.ToString
                        .Location = New Point(5, Depth)
                        .Text = m_ObjRegistre.RegProductName(j) + IIf(bSupported, "", " (non supporté)").ToString
                        ' Starts checked only when IsActivate set its ByRef flag and also returned
                        ' 2.
                        .Checked = bCheckValue And CheckValue = 2
                        .Enabled = bSupported
                        .Tag = m_ObjRegistre.RegACAD(j)
                        .Size = New Size((PanelListAc.Size.Width - 10), 20)
                    End With
                    Depth = Depth + 20
                    PanelListAc.Controls.Add(objCheckBox)

                    ' LoaderCtrls starts at 0; BtnOk_Click overwrites it from the checkbox before
                    ' activation.
                    Dim objItemLoader As New ItemAppLoader
                    objItemLoader.FullRegKey = m_ObjRegistre.RegACAD(j)
                    objItemLoader.LoaderCtrls = 0
                    objItemLoader.Supported = bSupported

                    m_ObjRegistre.LoadControl.Add(objItemLoader)
                Next
            End If

        End With

    End Sub

    Private Sub BtnAnnuler_Click(sender As Object, e As EventArgs) Handles BtnAnnuler.Click
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' All registry steps below run only when DialogResult is OK; otherwise the form just
        ' closes.
        If (Me.DialogResult = Windows.Forms.DialogResult.OK) Then
            Dim OldKey As String = "SOFTWARE\PRINOLOR\SELREVEL\"
            Dim NewKey As String = "SOFTWARE\SELRILIN\SELREVEL\"

            Dim NewLicKey As String = "SOFTWARE\PRINOLOR\Licence\SELREVEL"
            Dim NewSelrilinLicKey As String = "SOFTWARE\SELRILIN\Licence\SELREVEL"
            Dim nbErr As Integer
            Dim nbRet As Integer


            ' The OldKey tree is migrated to NewKey with nothing excluded, and the old subkey is
            ' deleted only when the migration returns True.
            If CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, OldKey) Then
                ' récupèrer les informations importantes...
                Const bSilent As Boolean = False
                nbErr = 0
                nbRet = 0
                Dim excludeKeys() As String = New String() {}
                If CsRegistreApp.MigratePrinolorToSelrilin(OldKey, NewKey, excludeKeys, nbRet, nbErr, bSilent) Then
                    CsRegistreApp.DeleteOldRegistry("SOFTWARE\PRINOLOR", "SELREVEL")
                End If
            End If
            Dim keySSAPP As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
            If CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, keySSAPP) Then
                ' If PreserveRegApplication returns False, the SSAPPLICATION values are deleted
                ' instead.
                If Not CsRegistre.PreserveRegApplication(keySSAPP) Then
                    CsRegistre.DeleteRegValues(RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION")
                End If
            End If
            If CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, NewLicKey) Then
                ' récupèrer les informations importantes...
                Const bSilent As Boolean = False
                nbErr = 0
                nbRet = 0
                ' The licence migration skips EmailRequestCode; here too the old key is removed
                ' only after success.
                Dim excludeKeys() As String = New String() {"EmailRequestCode"}
                If CsRegistreApp.MigratePrinolorToSelrilin(NewLicKey, NewSelrilinLicKey, excludeKeys, nbRet, nbErr, bSilent) Then
                    CsRegistreApp.DeleteOldRegistry("SOFTWARE\PRINOLOR\Licence", "SELREVEL")
                End If
            End If
            Const bSilentUser As Boolean = False
            ' Existing application settings are deleted first; the loop and ActiveRegistreAcApp
            ' below then write the new state.
            CsRegistreApp.DeleteRegistreApp(bSilentUser)

            With m_ObjRegistre
                .DeleteRegistreAcApp(False, bSilentUser)

                Dim j As Integer
                For j = 0 To Me.PanelListAc.Controls.Count - 1
                    Dim Ck As CheckBox = CType(PanelListAc.Controls.Item(j), CheckBox)
                    ' A checked box stores ApplicationLoader.Activate as an Integer, an unchecked
                    ' one Unactivate.
                    .LoadControl(j).LoaderCtrls = IIf(Ck.Checked, _
                                                      CInt(ApplicationLoader.Activate), _
                                                      CInt(ApplicationLoader.Unactivate))
                Next
                .ActiveRegistreAcApp(.LoadControl, False)
                .SetTrustedPaths()
                .SetSupportPaths()
            End With
        End If
        Me.Close()
    End Sub
End Class
