<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TsMateriel As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TswExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TswImportDatas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuWindows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TswCascade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TswVertical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TswHorizontal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TswCloseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TswArrangeIcons As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsOptDossiers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsClients As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsQuit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsCatalogue As System.Windows.Forms.ToolStripButton
    Friend WithEvents TswCtrlDatas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TswDataBase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TswMajNoClients As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents TsSymboles As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsCadNorm As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsCalibrage As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsElevation As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsLayerIsol As System.Windows.Forms.ToolStripButton
    Friend WithEvents UpdateDatasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFMDI))
        Dim BindingLed As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Status As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Updated As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Deleted As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Added As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ProgressBar As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.TsCadNorm = New System.Windows.Forms.ToolStripButton
        Me.TsLayerIsol = New System.Windows.Forms.ToolStripButton
        Me.TsMateriel = New System.Windows.Forms.ToolStripButton
        Me.TsSymboles = New System.Windows.Forms.ToolStripButton
        Me.TsCalibrage = New System.Windows.Forms.ToolStripButton
        Me.TsElevation = New System.Windows.Forms.ToolStripButton
        Me.TsClients = New System.Windows.Forms.ToolStripButton
        Me.TsQuit = New System.Windows.Forms.ToolStripButton
        Me.TsCatalogue = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.MnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.TswExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.TsOptDossiers = New System.Windows.Forms.ToolStripMenuItem
        Me.TswDataBase = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.TswImportDatas = New System.Windows.Forms.ToolStripMenuItem
        Me.TswCtrlDatas = New System.Windows.Forms.ToolStripMenuItem
        Me.TswMajNoClients = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateDatasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuWindows = New System.Windows.Forms.ToolStripMenuItem
        Me.TswCascade = New System.Windows.Forms.ToolStripMenuItem
        Me.TswVertical = New System.Windows.Forms.ToolStripMenuItem
        Me.TswHorizontal = New System.Windows.Forms.ToolStripMenuItem
        Me.TswCloseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.TswArrangeIcons = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.ToolStrip.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip.Enabled = False
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsCadNorm, Me.TsLayerIsol, Me.TsMateriel, Me.TsSymboles, Me.TsCalibrage, Me.TsElevation, Me.TsClients, Me.TsQuit, Me.TsCatalogue})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 23)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(1048, 25)
        Me.ToolStrip.TabIndex = 8
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'TsCadNorm
        '
        Me.TsCadNorm.Image = CType(resources.GetObject("TsCadNorm.Image"), System.Drawing.Image)
        Me.TsCadNorm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsCadNorm.Name = "TsCadNorm"
        Me.TsCadNorm.Size = New System.Drawing.Size(79, 22)
        Me.TsCadNorm.Text = "CadNorm"
        '
        'TsLayerIsol
        '
        Me.TsLayerIsol.Image = CType(resources.GetObject("TsLayerIsol.Image"), System.Drawing.Image)
        Me.TsLayerIsol.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsLayerIsol.Name = "TsLayerIsol"
        Me.TsLayerIsol.Size = New System.Drawing.Size(113, 22)
        Me.TsLayerIsol.Text = "Isole les Calques"
        '
        'TsMateriel
        '
        Me.TsMateriel.Image = CType(resources.GetObject("TsMateriel.Image"), System.Drawing.Image)
        Me.TsMateriel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsMateriel.Name = "TsMateriel"
        Me.TsMateriel.Size = New System.Drawing.Size(103, 22)
        Me.TsMateriel.Text = "Sortie Matériel"
        '
        'TsSymboles
        '
        Me.TsSymboles.Image = CType(resources.GetObject("TsSymboles.Image"), System.Drawing.Image)
        Me.TsSymboles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsSymboles.Name = "TsSymboles"
        Me.TsSymboles.Size = New System.Drawing.Size(121, 22)
        Me.TsSymboles.Text = "Gestion Symboles"
        '
        'TsCalibrage
        '
        Me.TsCalibrage.Image = CType(resources.GetObject("TsCalibrage.Image"), System.Drawing.Image)
        Me.TsCalibrage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsCalibrage.Name = "TsCalibrage"
        Me.TsCalibrage.Size = New System.Drawing.Size(82, 22)
        Me.TsCalibrage.Text = "Calibrages"
        '
        'TsElevation
        '
        Me.TsElevation.Image = CType(resources.GetObject("TsElevation.Image"), System.Drawing.Image)
        Me.TsElevation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsElevation.Name = "TsElevation"
        Me.TsElevation.Size = New System.Drawing.Size(80, 22)
        Me.TsElevation.Text = "Elévations"
        '
        'TsClients
        '
        Me.TsClients.Image = CType(resources.GetObject("TsClients.Image"), System.Drawing.Image)
        Me.TsClients.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsClients.Name = "TsClients"
        Me.TsClients.Size = New System.Drawing.Size(63, 22)
        Me.TsClients.Text = "Clients"
        '
        'TsQuit
        '
        Me.TsQuit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TsQuit.Image = CType(resources.GetObject("TsQuit.Image"), System.Drawing.Image)
        Me.TsQuit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsQuit.Name = "TsQuit"
        Me.TsQuit.Size = New System.Drawing.Size(64, 22)
        Me.TsQuit.Text = "Quitter"
        '
        'TsCatalogue
        '
        Me.TsCatalogue.Image = CType(resources.GetObject("TsCatalogue.Image"), System.Drawing.Image)
        Me.TsCatalogue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsCatalogue.Name = "TsCatalogue"
        Me.TsCatalogue.Size = New System.Drawing.Size(81, 22)
        Me.TsCatalogue.Text = "Catalogue"
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip.Enabled = False
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFile, Me.MnuView, Me.MnuSettings, Me.MnuTools, Me.MnuWindows, Me.MnuHelp})
        Me.MenuStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.MnuWindows
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip.Size = New System.Drawing.Size(1048, 23)
        Me.MenuStrip.TabIndex = 9
        Me.MenuStrip.Text = "MenuStrip"
        '
        'MnuFile
        '
        Me.MnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TswExit})
        Me.MnuFile.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.MnuFile.Name = "MnuFile"
        Me.MnuFile.Size = New System.Drawing.Size(54, 19)
        Me.MnuFile.Text = "&Fichier"
        '
        'TswExit
        '
        Me.TswExit.Name = "TswExit"
        Me.TswExit.Size = New System.Drawing.Size(111, 22)
        Me.TswExit.Text = "&Quitter"
        '
        'MnuView
        '
        Me.MnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.MnuView.Name = "MnuView"
        Me.MnuView.Size = New System.Drawing.Size(70, 19)
        Me.MnuView.Text = "&Affichage"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ToolBarToolStripMenuItem.Text = "&Barre d'outils"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Barre d'état"
        '
        'MnuSettings
        '
        Me.MnuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsOptDossiers, Me.TswDataBase})
        Me.MnuSettings.Name = "MnuSettings"
        Me.MnuSettings.Size = New System.Drawing.Size(61, 19)
        Me.MnuSettings.Text = "Options"
        '
        'TsOptDossiers
        '
        Me.TsOptDossiers.Image = CType(resources.GetObject("TsOptDossiers.Image"), System.Drawing.Image)
        Me.TsOptDossiers.Name = "TsOptDossiers"
        Me.TsOptDossiers.Size = New System.Drawing.Size(161, 22)
        Me.TsOptDossiers.Text = "Options dossiers"
        '
        'TswDataBase
        '
        Me.TswDataBase.Enabled = False
        Me.TswDataBase.Image = CType(resources.GetObject("TswDataBase.Image"), System.Drawing.Image)
        Me.TswDataBase.Name = "TswDataBase"
        Me.TswDataBase.Size = New System.Drawing.Size(161, 22)
        Me.TswDataBase.Text = "Base de donnée"
        Me.TswDataBase.ToolTipText = "Choisir une base de donnée Materiel/devis"
        '
        'MnuTools
        '
        Me.MnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TswImportDatas, Me.TswCtrlDatas, Me.TswMajNoClients, Me.UpdateDatasToolStripMenuItem})
        Me.MnuTools.Name = "MnuTools"
        Me.MnuTools.Size = New System.Drawing.Size(50, 19)
        Me.MnuTools.Text = "&Outils"
        '
        'TswImportDatas
        '
        Me.TswImportDatas.Image = CType(resources.GetObject("TswImportDatas.Image"), System.Drawing.Image)
        Me.TswImportDatas.Name = "TswImportDatas"
        Me.TswImportDatas.Size = New System.Drawing.Size(152, 22)
        Me.TswImportDatas.Text = "&Importe datas"
        '
        'TswCtrlDatas
        '
        Me.TswCtrlDatas.Image = CType(resources.GetObject("TswCtrlDatas.Image"), System.Drawing.Image)
        Me.TswCtrlDatas.Name = "TswCtrlDatas"
        Me.TswCtrlDatas.Size = New System.Drawing.Size(152, 22)
        Me.TswCtrlDatas.Text = "Contrôle Datas"
        '
        'TswMajNoClients
        '
        Me.TswMajNoClients.Enabled = False
        Me.TswMajNoClients.Name = "TswMajNoClients"
        Me.TswMajNoClients.Size = New System.Drawing.Size(152, 22)
        Me.TswMajNoClients.Text = "Maj No Clients"
        Me.TswMajNoClients.ToolTipText = "Mise à jour des Numéros de Clients"
        Me.TswMajNoClients.Visible = False
        '
        'UpdateDatasToolStripMenuItem
        '
        Me.UpdateDatasToolStripMenuItem.Enabled = False
        Me.UpdateDatasToolStripMenuItem.Name = "UpdateDatasToolStripMenuItem"
        Me.UpdateDatasToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UpdateDatasToolStripMenuItem.Text = "Update Datas"
        Me.UpdateDatasToolStripMenuItem.Visible = False
        '
        'MnuWindows
        '
        Me.MnuWindows.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TswCascade, Me.TswVertical, Me.TswHorizontal, Me.TswCloseAll, Me.TswArrangeIcons})
        Me.MnuWindows.Name = "MnuWindows"
        Me.MnuWindows.Size = New System.Drawing.Size(63, 19)
        Me.MnuWindows.Text = "F&enêtres"
        '
        'TswCascade
        '
        Me.TswCascade.Name = "TswCascade"
        Me.TswCascade.Size = New System.Drawing.Size(190, 22)
        Me.TswCascade.Text = "&Cascade"
        '
        'TswVertical
        '
        Me.TswVertical.Name = "TswVertical"
        Me.TswVertical.Size = New System.Drawing.Size(190, 22)
        Me.TswVertical.Text = "Mosaïque &verticale"
        '
        'TswHorizontal
        '
        Me.TswHorizontal.Name = "TswHorizontal"
        Me.TswHorizontal.Size = New System.Drawing.Size(190, 22)
        Me.TswHorizontal.Text = "Mosaïque &horizontale"
        '
        'TswCloseAll
        '
        Me.TswCloseAll.Name = "TswCloseAll"
        Me.TswCloseAll.Size = New System.Drawing.Size(190, 22)
        Me.TswCloseAll.Text = "&Fermer tout"
        '
        'TswArrangeIcons
        '
        Me.TswArrangeIcons.Name = "TswArrangeIcons"
        Me.TswArrangeIcons.Size = New System.Drawing.Size(190, 22)
        Me.TswArrangeIcons.Text = "&Réorganiser les icônes"
        '
        'MnuHelp
        '
        Me.MnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.MnuHelp.Name = "MnuHelp"
        Me.MnuHelp.Size = New System.Drawing.Size(24, 19)
        Me.MnuHelp.Text = "&?"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.AboutToolStripMenuItem.Text = "À pr&opos de..."
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 715)
        Me.StatusBar.Name = "StatusBar"
        Appearance1.BackColor = System.Drawing.Color.Lime
        BindingLed.Appearance = Appearance1
        BindingLed.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        BindingLed.Key = "BindingLed"
        BindingLed.Padding = New System.Drawing.Size(1, 0)
        BindingLed.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.StatusLamp
        BindingLed.Width = 20
        Status.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Status.Key = "Status"
        Status.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.TextHAlignAsString = "Right"
        Updated.Appearance = Appearance2
        Updated.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Updated.Key = "Updated"
        Updated.ToolTipText = "Enregistrements modifiés"
        Updated.Width = 75
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.TextHAlignAsString = "Right"
        Deleted.Appearance = Appearance3
        Deleted.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Deleted.Key = "Deleted"
        Deleted.ToolTipText = "Enregistrements supprimés"
        Deleted.Width = 75
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.TextHAlignAsString = "Right"
        Added.Appearance = Appearance4
        Added.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Added.Key = "Added"
        Added.ToolTipText = "Enregistrements additionnés"
        Added.Width = 75
        ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        ProgressBar.Key = "ProgressBar"
        Appearance5.BackColor = System.Drawing.Color.Transparent
        ProgressBar.ProgressBarInfo.Appearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop75
        ProgressBar.ProgressBarInfo.FillAppearance = Appearance6
        ProgressBar.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        ProgressBar.ProgressBarInfo.Value = 50
        ProgressBar.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
        ProgressBar.Width = 150
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {BindingLed, Status, Updated, Deleted, Added, ProgressBar})
        Me.StatusBar.Size = New System.Drawing.Size(1048, 23)
        Me.StatusBar.TabIndex = 18
        Me.StatusBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2000
        '
        'CFMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1048, 738)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(1000, 750)
        Me.Name = "CFMDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Applications SELREVEL"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
