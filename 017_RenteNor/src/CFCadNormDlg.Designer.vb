<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFCadNormDlg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblNom = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPrefixLayer = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.LblPrefixAlias = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPrefixCadNorm = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpGroupeName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpPrefixAlias = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpPrefixLayer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpPrefixCadNorm = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDescription = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.ChpGroupeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpPrefixAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpPrefixLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpPrefixCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblNom
        '
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextVAlignAsString = "Middle"
        Me.LblNom.Appearance = Appearance13
        Me.LblNom.Location = New System.Drawing.Point(5, 13)
        Me.LblNom.Name = "LblNom"
        Me.LblNom.Size = New System.Drawing.Size(113, 20)
        Me.LblNom.TabIndex = 2
        Me.LblNom.Text = "Nom du groupe"
        '
        'LblPrefixLayer
        '
        Appearance26.TextHAlignAsString = "Left"
        Appearance26.TextVAlignAsString = "Middle"
        Me.LblPrefixLayer.Appearance = Appearance26
        Me.LblPrefixLayer.Location = New System.Drawing.Point(5, 94)
        Me.LblPrefixLayer.Name = "LblPrefixLayer"
        Me.LblPrefixLayer.Size = New System.Drawing.Size(113, 20)
        Me.LblPrefixLayer.TabIndex = 8
        Me.LblPrefixLayer.Text = "Prefixe Calque"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 163)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(95, 30)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.TabStop = False
        Me.BtnAnnuler.Text = "Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(297, 163)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(95, 30)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "Ok"
        '
        'LblPrefixAlias
        '
        Appearance12.TextHAlignAsString = "Left"
        Appearance12.TextVAlignAsString = "Middle"
        Me.LblPrefixAlias.Appearance = Appearance12
        Me.LblPrefixAlias.Location = New System.Drawing.Point(5, 67)
        Me.LblPrefixAlias.Name = "LblPrefixAlias"
        Me.LblPrefixAlias.Size = New System.Drawing.Size(113, 20)
        Me.LblPrefixAlias.TabIndex = 6
        Me.LblPrefixAlias.Text = "Prefixe Alias"
        '
        'LblPrefixCadNorm
        '
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblPrefixCadNorm.Appearance = Appearance3
        Me.LblPrefixCadNorm.Location = New System.Drawing.Point(5, 120)
        Me.LblPrefixCadNorm.Name = "LblPrefixCadNorm"
        Me.LblPrefixCadNorm.Size = New System.Drawing.Size(113, 20)
        Me.LblPrefixCadNorm.TabIndex = 10
        Me.LblPrefixCadNorm.Text = "Prefixe CadNorm"
        '
        'ChpGroupeName
        '
        Me.ChpGroupeName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpGroupeName.Location = New System.Drawing.Point(124, 12)
        Me.ChpGroupeName.Name = "ChpGroupeName"
        Me.ChpGroupeName.Size = New System.Drawing.Size(268, 21)
        Me.ChpGroupeName.TabIndex = 3
        '
        'ChpPrefixAlias
        '
        Me.ChpPrefixAlias.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPrefixAlias.Location = New System.Drawing.Point(124, 66)
        Me.ChpPrefixAlias.MaxLength = 10
        Me.ChpPrefixAlias.Name = "ChpPrefixAlias"
        Me.ChpPrefixAlias.Size = New System.Drawing.Size(268, 21)
        Me.ChpPrefixAlias.TabIndex = 7
        '
        'ChpPrefixLayer
        '
        Me.ChpPrefixLayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPrefixLayer.Location = New System.Drawing.Point(124, 93)
        Me.ChpPrefixLayer.MaxLength = 10
        Me.ChpPrefixLayer.Name = "ChpPrefixLayer"
        Me.ChpPrefixLayer.Size = New System.Drawing.Size(268, 21)
        Me.ChpPrefixLayer.TabIndex = 9
        '
        'ChpPrefixCadNorm
        '
        Me.ChpPrefixCadNorm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPrefixCadNorm.Location = New System.Drawing.Point(124, 120)
        Me.ChpPrefixCadNorm.MaxLength = 10
        Me.ChpPrefixCadNorm.Name = "ChpPrefixCadNorm"
        Me.ChpPrefixCadNorm.Size = New System.Drawing.Size(268, 21)
        Me.ChpPrefixCadNorm.TabIndex = 11
        '
        'ChpDescription
        '
        Me.ChpDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDescription.Location = New System.Drawing.Point(124, 39)
        Me.ChpDescription.Name = "ChpDescription"
        Me.ChpDescription.Size = New System.Drawing.Size(268, 21)
        Me.ChpDescription.TabIndex = 5
        '
        'LblDescription
        '
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblDescription.Appearance = Appearance1
        Me.LblDescription.Location = New System.Drawing.Point(5, 40)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(113, 20)
        Me.LblDescription.TabIndex = 4
        Me.LblDescription.Text = "Description"
        '
        'CFCadNormDlg
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(402, 198)
        Me.Controls.Add(Me.ChpDescription)
        Me.Controls.Add(Me.LblDescription)
        Me.Controls.Add(Me.ChpPrefixCadNorm)
        Me.Controls.Add(Me.ChpPrefixLayer)
        Me.Controls.Add(Me.ChpPrefixAlias)
        Me.Controls.Add(Me.ChpGroupeName)
        Me.Controls.Add(Me.LblPrefixCadNorm)
        Me.Controls.Add(Me.LblPrefixAlias)
        Me.Controls.Add(Me.LblNom)
        Me.Controls.Add(Me.LblPrefixLayer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 300)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 230)
        Me.Name = "CFCadNormDlg"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nouveau Groupe"
        Me.TopMost = True
        CType(Me.ChpGroupeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpPrefixAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpPrefixLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpPrefixCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblNom As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPrefixLayer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblPrefixAlias As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPrefixCadNorm As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpGroupeName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpPrefixAlias As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpPrefixLayer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpPrefixCadNorm As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDescription As Infragistics.Win.Misc.UltraLabel
End Class
