Partial Class CFFiltre
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblFiltre As System.Windows.Forms.Label
    Friend WithEvents GrpDésignation As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpFiles As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OptFolderPath As System.Windows.Forms.CheckBox
    Friend WithEvents Filtre As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpStartPath As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpFiltre1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChpFiltre2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChpFiltre3 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChpFiltre As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptSubDir As System.Windows.Forms.CheckBox
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("60 x 50 cm", Infragistics.Win.ToolTipImage.Info, "Exemple Filtre{3}:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("MODERNA;AROLLA", Infragistics.Win.ToolTipImage.Info, "Exemple Filtre{2}:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Lavabo", Infragistics.Win.ToolTipImage.Info, "Exemple Filtre{1}:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton5 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFFiltre))
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.GrpDésignation = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpFiltre3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.ChpFiltre2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.ChpFiltre1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblFiltre = New System.Windows.Forms.Label
        Me.GrpFiles = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpFiltre = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.OptSubDir = New System.Windows.Forms.CheckBox
        Me.OptFolderPath = New System.Windows.Forms.CheckBox
        Me.ChpStartPath = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.GrpDésignation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDésignation.SuspendLayout()
        CType(Me.ChpFiltre3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFiltre2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFiltre1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFiles.SuspendLayout()
        CType(Me.ChpFiltre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpStartPath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(192, 256)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(88, 28)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "Ok"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(8, 256)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(88, 28)
        Me.BtnAnnuler.TabIndex = 4
        Me.BtnAnnuler.Text = "Annuler"
        '
        'GrpDésignation
        '
        Me.GrpDésignation.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpDésignation.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedRaised
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpDésignation.ContentAreaAppearance = Appearance1
        Me.GrpDésignation.Controls.Add(Me.ChpFiltre3)
        Me.GrpDésignation.Controls.Add(Me.ChpFiltre2)
        Me.GrpDésignation.Controls.Add(Me.ChpFiltre1)
        Me.GrpDésignation.Controls.Add(Me.Label2)
        Me.GrpDésignation.Controls.Add(Me.Label1)
        Me.GrpDésignation.Controls.Add(Me.LblFiltre)
        Me.GrpDésignation.Location = New System.Drawing.Point(8, 8)
        Me.GrpDésignation.Name = "GrpDésignation"
        Me.GrpDésignation.Size = New System.Drawing.Size(272, 108)
        Me.GrpDésignation.TabIndex = 0
        Me.GrpDésignation.Text = "Désignation du Symbole"
        Me.GrpDésignation.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpFiltre3
        '
        EditorButton1.Text = "*"
        Me.ChpFiltre3.ButtonsRight.Add(EditorButton1)
        Me.ChpFiltre3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.ChpFiltre3.Location = New System.Drawing.Point(60, 76)
        Me.ChpFiltre3.Name = "ChpFiltre3"
        Me.ChpFiltre3.Nullable = False
        Me.ChpFiltre3.NullText = "*"
        Me.ChpFiltre3.Size = New System.Drawing.Size(204, 21)
        Me.ChpFiltre3.TabIndex = 5
        Me.ChpFiltre3.Text = "*"
        UltraToolTipInfo1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo1.ToolTipText = "60 x 50 cm"
        UltraToolTipInfo1.ToolTipTitle = "Exemple Filtre{3}:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpFiltre3, UltraToolTipInfo1)
        '
        'ChpFiltre2
        '
        EditorButton2.Text = "*"
        Me.ChpFiltre2.ButtonsRight.Add(EditorButton2)
        Me.ChpFiltre2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.ChpFiltre2.Location = New System.Drawing.Point(60, 52)
        Me.ChpFiltre2.Name = "ChpFiltre2"
        Me.ChpFiltre2.Nullable = False
        Me.ChpFiltre2.NullText = "*"
        Me.ChpFiltre2.Size = New System.Drawing.Size(204, 21)
        Me.ChpFiltre2.TabIndex = 4
        Me.ChpFiltre2.Text = "*"
        UltraToolTipInfo2.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo2.ToolTipText = "MODERNA;AROLLA"
        UltraToolTipInfo2.ToolTipTitle = "Exemple Filtre{2}:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpFiltre2, UltraToolTipInfo2)
        '
        'ChpFiltre1
        '
        EditorButton3.Text = "*"
        Me.ChpFiltre1.ButtonsRight.Add(EditorButton3)
        Me.ChpFiltre1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.ChpFiltre1.Location = New System.Drawing.Point(60, 28)
        Me.ChpFiltre1.Name = "ChpFiltre1"
        Me.ChpFiltre1.Nullable = False
        Me.ChpFiltre1.NullText = "*"
        Me.ChpFiltre1.Size = New System.Drawing.Size(204, 21)
        Me.ChpFiltre1.TabIndex = 3
        Me.ChpFiltre1.Text = "*"
        UltraToolTipInfo3.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo3.ToolTipText = "Lavabo"
        UltraToolTipInfo3.ToolTipTitle = "Exemple Filtre{1}:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpFiltre1, UltraToolTipInfo3)
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Filtre{3}"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(8, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Filtre{2}"
        '
        'LblFiltre
        '
        Me.LblFiltre.BackColor = System.Drawing.Color.Transparent
        Me.LblFiltre.ForeColor = System.Drawing.Color.Red
        Me.LblFiltre.Location = New System.Drawing.Point(8, 32)
        Me.LblFiltre.Name = "LblFiltre"
        Me.LblFiltre.Size = New System.Drawing.Size(48, 12)
        Me.LblFiltre.TabIndex = 0
        Me.LblFiltre.Text = "Filtre{1}"
        '
        'GrpFiles
        '
        Me.GrpFiles.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpFiles.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedRaised
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpFiles.ContentAreaAppearance = Appearance2
        Me.GrpFiles.Controls.Add(Me.ChpFiltre)
        Me.GrpFiles.Controls.Add(Me.OptSubDir)
        Me.GrpFiles.Controls.Add(Me.OptFolderPath)
        Me.GrpFiles.Controls.Add(Me.ChpStartPath)
        Me.GrpFiles.Controls.Add(Me.Label3)
        Me.GrpFiles.Location = New System.Drawing.Point(8, 124)
        Me.GrpFiles.Name = "GrpFiles"
        Me.GrpFiles.Size = New System.Drawing.Size(272, 124)
        Me.GrpFiles.TabIndex = 1
        Me.GrpFiles.Text = "FolderPaths de recherche"
        Me.GrpFiles.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpFiltre
        '
        EditorButton4.Text = "*"
        Me.ChpFiltre.ButtonsRight.Add(EditorButton4)
        Me.ChpFiltre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.ChpFiltre.Location = New System.Drawing.Point(60, 92)
        Me.ChpFiltre.Name = "ChpFiltre"
        Me.ChpFiltre.Size = New System.Drawing.Size(204, 21)
        Me.ChpFiltre.TabIndex = 4
        '
        'OptSubDir
        '
        Me.OptSubDir.Location = New System.Drawing.Point(8, 72)
        Me.OptSubDir.Name = "OptSubDir"
        Me.OptSubDir.Size = New System.Drawing.Size(256, 16)
        Me.OptSubDir.TabIndex = 2
        Me.OptSubDir.Text = "Inclure les Sous-Dossiers"
        '
        'OptFolderPath
        '
        Me.OptFolderPath.Location = New System.Drawing.Point(8, 24)
        Me.OptFolderPath.Name = "OptFolderPath"
        Me.OptFolderPath.Size = New System.Drawing.Size(256, 16)
        Me.OptFolderPath.TabIndex = 0
        Me.OptFolderPath.Text = "Rechercher à partir du FolderPath"
        '
        'ChpStartPath
        '
        Me.ChpStartPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.Gainsboro
        Appearance3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChpStartPath.Appearance = Appearance3
        Me.ChpStartPath.BackColor = System.Drawing.Color.Gainsboro
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton5.Appearance = Appearance4
        EditorButton5.Text = ""
        EditorButton5.Width = 21
        Me.ChpStartPath.ButtonsRight.Add(EditorButton5)
        Me.ChpStartPath.ImageTransparentColor = System.Drawing.Color.Silver
        Me.ChpStartPath.Location = New System.Drawing.Point(8, 44)
        Me.ChpStartPath.Name = "ChpStartPath"
        Me.ChpStartPath.ReadOnly = True
        Me.ChpStartPath.Size = New System.Drawing.Size(256, 21)
        Me.ChpStartPath.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(8, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Filtre"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAppliquer.Location = New System.Drawing.Point(100, 256)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(88, 28)
        Me.BtnAppliquer.TabIndex = 3
        Me.BtnAppliquer.Text = "Appliquer"
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'CFFiltre
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(286, 290)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.GrpFiles)
        Me.Controls.Add(Me.GrpDésignation)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CFFiltre"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filtre avancé"
        Me.TopMost = True
        CType(Me.GrpDésignation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDésignation.ResumeLayout(False)
        Me.GrpDésignation.PerformLayout()
        CType(Me.ChpFiltre3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpFiltre2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpFiltre1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFiles.ResumeLayout(False)
        Me.GrpFiles.PerformLayout()
        CType(Me.ChpFiltre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpStartPath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
