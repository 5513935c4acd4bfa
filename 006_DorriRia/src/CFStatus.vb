''' <summary>
''' Status window whose Show sets the message, displays it and repaints immediately.
''' </summary>
Public Class CFStatus

    Public Overloads Sub Show(ByVal Message As String)
        Me.LblStatus.Text = Message
        MyBase.Show()
        Application.DoEvents()
    End Sub
End Class
