' Options dialog whose OK and Apply buttons share one click handler that calls SetRegValues, while
' Cancel returns without calling it.
Option Compare Text

Namespace BrateVia
Public Class CFObjOptions

    Public Sub New()
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub CFAcDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Processes pending window messages, such as the first paint, once the form is displayed.
        Application.DoEvents()
    End Sub

    Private Sub SetRegValues()
    End Sub

    Private Sub GetRegValues()
    End Sub

    Private Sub BtnEvents(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click, BtnAppliquer.Click
        ' Matches on the button's Name, case-insensitively because of Option Compare Text;
        ' DirectCast throws if the sender is not an UltraButton.
        Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnAnnuler" : Exit Sub
            Case "BtnOk" : Call SetRegValues()
            Case "BtnAppliquer" : Call SetRegValues()
        End Select
    End Sub
End Class
End Namespace
