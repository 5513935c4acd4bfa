<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CFAlriLix
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblVersion = New Infragistics.Win.Misc.UltraLabel()
        Me.LblLicence = New Infragistics.Win.Misc.UltraLabel()
        Me.LblName = New Infragistics.Win.Misc.UltraLabel()
        Me.LblAcVersion = New Infragistics.Win.Misc.UltraLabel()
        Me.SuspendLayout()
        '
        'LblVersion
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblVersion.Appearance = Appearance1
        Me.LblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersion.Location = New System.Drawing.Point(330, 509)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(217, 28)
        Me.LblVersion.TabIndex = 0
        Me.LblVersion.Text = "Version : "
        '
        'LblLicence
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblLicence.Appearance = Appearance2
        Me.LblLicence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLicence.Location = New System.Drawing.Point(330, 543)
        Me.LblLicence.Name = "LblLicence"
        Me.LblLicence.Size = New System.Drawing.Size(217, 28)
        Me.LblLicence.TabIndex = 1
        Me.LblLicence.Text = "Licence d'utilisation accordée à"
        '
        'LblName
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Center"
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblName.Appearance = Appearance3
        Me.LblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblName.Location = New System.Drawing.Point(330, 577)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(217, 28)
        Me.LblName.TabIndex = 2
        Me.LblName.Text = "Client Exemple"
        '
        'LblAcVersion
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance4.ForeColor = System.Drawing.Color.Red
        Appearance4.TextHAlignAsString = "Center"
        Appearance4.TextVAlignAsString = "Middle"
        Me.LblAcVersion.Appearance = Appearance4
        Me.LblAcVersion.Font = New System.Drawing.Font("Arial Black", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LblAcVersion.Location = New System.Drawing.Point(330, 460)
        Me.LblAcVersion.Name = "LblAcVersion"
        Me.LblAcVersion.Size = New System.Drawing.Size(243, 32)
        Me.LblAcVersion.TabIndex = 3
        Me.LblAcVersion.Text = "Autocad 2015-2024"
        '
        'CFAlriLix
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackgroundImage = My.Resources.AlriLix
        Me.ClientSize = New System.Drawing.Size(603, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblAcVersion)
        Me.Controls.Add(Me.LblName)
        Me.Controls.Add(Me.LblLicence)
        Me.Controls.Add(Me.LblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CFAlriLix"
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
    Friend WithEvents LblAcVersion As Infragistics.Win.Misc.UltraLabel

End Class
