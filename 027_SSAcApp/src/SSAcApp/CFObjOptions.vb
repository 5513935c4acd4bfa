' Dialog form whose three buttons share one handler: OK and Apply both call SetRegValues, Cancel
' does nothing, and SetRegValues shows any exception in an error message box. Option Compare Text
' makes string comparisons case-insensitive, including the Select Case on button names below.
Option Compare Text

Imports Microsoft.Win32

Namespace SSAcApp
Public Class CFObjOptions

    '******************************************************
    Sub New()
        InitializeComponent()
    End Sub
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub CFAcDialog_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        ' Processes pending window messages, such as painting, right after the form first appears.
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ' Méthode stockant les valeurs des composants dans la base de registre
    Private Sub SetRegValues()

        Try

        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de la sauvegarde des valeurs !." + vbCrLf + ex.Message, "SetRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ' Méthode lisant les valeurs des composants dans la base de registre
    Private Sub GetRegValues()

        Try

        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de la lecture des valeurs !." + vbCrLf + ex.Message, "GetRegValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ' Méthode gérant les boutons
    Private Sub BtnEvents(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnAppliquer.Click, BtnOk.Click
        ' The cast holds because this handler is attached only to the three UltraButton controls
        ' listed in its Handles clause.
        Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        ' A name not matching any case falls through with no action.
        Select Case Btn.Name

            Case "BtnAnnuler"
                ' rien

            Case "BtnOk"
                SetRegValues()

            Case "BtnAppliquer"
                SetRegValues()

        End Select

    End Sub

End Class

End Namespace
