<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcSymLayers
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
    Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab(True)
    Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcSymLayers))
    Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Me.GrpLayers = New Infragistics.Win.Misc.UltraGroupBox
    Me.BtnDefault = New Infragistics.Win.Misc.UltraButton
    Me.BtnAllsOff = New Infragistics.Win.Misc.UltraButton
    Me.BtnAllsOn = New Infragistics.Win.Misc.UltraButton
    Me.CkPts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.CkTextes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.CkMarques = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.CkCotes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.CkAxes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Me.GrpDefLayers = New Infragistics.Win.Misc.UltraGroupBox
    Me.CdkPts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.CdkTextes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.CdkMarques = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.CdkCotes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.CdkAxes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
    Me.BtnOk = New Infragistics.Win.Misc.UltraButton
    Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
    Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl
    Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Me.UltraTabPageControl1.SuspendLayout()
    CType(Me.GrpLayers, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GrpLayers.SuspendLayout()
    CType(Me.CkPts, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CkTextes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CkMarques, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CkCotes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CkAxes, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UltraTabPageControl2.SuspendLayout()
    CType(Me.GrpDefLayers, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GrpDefLayers.SuspendLayout()
    CType(Me.CdkPts, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CdkTextes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CdkMarques, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CdkCotes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CdkAxes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Tab.SuspendLayout()
    Me.SuspendLayout()
    '
    'UltraTabPageControl1
    '
    Me.UltraTabPageControl1.Controls.Add(Me.GrpLayers)
    Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
    Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
    Me.UltraTabPageControl1.Size = New System.Drawing.Size(387, 183)
    '
    'GrpLayers
    '
    Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
    Me.GrpLayers.ContentAreaAppearance = Appearance16
    Me.GrpLayers.Controls.Add(Me.BtnDefault)
    Me.GrpLayers.Controls.Add(Me.BtnAllsOff)
    Me.GrpLayers.Controls.Add(Me.BtnAllsOn)
    Me.GrpLayers.Controls.Add(Me.CkPts)
    Me.GrpLayers.Controls.Add(Me.CkTextes)
    Me.GrpLayers.Controls.Add(Me.CkMarques)
    Me.GrpLayers.Controls.Add(Me.CkCotes)
    Me.GrpLayers.Controls.Add(Me.CkAxes)
    Me.GrpLayers.Location = New System.Drawing.Point(5, 5)
    Me.GrpLayers.Name = "GrpLayers"
    Me.GrpLayers.Size = New System.Drawing.Size(376, 174)
    Me.GrpLayers.TabIndex = 8
    Me.GrpLayers.Text = "Etat des calques Symboles (SSYM_*)"
    Me.GrpLayers.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
    '
    'BtnDefault
    '
    Me.BtnDefault.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
    Me.BtnDefault.Location = New System.Drawing.Point(262, 132)
    Me.BtnDefault.Name = "BtnDefault"
    Me.BtnDefault.Size = New System.Drawing.Size(103, 32)
    Me.BtnDefault.TabIndex = 9
    Me.BtnDefault.Text = "&Défaut"
    '
    'BtnAllsOff
    '
    Me.BtnAllsOff.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
    Me.BtnAllsOff.Location = New System.Drawing.Point(262, 68)
    Me.BtnAllsOff.Name = "BtnAllsOff"
    Me.BtnAllsOff.Size = New System.Drawing.Size(103, 32)
    Me.BtnAllsOff.TabIndex = 8
    Me.BtnAllsOff.Text = "Tous &Désactivés"
    '
    'BtnAllsOn
    '
    Me.BtnAllsOn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
    Me.BtnAllsOn.Location = New System.Drawing.Point(262, 30)
    Me.BtnAllsOn.Name = "BtnAllsOn"
    Me.BtnAllsOn.Size = New System.Drawing.Size(103, 32)
    Me.BtnAllsOn.TabIndex = 7
    Me.BtnAllsOn.Text = "Tous &Activés"
    '
    'CkPts
    '
    Me.CkPts.BackColor = System.Drawing.Color.Transparent
    Me.CkPts.BackColorInternal = System.Drawing.Color.Transparent
    Me.CkPts.Location = New System.Drawing.Point(10, 138)
    Me.CkPts.Name = "CkPts"
    Me.CkPts.Size = New System.Drawing.Size(202, 21)
    Me.CkPts.TabIndex = 4
    Me.CkPts.Text = "Calque des Références de point"
    '
    'CkTextes
    '
    Me.CkTextes.BackColor = System.Drawing.Color.Transparent
    Me.CkTextes.BackColorInternal = System.Drawing.Color.Transparent
    Me.CkTextes.Location = New System.Drawing.Point(10, 111)
    Me.CkTextes.Name = "CkTextes"
    Me.CkTextes.Size = New System.Drawing.Size(202, 21)
    Me.CkTextes.TabIndex = 3
    Me.CkTextes.Text = "Calque des Textes"
    '
    'CkMarques
    '
    Me.CkMarques.BackColor = System.Drawing.Color.Transparent
    Me.CkMarques.BackColorInternal = System.Drawing.Color.Transparent
    Me.CkMarques.Location = New System.Drawing.Point(10, 84)
    Me.CkMarques.Name = "CkMarques"
    Me.CkMarques.Size = New System.Drawing.Size(202, 21)
    Me.CkMarques.TabIndex = 2
    Me.CkMarques.Text = "Calque des Marques"
    '
    'CkCotes
    '
    Me.CkCotes.BackColor = System.Drawing.Color.Transparent
    Me.CkCotes.BackColorInternal = System.Drawing.Color.Transparent
    Me.CkCotes.Location = New System.Drawing.Point(10, 57)
    Me.CkCotes.Name = "CkCotes"
    Me.CkCotes.Size = New System.Drawing.Size(202, 21)
    Me.CkCotes.TabIndex = 1
    Me.CkCotes.Text = "Calque des Cotes"
    '
    'CkAxes
    '
    Me.CkAxes.BackColor = System.Drawing.Color.Transparent
    Me.CkAxes.BackColorInternal = System.Drawing.Color.Transparent
    Me.CkAxes.Location = New System.Drawing.Point(10, 30)
    Me.CkAxes.Name = "CkAxes"
    Me.CkAxes.Size = New System.Drawing.Size(202, 21)
    Me.CkAxes.TabIndex = 0
    Me.CkAxes.Text = "Calque des Axes"
    '
    'UltraTabPageControl2
    '
    Me.UltraTabPageControl2.Controls.Add(Me.GrpDefLayers)
    Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
    Me.UltraTabPageControl2.Size = New System.Drawing.Size(387, 183)
    '
    'GrpDefLayers
    '
    Me.GrpDefLayers.Controls.Add(Me.CdkPts)
    Me.GrpDefLayers.Controls.Add(Me.CdkTextes)
    Me.GrpDefLayers.Controls.Add(Me.CdkMarques)
    Me.GrpDefLayers.Controls.Add(Me.CdkCotes)
    Me.GrpDefLayers.Controls.Add(Me.CdkAxes)
    Me.GrpDefLayers.Location = New System.Drawing.Point(5, 5)
    Me.GrpDefLayers.Name = "GrpDefLayers"
    Me.GrpDefLayers.Size = New System.Drawing.Size(376, 174)
    Me.GrpDefLayers.TabIndex = 9
    Me.GrpDefLayers.Text = "Etat des calques Symboles par défaut"
    Me.GrpDefLayers.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
    '
    'CdkPts
    '
    Me.CdkPts.BackColor = System.Drawing.Color.Transparent
    Me.CdkPts.BackColorInternal = System.Drawing.Color.Transparent
    Me.CdkPts.Location = New System.Drawing.Point(10, 138)
    Me.CdkPts.Name = "CdkPts"
    Me.CdkPts.Size = New System.Drawing.Size(202, 21)
    Me.CdkPts.TabIndex = 4
    Me.CdkPts.Text = "Calque des Références de point"
    '
    'CdkTextes
    '
    Me.CdkTextes.BackColor = System.Drawing.Color.Transparent
    Me.CdkTextes.BackColorInternal = System.Drawing.Color.Transparent
    Me.CdkTextes.Location = New System.Drawing.Point(10, 111)
    Me.CdkTextes.Name = "CdkTextes"
    Me.CdkTextes.Size = New System.Drawing.Size(202, 21)
    Me.CdkTextes.TabIndex = 3
    Me.CdkTextes.Text = "Calque des Textes"
    '
    'CdkMarques
    '
    Me.CdkMarques.BackColor = System.Drawing.Color.Transparent
    Me.CdkMarques.BackColorInternal = System.Drawing.Color.Transparent
    Me.CdkMarques.Location = New System.Drawing.Point(10, 84)
    Me.CdkMarques.Name = "CdkMarques"
    Me.CdkMarques.Size = New System.Drawing.Size(202, 21)
    Me.CdkMarques.TabIndex = 2
    Me.CdkMarques.Text = "Calque des Marques"
    '
    'CdkCotes
    '
    Me.CdkCotes.BackColor = System.Drawing.Color.Transparent
    Me.CdkCotes.BackColorInternal = System.Drawing.Color.Transparent
    Me.CdkCotes.Location = New System.Drawing.Point(10, 57)
    Me.CdkCotes.Name = "CdkCotes"
    Me.CdkCotes.Size = New System.Drawing.Size(202, 21)
    Me.CdkCotes.TabIndex = 1
    Me.CdkCotes.Text = "Calque des Cotes"
    '
    'CdkAxes
    '
    Me.CdkAxes.BackColor = System.Drawing.Color.Transparent
    Me.CdkAxes.BackColorInternal = System.Drawing.Color.Transparent
    Me.CdkAxes.Location = New System.Drawing.Point(10, 30)
    Me.CdkAxes.Name = "CdkAxes"
    Me.CdkAxes.Size = New System.Drawing.Size(202, 21)
    Me.CdkAxes.TabIndex = 0
    Me.CdkAxes.Text = "Calque des Axes"
    '
    'BtnAnnuler
    '
    Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
    Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.BtnAnnuler.Location = New System.Drawing.Point(5, 220)
    Me.BtnAnnuler.Name = "BtnAnnuler"
    Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
    Me.BtnAnnuler.TabIndex = 5
    Me.BtnAnnuler.Text = "&Annuler"
    '
    'BtnOk
    '
    Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
    Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.BtnOk.Location = New System.Drawing.Point(300, 220)
    Me.BtnOk.Name = "BtnOk"
    Me.BtnOk.Size = New System.Drawing.Size(96, 32)
    Me.BtnOk.TabIndex = 4
    Me.BtnOk.Text = "O&k"
    '
    'BtnAppliquer
    '
    Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
    Me.BtnAppliquer.Location = New System.Drawing.Point(198, 220)
    Me.BtnAppliquer.Name = "BtnAppliquer"
    Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
    Me.BtnAppliquer.TabIndex = 6
    Me.BtnAppliquer.Text = "&Appliquer"
    '
    'Tab
    '
    Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
    Me.Tab.Controls.Add(Me.UltraTabPageControl1)
    Me.Tab.Controls.Add(Me.UltraTabPageControl2)
    Me.Tab.Location = New System.Drawing.Point(5, 5)
    Me.Tab.Name = "Tab"
    Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
    Me.Tab.Size = New System.Drawing.Size(391, 209)
    Me.Tab.TabIndex = 8
    UltraTab1.TabPage = Me.UltraTabPageControl1
    UltraTab1.Text = "Etat"
    UltraTab2.TabPage = Me.UltraTabPageControl2
    UltraTab2.Text = "Défaut"
    Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
    Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
    '
    'UltraTabSharedControlsPage1
    '
    Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
    Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(387, 183)
    '
    'CFAcSymLayers
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.ClientSize = New System.Drawing.Size(402, 259)
    Me.Controls.Add(Me.Tab)
    Me.Controls.Add(Me.BtnAppliquer)
    Me.Controls.Add(Me.BtnAnnuler)
    Me.Controls.Add(Me.BtnOk)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "CFAcSymLayers"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = " Calques Symbole"
    Me.UltraTabPageControl1.ResumeLayout(False)
    CType(Me.GrpLayers, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GrpLayers.ResumeLayout(False)
    CType(Me.CkPts, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CkTextes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CkMarques, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CkCotes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CkAxes, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UltraTabPageControl2.ResumeLayout(False)
    CType(Me.GrpDefLayers, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GrpDefLayers.ResumeLayout(False)
    CType(Me.CdkPts, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CdkTextes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CdkMarques, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CdkCotes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CdkAxes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Tab.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
  Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
  Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
  Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
  Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
  Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
  Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
  Friend WithEvents GrpLayers As Infragistics.Win.Misc.UltraGroupBox
  Friend WithEvents BtnDefault As Infragistics.Win.Misc.UltraButton
  Friend WithEvents BtnAllsOff As Infragistics.Win.Misc.UltraButton
  Friend WithEvents BtnAllsOn As Infragistics.Win.Misc.UltraButton
  Friend WithEvents CkPts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents CkTextes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents CkMarques As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents CkCotes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents CkAxes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents GrpDefLayers As Infragistics.Win.Misc.UltraGroupBox
  Friend WithEvents CdkPts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents CdkTextes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents CdkMarques As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents CdkCotes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents CdkAxes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
