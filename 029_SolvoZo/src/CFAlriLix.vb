' Shows a version label and a licence-name label over an image resource that is stretched to fill
' the whole form.
Imports Infragistics.Win.Misc

Public Class CFAlriLix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The getter returns the label text with the "Version : " prefix the setter adds, so setting
    ''' "1.2" reads back as "Version : 1.2".
    ''' </summary>
    Public Property Version As String
        Get
            Return LblVersion.Text
        End Get
        Set(ByVal Value As String)
            LblVersion.Text = "Version : " & Value
        End Set
    End Property

    Public Property LicenceName As String
        Get
            Return LblName.Text
        End Get
        Set(ByVal Value As String)
            LblName.Text = Value
        End Set
    End Property


    Public Sub New()

        'L'appel est requis par le concepteur.
        InitializeComponent()

        'Ajoutez une initialisation quelconque après l'appel InitializeComponent()
        Initialize()

    End Sub

    Private Sub Initialize()

    End Sub

    ''' <summary>
    ''' Without the base call, no Paint event is raised.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Protected Overrides Sub OnPaintBackground(pevent As System.Windows.Forms.PaintEventArgs)

        ' Each access to My.Resources gives a new image, so it is disposed after every paint.
        Using img As Drawing.Image = My.Resources.AlriLix
            pevent.Graphics.DrawImage(img, New Drawing.Rectangle(0, 0, Me.Width, Me.Height))
        End Using
    End Sub

End Class
