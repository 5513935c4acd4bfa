<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcColorCleaner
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcColorCleaner))
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.GrpPolice = New Infragistics.Win.Misc.UltraGroupBox
        Me.HoldColor_B = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.HoldColor_G = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.HoldColor_R = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.DlgHoldColorIndex = New System.Windows.Forms.Panel
        Me.NewColor_B = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.NewColor_G = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.NewColor_R = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.DlgNewColorIndex = New System.Windows.Forms.Panel
        Me.CkChangeRefBlock = New System.Windows.Forms.CheckBox
        Me.LblNewColor = New Infragistics.Win.Misc.UltraLabel
        Me.LblHoldColor = New Infragistics.Win.Misc.UltraLabel
        Me.ImageList_Fonts = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.GrpPolice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpPolice.SuspendLayout()
        CType(Me.HoldColor_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HoldColor_G, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HoldColor_R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewColor_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewColor_G, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewColor_R, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(214, 142)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(108, 32)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "O&k"
        Me.ToolTip1.SetToolTip(Me.BtnOk, "Exécute le nettoyage...")
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 142)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(108, 32)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.Text = "&Annuler"
        Me.ToolTip1.SetToolTip(Me.BtnAnnuler, "Annuler et fermer...")
        '
        'GrpPolice
        '
        Me.GrpPolice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpPolice.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.GrpPolice.ContentAreaAppearance = Appearance5
        Me.GrpPolice.Controls.Add(Me.HoldColor_B)
        Me.GrpPolice.Controls.Add(Me.HoldColor_G)
        Me.GrpPolice.Controls.Add(Me.HoldColor_R)
        Me.GrpPolice.Controls.Add(Me.DlgHoldColorIndex)
        Me.GrpPolice.Controls.Add(Me.NewColor_B)
        Me.GrpPolice.Controls.Add(Me.NewColor_G)
        Me.GrpPolice.Controls.Add(Me.NewColor_R)
        Me.GrpPolice.Controls.Add(Me.DlgNewColorIndex)
        Me.GrpPolice.Controls.Add(Me.CkChangeRefBlock)
        Me.GrpPolice.Controls.Add(Me.LblNewColor)
        Me.GrpPolice.Controls.Add(Me.LblHoldColor)
        Appearance6.BackColor = System.Drawing.Color.Silver
        Appearance6.BackColor2 = System.Drawing.Color.Gray
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.GrpPolice.HeaderAppearance = Appearance6
        Me.GrpPolice.Location = New System.Drawing.Point(12, 12)
        Me.GrpPolice.Name = "GrpPolice"
        Me.GrpPolice.Size = New System.Drawing.Size(310, 118)
        Me.GrpPolice.TabIndex = 2
        Me.GrpPolice.Text = "Options couleurs"
        Me.GrpPolice.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        '
        'HoldColor_B
        '
        Me.HoldColor_B.Location = New System.Drawing.Point(251, 30)
        Me.HoldColor_B.MaskInput = "nnn"
        Me.HoldColor_B.MaxValue = 255
        Me.HoldColor_B.MinValue = 0
        Me.HoldColor_B.Name = "HoldColor_B"
        Me.HoldColor_B.ReadOnly = True
        Me.HoldColor_B.Size = New System.Drawing.Size(36, 21)
        Me.HoldColor_B.TabIndex = 16
        '
        'HoldColor_G
        '
        Me.HoldColor_G.Location = New System.Drawing.Point(209, 30)
        Me.HoldColor_G.MaskInput = "nnn"
        Me.HoldColor_G.MaxValue = 255
        Me.HoldColor_G.MinValue = 0
        Me.HoldColor_G.Name = "HoldColor_G"
        Me.HoldColor_G.ReadOnly = True
        Me.HoldColor_G.Size = New System.Drawing.Size(36, 21)
        Me.HoldColor_G.TabIndex = 15
        '
        'HoldColor_R
        '
        Me.HoldColor_R.Location = New System.Drawing.Point(167, 29)
        Me.HoldColor_R.MaskInput = "nnn"
        Me.HoldColor_R.MaxValue = 255
        Me.HoldColor_R.MinValue = 0
        Me.HoldColor_R.Name = "HoldColor_R"
        Me.HoldColor_R.ReadOnly = True
        Me.HoldColor_R.Size = New System.Drawing.Size(36, 21)
        Me.HoldColor_R.TabIndex = 14
        '
        'DlgHoldColorIndex
        '
        Me.DlgHoldColorIndex.BackColor = System.Drawing.Color.Black
        Me.DlgHoldColorIndex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DlgHoldColorIndex.Location = New System.Drawing.Point(136, 27)
        Me.DlgHoldColorIndex.Name = "DlgHoldColorIndex"
        Me.DlgHoldColorIndex.Size = New System.Drawing.Size(25, 25)
        Me.DlgHoldColorIndex.TabIndex = 13
        '
        'NewColor_B
        '
        Me.NewColor_B.Location = New System.Drawing.Point(251, 58)
        Me.NewColor_B.MaskInput = "nnn"
        Me.NewColor_B.MaxValue = 255
        Me.NewColor_B.MinValue = 0
        Me.NewColor_B.Name = "NewColor_B"
        Me.NewColor_B.ReadOnly = True
        Me.NewColor_B.Size = New System.Drawing.Size(36, 21)
        Me.NewColor_B.TabIndex = 12
        '
        'NewColor_G
        '
        Me.NewColor_G.Location = New System.Drawing.Point(209, 58)
        Me.NewColor_G.MaskInput = "nnn"
        Me.NewColor_G.MaxValue = 255
        Me.NewColor_G.MinValue = 0
        Me.NewColor_G.Name = "NewColor_G"
        Me.NewColor_G.ReadOnly = True
        Me.NewColor_G.Size = New System.Drawing.Size(36, 21)
        Me.NewColor_G.TabIndex = 11
        '
        'NewColor_R
        '
        Me.NewColor_R.Location = New System.Drawing.Point(167, 57)
        Me.NewColor_R.MaskInput = "nnn"
        Me.NewColor_R.MaxValue = 255
        Me.NewColor_R.MinValue = 0
        Me.NewColor_R.Name = "NewColor_R"
        Me.NewColor_R.ReadOnly = True
        Me.NewColor_R.Size = New System.Drawing.Size(36, 21)
        Me.NewColor_R.TabIndex = 10
        '
        'DlgNewColorIndex
        '
        Me.DlgNewColorIndex.BackColor = System.Drawing.Color.Red
        Me.DlgNewColorIndex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DlgNewColorIndex.Location = New System.Drawing.Point(136, 55)
        Me.DlgNewColorIndex.Name = "DlgNewColorIndex"
        Me.DlgNewColorIndex.Size = New System.Drawing.Size(25, 25)
        Me.DlgNewColorIndex.TabIndex = 9
        '
        'CkChangeRefBlock
        '
        Me.CkChangeRefBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkChangeRefBlock.BackColor = System.Drawing.Color.Transparent
        Me.CkChangeRefBlock.Location = New System.Drawing.Point(10, 84)
        Me.CkChangeRefBlock.Name = "CkChangeRefBlock"
        Me.CkChangeRefBlock.Size = New System.Drawing.Size(274, 24)
        Me.CkChangeRefBlock.TabIndex = 8
        Me.CkChangeRefBlock.Text = "Change dans les définitions de bloc"
        Me.ToolTip1.SetToolTip(Me.CkChangeRefBlock, "Change le style de texte avant le nettoyage...")
        Me.CkChangeRefBlock.UseVisualStyleBackColor = False
        '
        'LblNewColor
        '
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblNewColor.Appearance = Appearance1
        Me.LblNewColor.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNewColor.Location = New System.Drawing.Point(10, 57)
        Me.LblNewColor.Name = "LblNewColor"
        Me.LblNewColor.Size = New System.Drawing.Size(120, 21)
        Me.LblNewColor.TabIndex = 2
        Me.LblNewColor.Text = "Nouvelle Couleur"
        '
        'LblHoldColor
        '
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblHoldColor.Appearance = Appearance2
        Me.LblHoldColor.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblHoldColor.Location = New System.Drawing.Point(10, 30)
        Me.LblHoldColor.Name = "LblHoldColor"
        Me.LblHoldColor.Size = New System.Drawing.Size(120, 21)
        Me.LblHoldColor.TabIndex = 0
        Me.LblHoldColor.Text = "Couleur à changer"
        '
        'ImageList_Fonts
        '
        Me.ImageList_Fonts.ImageStream = CType(resources.GetObject("ImageList_Fonts.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Fonts.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Fonts.Images.SetKeyName(0, "truetype.ico")
        Me.ImageList_Fonts.Images.SetKeyName(1, "Shx.ico")
        '
        'CFAcColorCleaner
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(334, 186)
        Me.Controls.Add(Me.GrpPolice)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(350, 225)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 225)
        Me.Name = "CFAcColorCleaner"
        Me.ShowIcon = False
        Me.Text = "Color Cleaner"
        Me.ToolTip1.SetToolTip(Me, "Remplace les couleurs des entitées dans le dessin et les références de bloc qui n" & _
                "e sont pas DuBloc ou DuCalque ( Couleurs forcées )..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Par example : la couleur Noir (0,0,0) " & _
                "sur un fond d'écran Noir.")
        CType(Me.GrpPolice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpPolice.ResumeLayout(False)
        Me.GrpPolice.PerformLayout()
        CType(Me.HoldColor_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HoldColor_G, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HoldColor_R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewColor_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewColor_G, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewColor_R, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpPolice As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblNewColor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblHoldColor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ImageList_Fonts As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CkChangeRefBlock As System.Windows.Forms.CheckBox
    Friend WithEvents DlgNewColorIndex As System.Windows.Forms.Panel
    Friend WithEvents HoldColor_B As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents HoldColor_G As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents HoldColor_R As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents DlgHoldColorIndex As System.Windows.Forms.Panel
    Friend WithEvents NewColor_B As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents NewColor_G As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents NewColor_R As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
