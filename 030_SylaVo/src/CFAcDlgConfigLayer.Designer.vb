<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcDlgConfigLayer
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblNom = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPrefixe = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpPrefixName = New GaldaNex.TextBoxPlus()
        Me.ChpGroupeName = New GaldaNex.TextBoxPlus()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'LblNom
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackGradientStyle = CType(7, Infragistics.Win.GradientStyle)
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblNom.Appearance = Appearance1
        Me.LblNom.Location = New System.Drawing.Point(5, 5)
        Me.LblNom.Name = "LblNom"
        Me.LblNom.Size = New System.Drawing.Size(56, 20)
        Me.LblNom.TabIndex = 6
        Me.LblNom.Text = "Nom"
        '
        'LblPrefixe
        '
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance2.BackGradientStyle = CType(7, Infragistics.Win.GradientStyle)
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblPrefixe.Appearance = Appearance2
        Me.LblPrefixe.Location = New System.Drawing.Point(5, 31)
        Me.LblPrefixe.Name = "LblPrefixe"
        Me.LblPrefixe.Size = New System.Drawing.Size(56, 20)
        Me.LblPrefixe.TabIndex = 8
        Me.LblPrefixe.Text = "Prefixe"
        '
        'ChpPrefixName
        '
        Me.ChpPrefixName.AcceptsReturn = True
        Me.ChpPrefixName.BackColor = System.Drawing.SystemColors.Window
        Me.ChpPrefixName.CustomNumFormat = Nothing
        Me.ChpPrefixName.EmptyValide = True
        Me.ChpPrefixName.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpPrefixName.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpPrefixName.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpPrefixName.FileFolder = Nothing
        Me.ChpPrefixName.FormatNumType = GaldaNex.TextBoxPlus.NumType.Text
        Me.ChpPrefixName.FullfilePath = Nothing
        Me.ChpPrefixName.FullFolderPath = Nothing
        Me.ChpPrefixName.Location = New System.Drawing.Point(64, 31)
        Me.ChpPrefixName.Name = "ChpPrefixName"
        Me.ChpPrefixName.PrefixFolder = Nothing
        Me.ChpPrefixName.PrefixFolderName = Nothing
        Me.ChpPrefixName.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpPrefixName.Size = New System.Drawing.Size(220, 20)
        Me.ChpPrefixName.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpPrefixName.TabIndex = 9
        Me.ChpPrefixName.Text = "SS_"
        Me.ChpPrefixName.TextHold = "SS_"
        Me.ChpPrefixName.Value = "SS_"
        '
        'ChpGroupeName
        '
        Me.ChpGroupeName.BackColor = System.Drawing.SystemColors.Window
        Me.ChpGroupeName.CustomNumFormat = Nothing
        Me.ChpGroupeName.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpGroupeName.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpGroupeName.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpGroupeName.FileFolder = Nothing
        Me.ChpGroupeName.FormatNumType = GaldaNex.TextBoxPlus.NumType.Text
        Me.ChpGroupeName.FullfilePath = Nothing
        Me.ChpGroupeName.FullFolderPath = Nothing
        Me.ChpGroupeName.Location = New System.Drawing.Point(64, 5)
        Me.ChpGroupeName.Name = "ChpGroupeName"
        Me.ChpGroupeName.PrefixFolder = Nothing
        Me.ChpGroupeName.PrefixFolderName = Nothing
        Me.ChpGroupeName.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpGroupeName.Size = New System.Drawing.Size(220, 20)
        Me.ChpGroupeName.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpGroupeName.TabIndex = 7
        Me.ChpGroupeName.Text = "Config_0"
        Me.ChpGroupeName.TextHold = "Config_0"
        Me.ChpGroupeName.Value = "Config_0"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 58)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(95, 30)
        Me.BtnAnnuler.TabIndex = 10
        Me.BtnAnnuler.TabStop = False
        Me.BtnAnnuler.Text = "Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(189, 58)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(95, 30)
        Me.BtnOk.TabIndex = 11
        Me.BtnOk.Text = "Ok"
        '
        'CFAcDlgConfigLayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(285, 91)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblNom)
        Me.Controls.Add(Me.LblPrefixe)
        Me.Controls.Add(Me.ChpPrefixName)
        Me.Controls.Add(Me.ChpGroupeName)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "CFAcDlgConfigLayer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblNom As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPrefixe As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpPrefixName As GaldaNex.TextBoxPlus
    Friend WithEvents ChpGroupeName As GaldaNex.TextBoxPlus
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton

End Class
