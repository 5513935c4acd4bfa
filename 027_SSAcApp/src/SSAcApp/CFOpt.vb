' A form whose three buttons share one click handler that picks a branch by the button's name.
Option Compare Text

Imports System.Windows.Forms
Imports GaldaNex

Namespace SSAcApp
Public Class CFOpt

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Processes window messages still queued, such as pending repaints, right after the form
        ' first appears.
        Application.DoEvents()
    End Sub

    '------------------------------------------------------
    ' Event BtnEvents : 
    '------------------------------------------------------
    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click

        ' The cast throws if this handler is ever attached to a control that is not an
        ' UltraButton.
        Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        ' Under Option Compare Text, these name matches ignore letter case.
        Select Case Btn.Name
            Case "BtnAnnuler"
            Case "BtnOk"
            Case "BtnAppliquer"
        End Select
    End Sub

End Class
End Namespace
