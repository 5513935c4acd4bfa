''' <summary>
''' Progress dialog. The Status setter changes the label and calls DoEvents, so the text repaints
''' while the caller keeps the UI thread busy. UpdateProgress sets and refreshes the bar, so values
''' must lie within its Minimum and Maximum. With an Owner, load centres the form on it: owner X 100
''' and width 400 with a form width of 200 give X 200.
''' </summary>
Public Class CFProgressStatus

    Public Property Status() As String
        Get
            Return Me.LblStatus.Text
        End Get
        Set(ByVal value As String)
            Me.LblStatus.Text = value
            System.Windows.Forms.Application.DoEvents()
        End Set
    End Property

    Public Sub UpdateProgress(ByVal iValue As Integer)
        Me.ProgressBar.Value = iValue
        Me.ProgressBar.Refresh()
    End Sub

    Private Sub CFProgressStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.Owner IsNot Nothing Then
            Me.Location = New Point(Me.Owner.Location.X + (Me.Owner.Width / 2) - (Me.Width / 2), _
                                      Me.Owner.Location.Y + (Me.Owner.Height / 2) - (Me.Height / 2))
        End If
    End Sub
End Class
