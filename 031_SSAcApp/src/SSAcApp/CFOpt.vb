' Routes clicks from the form's three buttons through one shared handler, which picks a branch by
' the clicked button's name.
Option Compare Text

Namespace SSAcApp
Public Class CFOpt

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Processes pending window messages so the form can finish painting once it is first
        ' shown.
        Application.DoEvents()

    End Sub

    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click

        ' Option Compare Text makes this name match case-insensitive.
        Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name

            Case "BtnAnnuler"
            Case "BtnOk"
            Case "BtnAppliquer"

        End Select

    End Sub

End Class
End Namespace
