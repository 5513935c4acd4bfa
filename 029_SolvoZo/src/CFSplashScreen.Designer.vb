<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFSplashScreen
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblVersion = New Infragistics.Win.Misc.UltraLabel()
        Me.LblLicence = New Infragistics.Win.Misc.UltraLabel()
        Me.LblName = New Infragistics.Win.Misc.UltraLabel()
        Me.SuspendLayout()
        '
        'LblVersion
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Center"
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblVersion.Appearance = Appearance6
        Me.LblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersion.Location = New System.Drawing.Point(330, 509)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(217, 28)
        Me.LblVersion.TabIndex = 0
        Me.LblVersion.Text = "Version : "
        '
        'LblLicence
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        Me.LblLicence.Appearance = Appearance8
        Me.LblLicence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLicence.Location = New System.Drawing.Point(330, 543)
        Me.LblLicence.Name = "LblLicence"
        Me.LblLicence.Size = New System.Drawing.Size(217, 28)
        Me.LblLicence.TabIndex = 1
        Me.LblLicence.Text = "Licence d'utilisation accordée à"
        '
        'LblName
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Center"
        Appearance7.TextVAlignAsString = "Middle"
        Me.LblName.Appearance = Appearance7
        Me.LblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblName.Location = New System.Drawing.Point(330, 577)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(217, 28)
        Me.LblName.TabIndex = 2
        Me.LblName.Text = "Réseau Exemple"
        '
        'CFSplashScreen
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackgroundImage = My.Resources.Resources.AlriLix
        Me.ClientSize = New System.Drawing.Size(603, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblName)
        Me.Controls.Add(Me.LblLicence)
        Me.Controls.Add(Me.LblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CFSplashScreen"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SplashScreen"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblVersion As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblLicence As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblName As Infragistics.Win.Misc.UltraLabel
End Class
