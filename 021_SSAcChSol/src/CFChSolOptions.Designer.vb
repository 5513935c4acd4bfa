<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFChSolOptions
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFChSolOptions))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpDessin = New Infragistics.Win.Misc.UltraGroupBox
        Me.LstEchelle = New System.Windows.Forms.ComboBox
        Me.LblEchelle = New System.Windows.Forms.Label
        Me.GrpBoucle = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpRayon = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblRayon = New System.Windows.Forms.Label
        Me.OptArrondir = New System.Windows.Forms.CheckBox
        Me.LlbRemarque = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpEtiquette = New Infragistics.Win.Misc.UltraGroupBox
        Me.BtnOpenFolder = New Infragistics.Win.Misc.UltraButton
        Me.ChpEtiquette = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.OptInsEtiquette = New System.Windows.Forms.CheckBox
        Me.PbxDwg = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.BtnEtiquette = New Infragistics.Win.Misc.UltraButton
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOpenFile = New Infragistics.Win.Misc.UltraButton
        Me.LblUnit = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpDessin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDessin.SuspendLayout()
        CType(Me.GrpBoucle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBoucle.SuspendLayout()
        CType(Me.ChpRayon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.GrpEtiquette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpEtiquette.SuspendLayout()
        CType(Me.ChpEtiquette, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpDessin)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpBoucle)
        Me.UltraTabPageControl1.Controls.Add(Me.LlbRemarque)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(373, 230)
        '
        'GrpDessin
        '
        Me.GrpDessin.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpDessin.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpDessin.ContentAreaAppearance = Appearance1
        Me.GrpDessin.Controls.Add(Me.LstEchelle)
        Me.GrpDessin.Controls.Add(Me.LblEchelle)
        Me.GrpDessin.Location = New System.Drawing.Point(4, 4)
        Me.GrpDessin.Name = "GrpDessin"
        Me.GrpDessin.Size = New System.Drawing.Size(366, 53)
        Me.GrpDessin.TabIndex = 0
        Me.GrpDessin.Text = "Dessin"
        Me.GrpDessin.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LstEchelle
        '
        Me.LstEchelle.AccessibleDescription = "Echelle du dessin"
        Me.LstEchelle.Enabled = False
        Me.LstEchelle.ItemHeight = 13
        Me.LstEchelle.Location = New System.Drawing.Point(202, 25)
        Me.LstEchelle.Name = "LstEchelle"
        Me.LstEchelle.Size = New System.Drawing.Size(155, 21)
        Me.LstEchelle.TabIndex = 1
        '
        'LblEchelle
        '
        Me.LblEchelle.Location = New System.Drawing.Point(8, 28)
        Me.LblEchelle.Name = "LblEchelle"
        Me.LblEchelle.Size = New System.Drawing.Size(164, 16)
        Me.LblEchelle.TabIndex = 0
        Me.LblEchelle.Text = "Echelle du dessin"
        '
        'GrpBoucle
        '
        Me.GrpBoucle.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpBoucle.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpBoucle.ContentAreaAppearance = Appearance2
        Me.GrpBoucle.Controls.Add(Me.LblUnit)
        Me.GrpBoucle.Controls.Add(Me.ChpRayon)
        Me.GrpBoucle.Controls.Add(Me.LblRayon)
        Me.GrpBoucle.Controls.Add(Me.OptArrondir)
        Me.GrpBoucle.Location = New System.Drawing.Point(4, 60)
        Me.GrpBoucle.Name = "GrpBoucle"
        Me.GrpBoucle.Size = New System.Drawing.Size(366, 112)
        Me.GrpBoucle.TabIndex = 1
        Me.GrpBoucle.Text = "Boucle"
        Me.GrpBoucle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpRayon
        '
        Me.ChpRayon.AutoSize = False
        Me.ChpRayon.Location = New System.Drawing.Point(248, 23)
        Me.ChpRayon.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpRayon.MaskInput = "nnn"
        Me.ChpRayon.MaxValue = 999.0R
        Me.ChpRayon.MinValue = 0.0R
        Me.ChpRayon.Name = "ChpRayon"
        Me.ChpRayon.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpRayon.Size = New System.Drawing.Size(64, 21)
        Me.ChpRayon.TabIndex = 2
        Me.ChpRayon.Value = 50.0R
        '
        'LblRayon
        '
        Me.LblRayon.BackColor = System.Drawing.Color.Transparent
        Me.LblRayon.Location = New System.Drawing.Point(199, 24)
        Me.LblRayon.Name = "LblRayon"
        Me.LblRayon.Size = New System.Drawing.Size(43, 20)
        Me.LblRayon.TabIndex = 1
        Me.LblRayon.Text = "Rayon"
        Me.LblRayon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OptArrondir
        '
        Me.OptArrondir.Location = New System.Drawing.Point(8, 26)
        Me.OptArrondir.Name = "OptArrondir"
        Me.OptArrondir.Size = New System.Drawing.Size(312, 20)
        Me.OptArrondir.TabIndex = 0
        Me.OptArrondir.Text = "Arrondir les angles"
        '
        'LlbRemarque
        '
        Me.LlbRemarque.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LlbRemarque.BackColorInternal = System.Drawing.Color.Transparent
        Me.LlbRemarque.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.LlbRemarque.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.LlbRemarque.Location = New System.Drawing.Point(2, 176)
        Me.LlbRemarque.Name = "LlbRemarque"
        Me.LlbRemarque.Padding = New System.Drawing.Size(10, 0)
        Me.LlbRemarque.Size = New System.Drawing.Size(368, 48)
        Me.LlbRemarque.TabIndex = 2
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.GrpEtiquette)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(373, 230)
        '
        'GrpEtiquette
        '
        Me.GrpEtiquette.BackColorInternal = System.Drawing.Color.Transparent
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.GrpEtiquette.ContentAreaAppearance = Appearance3
        Me.GrpEtiquette.Controls.Add(Me.BtnOpenFile)
        Me.GrpEtiquette.Controls.Add(Me.BtnOpenFolder)
        Me.GrpEtiquette.Controls.Add(Me.ChpEtiquette)
        Me.GrpEtiquette.Controls.Add(Me.OptInsEtiquette)
        Me.GrpEtiquette.Controls.Add(Me.PbxDwg)
        Me.GrpEtiquette.Controls.Add(Me.BtnEtiquette)
        Me.GrpEtiquette.Location = New System.Drawing.Point(4, 4)
        Me.GrpEtiquette.Name = "GrpEtiquette"
        Me.GrpEtiquette.Size = New System.Drawing.Size(365, 220)
        Me.GrpEtiquette.TabIndex = 0
        Me.GrpEtiquette.Text = "Etiquette"
        Me.GrpEtiquette.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'BtnOpenFolder
        '
        Me.BtnOpenFolder.AcceptsFocus = False
        Me.BtnOpenFolder.Location = New System.Drawing.Point(206, 74)
        Me.BtnOpenFolder.Name = "BtnOpenFolder"
        Me.BtnOpenFolder.Size = New System.Drawing.Size(152, 25)
        Me.BtnOpenFolder.TabIndex = 4
        Me.BtnOpenFolder.Text = "Ouvrir l'emplacement"
        Me.BtnOpenFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'ChpEtiquette
        '
        Me.ChpEtiquette.Location = New System.Drawing.Point(8, 24)
        Me.ChpEtiquette.Name = "ChpEtiquette"
        Me.ChpEtiquette.ReadOnly = True
        Me.ChpEtiquette.Size = New System.Drawing.Size(320, 21)
        Me.ChpEtiquette.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.ChpEtiquette, "Nom : ")
        '
        'OptInsEtiquette
        '
        Me.OptInsEtiquette.Location = New System.Drawing.Point(8, 48)
        Me.OptInsEtiquette.Name = "OptInsEtiquette"
        Me.OptInsEtiquette.Size = New System.Drawing.Size(312, 20)
        Me.OptInsEtiquette.TabIndex = 2
        Me.OptInsEtiquette.Text = "Positionner directement l'étiquette"
        '
        'PbxDwg
        '
        Me.PbxDwg.BackColor = System.Drawing.Color.White
        Me.PbxDwg.BorderShadowColor = System.Drawing.Color.Empty
        Me.PbxDwg.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.PbxDwg.Location = New System.Drawing.Point(8, 74)
        Me.PbxDwg.Name = "PbxDwg"
        Me.PbxDwg.Size = New System.Drawing.Size(192, 105)
        Me.PbxDwg.TabIndex = 3
        '
        'BtnEtiquette
        '
        Me.BtnEtiquette.AcceptsFocus = False
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnEtiquette.Appearance = Appearance4
        Me.BtnEtiquette.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnEtiquette.Location = New System.Drawing.Point(334, 24)
        Me.BtnEtiquette.Name = "BtnEtiquette"
        Me.BtnEtiquette.ShowFocusRect = False
        Me.BtnEtiquette.Size = New System.Drawing.Size(24, 20)
        Me.BtnEtiquette.TabIndex = 1
        '
        'Tab
        '
        Me.Tab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Location = New System.Drawing.Point(4, 4)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(377, 256)
        Me.Tab.TabIndex = 2
        UltraTab1.Key = "Options"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Options"
        UltraTab2.Key = "Etiquette"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Etiquette"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(373, 230)
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnOk.Location = New System.Drawing.Point(291, 268)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(84, 28)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "O&k"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(8, 268)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(84, 28)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOpenFile
        '
        Me.BtnOpenFile.AcceptsFocus = False
        Me.BtnOpenFile.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnOpenFile.Location = New System.Drawing.Point(206, 105)
        Me.BtnOpenFile.Name = "BtnOpenFile"
        Me.BtnOpenFile.Size = New System.Drawing.Size(152, 25)
        Me.BtnOpenFile.TabIndex = 5
        Me.BtnOpenFile.Text = "Ouvrir le fichier"
        Me.BtnOpenFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'LblUnit
        '
        Me.LblUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblUnit.Location = New System.Drawing.Point(318, 28)
        Me.LblUnit.Name = "LblUnit"
        Me.LblUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblUnit.TabIndex = 3
        Me.LblUnit.Text = "[cm]"
        '
        'CFChSolOptions
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(385, 302)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.Tab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFChSolOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GrpDessin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDessin.ResumeLayout(False)
        CType(Me.GrpBoucle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBoucle.ResumeLayout(False)
        CType(Me.ChpRayon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.GrpEtiquette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpEtiquette.ResumeLayout(False)
        Me.GrpEtiquette.PerformLayout()
        CType(Me.ChpEtiquette, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LlbRemarque As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpEtiquette As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnEtiquette As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PbxDwg As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents OptInsEtiquette As System.Windows.Forms.CheckBox
    Friend WithEvents GrpBoucle As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblRayon As System.Windows.Forms.Label
    Friend WithEvents OptArrondir As System.Windows.Forms.CheckBox
    Friend WithEvents GrpDessin As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LstEchelle As System.Windows.Forms.ComboBox
    Friend WithEvents LblEchelle As System.Windows.Forms.Label
    Friend WithEvents ChpRayon As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpEtiquette As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnOpenFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOpenFile As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblUnit As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
