<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFCtrlDatas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem(Nothing, New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing)}, Nothing)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFCtrlDatas))
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Status")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("NbItems")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("NbDelete")
        Dim UltraListViewItem2 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem(Nothing, Nothing, Nothing)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.[Default], "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer", Infragistics.Win.ToolTipImage.[Default], "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Arrêter le contrôle", Infragistics.Win.ToolTipImage.[Default], "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Contrôle des données", Infragistics.Win.ToolTipImage.[Default], "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Setup Datas", Infragistics.Win.ToolTipImage.[Default], "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Setup Datas xml", Infragistics.Win.ToolTipImage.[Default], "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.LvwStatus = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LwOption = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.OptMajDésignation = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblDeleted = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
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
        Me.BtnSetupDatas = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSetupDatas_xml = New Infragistics.Win.Misc.UltraButton()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.LwOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptMajDésignation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.ChpDatasource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.LblStatus)
        Me.UltraTabPageControl1.Controls.Add(Me.LvwStatus)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(514, 218)
        '
        'LblStatus
        '
        Me.LblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus.Appearance = Appearance1
        Me.LblStatus.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        Me.LblStatus.Location = New System.Drawing.Point(3, 3)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(508, 38)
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
        Me.LvwStatus.Size = New System.Drawing.Size(508, 168)
        UltraListViewSubItemColumn1.Key = "Status"
        UltraListViewSubItemColumn1.Text = "Status"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn1.Width = 80
        UltraListViewSubItemColumn2.Key = "NbItems"
        UltraListViewSubItemColumn2.Text = "Traité(s)"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn2.Width = 65
        UltraListViewSubItemColumn3.Key = "NbDelete"
        UltraListViewSubItemColumn3.Text = "Supprimé(s)"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn3.Width = 75
        Me.LvwStatus.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3})
        Me.LvwStatus.TabIndex = 0
        Me.LvwStatus.Text = "UltraListView"
        Me.LvwStatus.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LvwStatus.ViewSettingsDetails.AllowColumnMoving = False
        Me.LvwStatus.ViewSettingsDetails.AllowColumnSizing = False
        Me.LvwStatus.ViewSettingsDetails.AllowColumnSorting = False
        Me.LvwStatus.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.LvwStatus.ViewSettingsDetails.FullRowSelect = True
        Me.LvwStatus.ViewSettingsDetails.ImageList = Me.ImageList
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "Ctrl_0")
        Me.ImageList.Images.SetKeyName(1, "Ctrl_1")
        Me.ImageList.Images.SetKeyName(2, "Ctrl_2")
        Me.ImageList.Images.SetKeyName(3, "Ctrl_3")
        Me.ImageList.Images.SetKeyName(4, "Ctrl_Info")
        Me.ImageList.Images.SetKeyName(5, "Ctrl_Import")
        Me.ImageList.Images.SetKeyName(6, "Ctrl_Stop")
        Me.ImageList.Images.SetKeyName(7, "Ctrl_db")
        Me.ImageList.Images.SetKeyName(8, "Ctrl_SaveData")
        Me.ImageList.Images.SetKeyName(9, "Ctrl_DataSaved")
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.LwOption)
        Me.UltraTabPageControl2.Controls.Add(Me.OptMajDésignation)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(514, 218)
        '
        'LwOption
        '
        Me.LwOption.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraListViewItem2.Key = "11"
        Me.LwOption.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem2})
        Me.LwOption.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.LwOption.ItemSettings.DefaultImage = CType(resources.GetObject("LwOption.ItemSettings.DefaultImage"), System.Drawing.Image)
        Me.LwOption.ItemSettings.HideSelection = False
        Me.LwOption.Location = New System.Drawing.Point(3, 32)
        Me.LwOption.MainColumn.DataType = GetType(String)
        Me.LwOption.MainColumn.Text = "Contrôle"
        Me.LwOption.MainColumn.VisiblePositionInDetailsView = 0
        Me.LwOption.MainColumn.Width = 450
        Me.LwOption.Name = "LwOption"
        Me.LwOption.Size = New System.Drawing.Size(478, 193)
        Me.LwOption.TabIndex = 2
        Me.LwOption.Text = "ContrôleOptions"
        Me.LwOption.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LwOption.ViewSettingsDetails.AllowColumnMoving = False
        Me.LwOption.ViewSettingsDetails.AllowColumnSizing = False
        Me.LwOption.ViewSettingsDetails.AllowColumnSorting = False
        Me.LwOption.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.LwOption.ViewSettingsDetails.ColumnHeadersVisible = False
        Me.LwOption.ViewSettingsDetails.ColumnsShowSortIndicators = False
        Me.LwOption.ViewSettingsDetails.FullRowSelect = True
        Me.LwOption.ViewSettingsDetails.ImageList = Me.ImageList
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
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.LblDeleted)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(514, 218)
        '
        'LblDeleted
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Me.LblDeleted.Appearance = Appearance2
        Me.LblDeleted.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LblDeleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDeleted.Location = New System.Drawing.Point(0, 0)
        Me.LblDeleted.Name = "LblDeleted"
        Me.LblDeleted.ScrollBarDisplayStyle = Infragistics.Win.UltraWinScrollBar.ScrollBarDisplayStyle.Automatic
        Me.LblDeleted.Size = New System.Drawing.Size(514, 218)
        Me.LblDeleted.TabIndex = 1
        Me.LblDeleted.TabStop = True
        Me.LblDeleted.Value = ""
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(484, 245)
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(13, 314)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(78, 24)
        Me.BtnAnnuler.TabIndex = 44
        Me.BtnAnnuler.Text = "Annuler"
        UltraToolTipInfo3.ToolTipText = "Annuler"
        UltraToolTipInfo3.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo3)
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnOk.Location = New System.Drawing.Point(453, 314)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(78, 24)
        Me.BtnOk.TabIndex = 43
        Me.BtnOk.Text = "Ok"
        UltraToolTipInfo4.ToolTipText = "Fermer"
        UltraToolTipInfo4.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo4)
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStop
        '
        Me.BtnStop.AcceptsFocus = False
        Me.BtnStop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStop.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnStop.Enabled = False
        Me.BtnStop.Location = New System.Drawing.Point(97, 314)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.Size = New System.Drawing.Size(350, 24)
        Me.BtnStop.TabIndex = 45
        Me.BtnStop.Text = "Arrêter"
        UltraToolTipInfo2.ToolTipText = "Arrêter le contrôle"
        UltraToolTipInfo2.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnStop, UltraToolTipInfo2)
        Me.BtnStop.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ProgressBar
        '
        Me.ProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ProgressBar.FillAppearance = Appearance5
        Me.ProgressBar.Location = New System.Drawing.Point(13, 286)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(518, 20)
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
        Me.ChpDatasource.Size = New System.Drawing.Size(424, 21)
        Me.ChpDatasource.TabIndex = 48
        '
        'LblDatasource
        '
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblDatasource.Appearance = Appearance6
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
        Me.BtnCtrl.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnCtrl.Location = New System.Drawing.Point(97, 303)
        Me.BtnCtrl.Name = "BtnCtrl"
        Me.BtnCtrl.Size = New System.Drawing.Size(350, 24)
        Me.BtnCtrl.TabIndex = 50
        Me.BtnCtrl.Text = "&Contrôle"
        UltraToolTipInfo1.ToolTipText = "Contrôle des données"
        UltraToolTipInfo1.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnCtrl, UltraToolTipInfo1)
        Me.BtnCtrl.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'BtnSetupDatas
        '
        Me.BtnSetupDatas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnSetupDatas.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnSetupDatas.Location = New System.Drawing.Point(97, 287)
        Me.BtnSetupDatas.Name = "BtnSetupDatas"
        Me.BtnSetupDatas.Size = New System.Drawing.Size(160, 24)
        Me.BtnSetupDatas.TabIndex = 52
        Me.BtnSetupDatas.Text = "&SetupDatas"
        UltraToolTipInfo5.ToolTipText = "Setup Datas"
        UltraToolTipInfo5.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnSetupDatas, UltraToolTipInfo5)
        Me.BtnSetupDatas.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnSetupDatas_xml
        '
        Me.BtnSetupDatas_xml.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSetupDatas_xml.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnSetupDatas_xml.Location = New System.Drawing.Point(293, 287)
        Me.BtnSetupDatas_xml.Name = "BtnSetupDatas_xml"
        Me.BtnSetupDatas_xml.Size = New System.Drawing.Size(154, 24)
        Me.BtnSetupDatas_xml.TabIndex = 54
        Me.BtnSetupDatas_xml.Text = "&SetupDatas Xml"
        UltraToolTipInfo6.ToolTipText = "Setup Datas xml"
        UltraToolTipInfo6.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnSetupDatas_xml, UltraToolTipInfo6)
        Me.BtnSetupDatas_xml.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Controls.Add(Me.UltraTabPageControl4)
        Me.Tab.Location = New System.Drawing.Point(12, 36)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(518, 244)
        Me.Tab.TabIndex = 51
        UltraTab1.Key = "Controle"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Contrôle"
        UltraTab2.Key = "Options"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Options"
        UltraTab3.TabPage = Me.UltraTabPageControl4
        UltraTab3.Text = "Références Supprimés"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(514, 218)
        '
        'StatusBar
        '
        Me.StatusBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.StatusBar.Location = New System.Drawing.Point(0, 351)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(534, 23)
        Me.StatusBar.TabIndex = 53
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.VisualStudio2005
        '
        'CFCtrlDatas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(534, 374)
        Me.Controls.Add(Me.BtnSetupDatas_xml)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.BtnSetupDatas)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnCtrl)
        Me.Controls.Add(Me.LblDatasource)
        Me.Controls.Add(Me.ChpDatasource)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.BtnStop)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximumSize = New System.Drawing.Size(750, 1000)
        Me.MinimumSize = New System.Drawing.Size(550, 400)
        Me.Name = "CFCtrlDatas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contrôle les Data"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.LwOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptMajDésignation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.ChpDatasource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents LwOption As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnSetupDatas As Infragistics.Win.Misc.UltraButton
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents BtnSetupDatas_xml As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LblDeleted As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
End Class
