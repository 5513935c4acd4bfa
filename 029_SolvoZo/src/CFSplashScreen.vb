''' <summary>
''' Splash form that shows a version string and a licence name in two labels, over an image resource
''' stretched across the whole form.
''' </summary>
Public Class CFSplashScreen


#Region "      Fields"

#End Region

#Region "     Properties"

    Public Property Version As String
        Get
            Return LblVersion.Text
        End Get
        Set(value As String)
            ' The getter returns the prefixed text, so setting "2.1" reads back as "Version :
            ' 2.1".
            LblVersion.Text = "Version : " & value
        End Set
    End Property

    Public Property LicenceName As String
        Get
            Return LblName.Text
        End Get
        Set(value As String)
            LblName.Text = value
        End Set
    End Property

#End Region

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.Initialize()

    End Sub


    Private Sub Initialize()
    End Sub

    ''' <summary>
    ''' The empty override raises no Paint handlers, so only the background and child controls
    ''' appear.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Protected Overrides Sub OnPaintBackground(pevent As System.Windows.Forms.PaintEventArgs)

        ' The image is loaded and disposed again on every repaint.
        Using img As Image = My.Resources.AlriLix
            pevent.Graphics.DrawImage(img, New Rectangle(0, 0, Me.Width, Me.Height))
        End Using

    End Sub

End Class
