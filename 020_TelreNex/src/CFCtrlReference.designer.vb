<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFCtrlReference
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem(Nothing, New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing)}, Nothing)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFCtrlReference))
        Dim StatusSubItem As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Status")
        Dim NumSubItem As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("NbItems")
        Dim DeleteSubItem As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("NbDelete")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Arrêter le contrôle", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Contrôle les références de Symbole", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enregistre les modifications", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.LvwStatus = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblDeleted = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.OptMajDésignation = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStop = New Infragistics.Win.Misc.UltraButton()
        Me.ProgressBar = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.ChpDatasource = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDatasource = New Infragistics.Win.Misc.UltraLabel()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.BtnCtrl = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.BtnUpdateDatas = New Infragistics.Win.Misc.UltraButton()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.OptMajDésignation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDatasource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.controls.Add(Me.LblStatus)
        Me.UltraTabPageControl1.controls.Add(Me.LvwStatus)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(484, 195)
        '
        'LblStatus
        '
        Me.LblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus.Appearance = Appearance1
        Me.LblStatus.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.LblStatus.Location = New System.Drawing.Point(3, 3)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(478, 38)
        Me.LblStatus.TabIndex = 1
        Me.LblStatus.Text = "LblStatus"
        '
        'LvwStatus
        '
        Me.LvwStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraListViewItem1.Key = "11"
        Me.LvwStatus.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem1})
        Me.LvwStatus.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.LvwStatus.ItemSettings.DefaultImage = CType(resources.GetObject("LvwStatus.ItemSettings.DefaultImage"), System.Drawing.Image)
        Me.LvwStatus.ItemSettings.HideSelection = False
        Me.LvwStatus.Location = New System.Drawing.Point(3, 47)
        Me.LvwStatus.MainColumn.Text = "Traitement"
        Me.LvwStatus.MainColumn.VisiblePositionInDetailsView = 0
        Me.LvwStatus.MainColumn.Width = 250
        Me.LvwStatus.Name = "LvwStatus"
        Me.LvwStatus.Size = New System.Drawing.Size(478, 145)
        StatusSubItem.Key = "Status"
        StatusSubItem.Text = "Status"
        StatusSubItem.VisiblePositionInDetailsView = 3
        StatusSubItem.Width = 81
        NumSubItem.Key = "NbItems"
        NumSubItem.Text = "Traité(s)"
        NumSubItem.VisiblePositionInDetailsView = 1
        NumSubItem.Width = 65
        DeleteSubItem.Key = "NbDelete"
        DeleteSubItem.Text = "Supprimé(s)"
        DeleteSubItem.VisiblePositionInDetailsView = 2
        DeleteSubItem.Width = 78
        Me.LvwStatus.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {StatusSubItem, NumSubItem, DeleteSubItem})
        Me.LvwStatus.TabIndex = 0
        Me.LvwStatus.Text = "UltraListView"
        Me.LvwStatus.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LvwStatus.ViewSettingsDetails.AllowColumnMoving = False
        Me.LvwStatus.ViewSettingsDetails.AllowColumnSizing = False
        Me.LvwStatus.ViewSettingsDetails.AllowColumnSorting = False
        Me.LvwStatus.ViewSettingsDetails.ColumnsShowSortIndicators = False
        Me.LvwStatus.ViewSettingsDetails.FullRowSelect = True
        Me.LvwStatus.ViewSettingsDetails.ImageList = Me.ImageList
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        Me.ImageList.Images.SetKeyName(2, "")
        Me.ImageList.Images.SetKeyName(3, "")
        Me.ImageList.Images.SetKeyName(4, "Info.ico")
        Me.ImageList.Images.SetKeyName(5, "Import.ico")
        Me.ImageList.Images.SetKeyName(6, "Savedb.ico")
        Me.ImageList.Images.SetKeyName(7, "Stop.ico")
        Me.ImageList.Images.SetKeyName(8, "db.ico")
        Me.ImageList.Images.SetKeyName(9, "DataSaved.ico")
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.controls.Add(Me.LblDeleted)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(484, 195)
        '
        'LblDeleted
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Me.LblDeleted.Appearance = Appearance13
        Me.LblDeleted.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Me.LblDeleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDeleted.Location = New System.Drawing.Point(0, 0)
        Me.LblDeleted.Name = "LblDeleted"
        Me.LblDeleted.ScrollBarDisplayStyle = Infragistics.Win.UltraWinScrollBar.ScrollBarDisplayStyle.Never
        Me.LblDeleted.Size = New System.Drawing.Size(484, 195)
        Me.LblDeleted.TabIndex = 0
        Me.LblDeleted.TabStop = True
        Me.LblDeleted.Value = ""
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.controls.Add(Me.OptMajDésignation)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(484, 195)
        '
        'OptMajDésignation
        '
        Me.OptMajDésignation.BackColor = System.Drawing.Color.Transparent
        Me.OptMajDésignation.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptMajDésignation.Location = New System.Drawing.Point(5, 5)
        Me.OptMajDésignation.Name = "OptMajDésignation"
        Me.OptMajDésignation.Size = New System.Drawing.Size(476, 21)
        Me.OptMajDésignation.TabIndex = 0
        Me.OptMajDésignation.Text = "Met à jour la désignation de symbole"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 290)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(78, 24)
        Me.BtnAnnuler.TabIndex = 44
        Me.BtnAnnuler.Text = "Annuler"
        UltraToolTipInfo8.ToolTipText = "Annuler"
        UltraToolTipInfo8.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo8)
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.Location = New System.Drawing.Point(422, 290)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(78, 24)
        Me.BtnOk.TabIndex = 43
        Me.BtnOk.Text = "Ok"
        UltraToolTipInfo1.ToolTipText = "Fermer"
        UltraToolTipInfo1.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo1)
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStop
        '
        Me.BtnStop.AcceptsFocus = False
        Me.BtnStop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStop.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnStop.Enabled = False
        Me.BtnStop.Location = New System.Drawing.Point(96, 290)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.Size = New System.Drawing.Size(320, 24)
        Me.BtnStop.TabIndex = 45
        Me.BtnStop.Text = "Arrêter"
        UltraToolTipInfo2.ToolTipText = "Arrêter le contrôle"
        UltraToolTipInfo2.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnStop, UltraToolTipInfo2)
        Me.BtnStop.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BtnStop.Visible = False
        '
        'ProgressBar
        '
        Me.ProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ProgressBar.FillAppearance = Appearance15
        Me.ProgressBar.Location = New System.Drawing.Point(12, 262)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(488, 20)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        Me.ProgressBar.TabIndex = 46
        Me.ProgressBar.Text = "[Formatted]"
        Me.ProgressBar.Value = 50
        '
        'ChpDatasource
        '
        Me.ChpDatasource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDatasource.Location = New System.Drawing.Point(106, 9)
        Me.ChpDatasource.Name = "ChpDatasource"
        Me.ChpDatasource.ReadOnly = True
        Me.ChpDatasource.Size = New System.Drawing.Size(394, 21)
        Me.ChpDatasource.TabIndex = 48
        '
        'LblDatasource
        '
        Appearance14.TextHAlignAsString = "Left"
        Appearance14.TextVAlignAsString = "Middle"
        Me.LblDatasource.Appearance = Appearance14
        Me.LblDatasource.Location = New System.Drawing.Point(12, 9)
        Me.LblDatasource.Name = "LblDatasource"
        Me.LblDatasource.Size = New System.Drawing.Size(88, 21)
        Me.LblDatasource.TabIndex = 49
        Me.LblDatasource.Text = "Base Source"
        '
        'BtnCtrl
        '
        Me.BtnCtrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCtrl.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnCtrl.Enabled = False
        Me.BtnCtrl.Location = New System.Drawing.Point(96, 279)
        Me.BtnCtrl.Name = "BtnCtrl"
        Me.BtnCtrl.Size = New System.Drawing.Size(320, 24)
        Me.BtnCtrl.TabIndex = 50
        Me.BtnCtrl.Text = "&Contrôle"
        UltraToolTipInfo5.ToolTipText = "Contrôle les références de Symbole"
        UltraToolTipInfo5.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnCtrl, UltraToolTipInfo5)
        Me.BtnCtrl.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BtnCtrl.Visible = False
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'BtnUpdateDatas
        '
        Me.BtnUpdateDatas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUpdateDatas.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnUpdateDatas.Enabled = False
        Me.BtnUpdateDatas.Location = New System.Drawing.Point(96, 263)
        Me.BtnUpdateDatas.Name = "BtnUpdateDatas"
        Me.BtnUpdateDatas.Size = New System.Drawing.Size(320, 24)
        Me.BtnUpdateDatas.TabIndex = 52
        Me.BtnUpdateDatas.Text = "&Update Datas"
        UltraToolTipInfo9.ToolTipText = "Enregistre les modifications"
        UltraToolTipInfo9.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnUpdateDatas, UltraToolTipInfo9)
        Me.BtnUpdateDatas.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BtnUpdateDatas.Visible = False
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.controls.Add(Me.UltraTabPageControl1)
        Me.Tab.controls.Add(Me.UltraTabPageControl2)
        Me.Tab.controls.Add(Me.UltraTabPageControl3)
        Me.Tab.Location = New System.Drawing.Point(12, 36)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(488, 221)
        Me.Tab.TabIndex = 51
        UltraTab1.key = "Controle"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Contrôle"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Références Supprimés"
        UltraTab3.key = "Options"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Options"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(484, 195)
        '
        'CFCtrlReference
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(512, 326)
        Me.Controls.Add(Me.BtnUpdateDatas)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnCtrl)
        Me.Controls.Add(Me.LblDatasource)
        Me.Controls.Add(Me.ChpDatasource)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.BtnStop)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(700, 1000)
        Me.MinimumSize = New System.Drawing.Size(520, 350)
        Me.Name = "CFCtrlReference"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contrôle les références de Symbole"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.OptMajDésignation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDatasource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LvwStatus As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents BtnStop As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ProgressBar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents ChpDatasource As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDatasource As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnCtrl As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptMajDésignation As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnUpdateDatas As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblDeleted As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel

End Class
