Partial Class CFDlgPublishPdf
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nom par défaut du fichier d'impression pdf", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nom du fichier dwg", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nom par défaut du fichier d'impression pdf", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Chemin racine de destination du fichier d'impression pdf", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Chemin racine source des dessins Autocad", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("A3", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing)}, Nothing)
    Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("FileName")
    Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("TypeFolderName")
    Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sélectionnez le dossier de destination dans lequel l'impression pdf sera enregistré", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Saisissez le nom du fichier pdf de destination ou laisser le nom par défaut ci-dessus", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
    Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFDlgPublishPdf))
    Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nouveau Type de dossier", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enregistre la liste des types de dossiers", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
    Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
    Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 1")
    Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(73852641)
    Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nouveau Type", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enregistre la liste", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Adresse IP du Nas : Ex \\192.168.119.250", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Adresse IP du serveur : Ex \\192.168.119.250", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Dossier racine du Nas Client : # est substituer par l'Ip du Nas Client", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Dossier racine du serveur Client : # est substituer par l'Ip du serveur Client", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraToolTipInfo16 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nom par défaut du fichier d'impression pdf", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo17 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Impression", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
    Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
    Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
    Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
    Dim UltraToolTipInfo18 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs  des chemins par défaut", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs  des chemins", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim StatusBarPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
    Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim StatusBarPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
    Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim StatusBarPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
    Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
    Me.GrpFolders = New Infragistics.Win.Misc.UltraGroupBox()
    Me.ChpDwgName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblDwgName = New System.Windows.Forms.Label()
    Me.BtnCheckCible = New Infragistics.Win.Misc.UltraButton()
    Me.BtnCheckSource = New Infragistics.Win.Misc.UltraButton()
    Me.BtnFindDwgFile = New Infragistics.Win.Misc.UltraButton()
    Me.ChpDwgFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblDwgFileName = New System.Windows.Forms.Label()
    Me.BtnCiblePathData = New Infragistics.Win.Misc.UltraButton()
    Me.BtnSourcePathDrawings = New Infragistics.Win.Misc.UltraButton()
    Me.ChpDefaultPlotFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblDefaultPlotFileName = New System.Windows.Forms.Label()
    Me.ChpRootPathNas = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblCiblePathData = New System.Windows.Forms.Label()
    Me.ChpRootPathServer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblSourcePathDrawings = New System.Windows.Forms.Label()
    Me.GrpFiles = New Infragistics.Win.Misc.UltraGroupBox()
    Me.CkIncludeLayoutName = New System.Windows.Forms.CheckBox()
    Me.LwLayouts = New Infragistics.Win.UltraWinListView.UltraListView()
    Me.CbSubDirEq = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
    Me.ChpPlotFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblPlotFileName = New System.Windows.Forms.Label()
    Me.LblToSubDirEq = New System.Windows.Forms.Label()
    Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
    Me.PanelGridFolderTypes = New System.Windows.Forms.Panel()
    Me.GridFolderTypes = New Infragistics.Win.UltraWinGrid.UltraGrid()
    Me.ContextMenuStrip_Grids = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.TsNew = New System.Windows.Forms.ToolStripMenuItem()
    Me.TsDelete = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.TsRefresh = New System.Windows.Forms.ToolStripMenuItem()
    Me.PanelButtonFolderTypes = New System.Windows.Forms.Panel()
    Me.BtnNewFolderTypes = New Infragistics.Win.Misc.UltraButton()
    Me.BtnSaveFolderTypes = New Infragistics.Win.Misc.UltraButton()
    Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
    Me.PanelGridFilterKeyTypes = New System.Windows.Forms.Panel()
    Me.GridFilterKeyTypes = New Infragistics.Win.UltraWinGrid.UltraGrid()
    Me.PanelBtnFilterKeyTypes = New System.Windows.Forms.Panel()
    Me.BtnNewFilterKeyTypes = New Infragistics.Win.Misc.UltraButton()
    Me.BtnSaveFilterKeyTypes = New Infragistics.Win.Misc.UltraButton()
    Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
    Me.PanelGrid = New System.Windows.Forms.Panel()
    Me.GrpPathPublish = New Infragistics.Win.Misc.UltraGroupBox()
    Me.BtnApplyValues = New Infragistics.Win.Misc.UltraButton()
    Me.ChpIpNasClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblIpNasClient = New System.Windows.Forms.Label()
    Me.ChpIpServerClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblIpServerClient = New System.Windows.Forms.Label()
    Me.ChpRootNasClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblRootNasClient = New System.Windows.Forms.Label()
    Me.ChpRootServerClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblRootServerClient = New System.Windows.Forms.Label()
    Me.GrpPathData = New Infragistics.Win.Misc.UltraGroupBox()
    Me.ChpPathDatas = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblPathDatas = New System.Windows.Forms.Label()
    Me.PanelButton = New System.Windows.Forms.Panel()
    Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
    Me.PanelMainFolders = New System.Windows.Forms.Panel()
    Me.TabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
    Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
    Me.PanelMainButton = New System.Windows.Forms.Panel()
    Me.BtnDefaultValues = New Infragistics.Win.Misc.UltraButton()
    Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
    Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
    Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
    Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
    Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
    Me.BdsFilterKeyTypes = New System.Windows.Forms.BindingSource(Me.components)
    Me.BdsFolderTypes = New System.Windows.Forms.BindingSource(Me.components)
    Me.ContextMenuStrip_ListLayouts = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.SélectionnerTousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ChpPathSupport = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
    Me.LblPathSupport = New System.Windows.Forms.Label()
    Me.UltraTabPageControl1.SuspendLayout()
    CType(Me.GrpFolders, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GrpFolders.SuspendLayout()
    CType(Me.ChpDwgName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ChpDwgFileName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ChpDefaultPlotFileName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ChpRootPathNas, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ChpRootPathServer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GrpFiles, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GrpFiles.SuspendLayout()
    CType(Me.LwLayouts, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CbSubDirEq, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ChpPlotFileName, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UltraTabPageControl4.SuspendLayout()
    Me.PanelGridFolderTypes.SuspendLayout()
    CType(Me.GridFolderTypes, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.ContextMenuStrip_Grids.SuspendLayout()
    Me.PanelButtonFolderTypes.SuspendLayout()
    Me.UltraTabPageControl3.SuspendLayout()
    Me.PanelGridFilterKeyTypes.SuspendLayout()
    CType(Me.GridFilterKeyTypes, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PanelBtnFilterKeyTypes.SuspendLayout()
    Me.UltraTabPageControl2.SuspendLayout()
    Me.PanelGrid.SuspendLayout()
    CType(Me.GrpPathPublish, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GrpPathPublish.SuspendLayout()
    CType(Me.ChpIpNasClient, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ChpIpServerClient, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ChpRootNasClient, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ChpRootServerClient, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GrpPathData, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GrpPathData.SuspendLayout()
    CType(Me.ChpPathDatas, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.PanelMainFolders.SuspendLayout()
    CType(Me.TabMain, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabMain.SuspendLayout()
    Me.PanelMainButton.SuspendLayout()
    CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BdsFilterKeyTypes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BdsFolderTypes, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.ContextMenuStrip_ListLayouts.SuspendLayout()
    CType(Me.ChpPathSupport, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'UltraTabPageControl1
    '
    Me.UltraTabPageControl1.Controls.Add(Me.GrpFolders)
    Me.UltraTabPageControl1.Controls.Add(Me.GrpFiles)
    Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
    Me.UltraTabPageControl1.Size = New System.Drawing.Size(782, 572)
    '
    'GrpFolders
    '
    Me.GrpFolders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance1.BackColor = System.Drawing.Color.Transparent
    Me.GrpFolders.Appearance = Appearance1
    Me.GrpFolders.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
    Appearance2.BackColor = System.Drawing.Color.Transparent
    Me.GrpFolders.ContentAreaAppearance = Appearance2
    Me.GrpFolders.Controls.Add(Me.ChpDwgName)
    Me.GrpFolders.Controls.Add(Me.LblDwgName)
    Me.GrpFolders.Controls.Add(Me.BtnCheckCible)
    Me.GrpFolders.Controls.Add(Me.BtnCheckSource)
    Me.GrpFolders.Controls.Add(Me.BtnFindDwgFile)
    Me.GrpFolders.Controls.Add(Me.ChpDwgFileName)
    Me.GrpFolders.Controls.Add(Me.LblDwgFileName)
    Me.GrpFolders.Controls.Add(Me.BtnCiblePathData)
    Me.GrpFolders.Controls.Add(Me.BtnSourcePathDrawings)
    Me.GrpFolders.Controls.Add(Me.ChpDefaultPlotFileName)
    Me.GrpFolders.Controls.Add(Me.LblDefaultPlotFileName)
    Me.GrpFolders.Controls.Add(Me.ChpRootPathNas)
    Me.GrpFolders.Controls.Add(Me.LblCiblePathData)
    Me.GrpFolders.Controls.Add(Me.ChpRootPathServer)
    Me.GrpFolders.Controls.Add(Me.LblSourcePathDrawings)
    Me.GrpFolders.Location = New System.Drawing.Point(6, 3)
    Me.GrpFolders.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GrpFolders.Name = "GrpFolders"
    Me.GrpFolders.Size = New System.Drawing.Size(772, 202)
    Me.GrpFolders.TabIndex = 0
    Me.GrpFolders.Text = "Dossiers racines / source et destination"
    Me.GrpFolders.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
    '
    'ChpDwgName
    '
    Me.ChpDwgName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpDwgName.Location = New System.Drawing.Point(229, 28)
    Me.ChpDwgName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpDwgName.Name = "ChpDwgName"
    Me.ChpDwgName.ReadOnly = True
    Me.ChpDwgName.Size = New System.Drawing.Size(533, 25)
    Me.ChpDwgName.TabIndex = 16
    UltraToolTipInfo1.ToolTipText = "Nom par défaut du fichier d'impression pdf"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDwgName, UltraToolTipInfo1)
    '
    'LblDwgName
    '
    Me.LblDwgName.BackColor = System.Drawing.Color.Transparent
    Me.LblDwgName.Location = New System.Drawing.Point(12, 28)
    Me.LblDwgName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblDwgName.Name = "LblDwgName"
    Me.LblDwgName.Size = New System.Drawing.Size(210, 24)
    Me.LblDwgName.TabIndex = 15
    Me.LblDwgName.Text = "Nom du fichier Dwg"
    Me.LblDwgName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'BtnCheckCible
    '
    Me.BtnCheckCible.AcceptsFocus = False
    Me.BtnCheckCible.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance11.Image = CType(resources.GetObject("Appearance46.Image"), Object)
    Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.BtnCheckCible.Appearance = Appearance11
    Me.BtnCheckCible.Location = New System.Drawing.Point(663, 90)
    Me.BtnCheckCible.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnCheckCible.Name = "BtnCheckCible"
    Me.BtnCheckCible.Size = New System.Drawing.Size(47, 27)
    Me.BtnCheckCible.TabIndex = 14
    Me.BtnCheckCible.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'BtnCheckSource
    '
    Me.BtnCheckSource.AcceptsFocus = False
    Me.BtnCheckSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance12.Image = CType(resources.GetObject("Appearance47.Image"), Object)
    Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.BtnCheckSource.Appearance = Appearance12
    Me.BtnCheckSource.Location = New System.Drawing.Point(663, 59)
    Me.BtnCheckSource.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnCheckSource.Name = "BtnCheckSource"
    Me.BtnCheckSource.Size = New System.Drawing.Size(47, 27)
    Me.BtnCheckSource.TabIndex = 13
    Me.BtnCheckSource.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'BtnFindDwgFile
    '
    Me.BtnFindDwgFile.AcceptsFocus = False
    Me.BtnFindDwgFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance13.Image = CType(resources.GetObject("Appearance48.Image"), Object)
    Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.BtnFindDwgFile.Appearance = Appearance13
    Me.BtnFindDwgFile.Location = New System.Drawing.Point(715, 133)
    Me.BtnFindDwgFile.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnFindDwgFile.Name = "BtnFindDwgFile"
    Me.BtnFindDwgFile.Size = New System.Drawing.Size(47, 27)
    Me.BtnFindDwgFile.TabIndex = 10
    Me.BtnFindDwgFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'ChpDwgFileName
    '
    Me.ChpDwgFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpDwgFileName.Location = New System.Drawing.Point(229, 135)
    Me.ChpDwgFileName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpDwgFileName.Name = "ChpDwgFileName"
    Me.ChpDwgFileName.ReadOnly = True
    Me.ChpDwgFileName.Size = New System.Drawing.Size(479, 25)
    Me.ChpDwgFileName.TabIndex = 7
    UltraToolTipInfo2.ToolTipText = "Nom du fichier dwg"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDwgFileName, UltraToolTipInfo2)
    '
    'LblDwgFileName
    '
    Me.LblDwgFileName.BackColor = System.Drawing.Color.Transparent
    Me.LblDwgFileName.Location = New System.Drawing.Point(12, 135)
    Me.LblDwgFileName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblDwgFileName.Name = "LblDwgFileName"
    Me.LblDwgFileName.Size = New System.Drawing.Size(210, 24)
    Me.LblDwgFileName.TabIndex = 6
    Me.LblDwgFileName.Text = "Nom du fichier dwg"
    Me.LblDwgFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'BtnCiblePathData
    '
    Me.BtnCiblePathData.AcceptsFocus = False
    Me.BtnCiblePathData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance3.Image = CType(resources.GetObject("Appearance49.Image"), Object)
    Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.BtnCiblePathData.Appearance = Appearance3
    Me.BtnCiblePathData.Location = New System.Drawing.Point(715, 90)
    Me.BtnCiblePathData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnCiblePathData.Name = "BtnCiblePathData"
    Me.BtnCiblePathData.Size = New System.Drawing.Size(47, 27)
    Me.BtnCiblePathData.TabIndex = 5
    Me.BtnCiblePathData.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'BtnSourcePathDrawings
    '
    Me.BtnSourcePathDrawings.AcceptsFocus = False
    Me.BtnSourcePathDrawings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance4.Image = CType(resources.GetObject("Appearance50.Image"), Object)
    Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.BtnSourcePathDrawings.Appearance = Appearance4
    Me.BtnSourcePathDrawings.Location = New System.Drawing.Point(715, 59)
    Me.BtnSourcePathDrawings.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnSourcePathDrawings.Name = "BtnSourcePathDrawings"
    Me.BtnSourcePathDrawings.Size = New System.Drawing.Size(47, 27)
    Me.BtnSourcePathDrawings.TabIndex = 2
    Me.BtnSourcePathDrawings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'ChpDefaultPlotFileName
    '
    Me.ChpDefaultPlotFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpDefaultPlotFileName.Location = New System.Drawing.Point(229, 166)
    Me.ChpDefaultPlotFileName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpDefaultPlotFileName.Name = "ChpDefaultPlotFileName"
    Me.ChpDefaultPlotFileName.ReadOnly = True
    Me.ChpDefaultPlotFileName.Size = New System.Drawing.Size(533, 25)
    Me.ChpDefaultPlotFileName.TabIndex = 9
    UltraToolTipInfo7.ToolTipText = "Nom par défaut du fichier d'impression pdf"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDefaultPlotFileName, UltraToolTipInfo7)
    '
    'LblDefaultPlotFileName
    '
    Me.LblDefaultPlotFileName.BackColor = System.Drawing.Color.Transparent
    Me.LblDefaultPlotFileName.Location = New System.Drawing.Point(12, 166)
    Me.LblDefaultPlotFileName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblDefaultPlotFileName.Name = "LblDefaultPlotFileName"
    Me.LblDefaultPlotFileName.Size = New System.Drawing.Size(210, 24)
    Me.LblDefaultPlotFileName.TabIndex = 8
    Me.LblDefaultPlotFileName.Text = "Nom du fichier PDF par défaut"
    Me.LblDefaultPlotFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ChpRootPathNas
    '
    Me.ChpRootPathNas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpRootPathNas.Location = New System.Drawing.Point(229, 92)
    Me.ChpRootPathNas.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpRootPathNas.Name = "ChpRootPathNas"
    Me.ChpRootPathNas.Size = New System.Drawing.Size(427, 25)
    Me.ChpRootPathNas.TabIndex = 4
    UltraToolTipInfo9.ToolTipText = "Chemin racine de destination du fichier d'impression pdf"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpRootPathNas, UltraToolTipInfo9)
    '
    'LblCiblePathData
    '
    Me.LblCiblePathData.BackColor = System.Drawing.Color.Transparent
    Me.LblCiblePathData.Location = New System.Drawing.Point(12, 92)
    Me.LblCiblePathData.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblCiblePathData.Name = "LblCiblePathData"
    Me.LblCiblePathData.Size = New System.Drawing.Size(210, 24)
    Me.LblCiblePathData.TabIndex = 3
    Me.LblCiblePathData.Text = "Chemin racine de destination"
    Me.LblCiblePathData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ChpRootPathServer
    '
    Me.ChpRootPathServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpRootPathServer.Location = New System.Drawing.Point(229, 61)
    Me.ChpRootPathServer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpRootPathServer.Name = "ChpRootPathServer"
    Me.ChpRootPathServer.Size = New System.Drawing.Size(427, 25)
    Me.ChpRootPathServer.TabIndex = 1
    UltraToolTipInfo3.ToolTipText = "Chemin racine source des dessins Autocad"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpRootPathServer, UltraToolTipInfo3)
    '
    'LblSourcePathDrawings
    '
    Me.LblSourcePathDrawings.BackColor = System.Drawing.Color.Transparent
    Me.LblSourcePathDrawings.Location = New System.Drawing.Point(12, 61)
    Me.LblSourcePathDrawings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblSourcePathDrawings.Name = "LblSourcePathDrawings"
    Me.LblSourcePathDrawings.Size = New System.Drawing.Size(210, 24)
    Me.LblSourcePathDrawings.TabIndex = 0
    Me.LblSourcePathDrawings.Text = "Chemin racine source des dessins"
    Me.LblSourcePathDrawings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'GrpFiles
    '
    Me.GrpFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance5.BackColor = System.Drawing.Color.Transparent
    Me.GrpFiles.Appearance = Appearance5
    Me.GrpFiles.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
    Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
    Me.GrpFiles.ContentAreaAppearance = Appearance6
    Me.GrpFiles.Controls.Add(Me.CkIncludeLayoutName)
    Me.GrpFiles.Controls.Add(Me.LwLayouts)
    Me.GrpFiles.Controls.Add(Me.CbSubDirEq)
    Me.GrpFiles.Controls.Add(Me.ChpPlotFileName)
    Me.GrpFiles.Controls.Add(Me.LblPlotFileName)
    Me.GrpFiles.Controls.Add(Me.LblToSubDirEq)
    Me.GrpFiles.Location = New System.Drawing.Point(6, 212)
    Me.GrpFiles.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GrpFiles.Name = "GrpFiles"
    Me.GrpFiles.Size = New System.Drawing.Size(772, 357)
    Me.GrpFiles.TabIndex = 1
    Me.GrpFiles.Text = "Dossiers châssis / Nom du fichier PDF"
    Me.GrpFiles.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
    '
    'CkIncludeLayoutName
    '
    Me.CkIncludeLayoutName.Location = New System.Drawing.Point(229, 91)
    Me.CkIncludeLayoutName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.CkIncludeLayoutName.Name = "CkIncludeLayoutName"
    Me.CkIncludeLayoutName.Size = New System.Drawing.Size(533, 28)
    Me.CkIncludeLayoutName.TabIndex = 5
    Me.CkIncludeLayoutName.Text = "Inclure le nom de la présentation"
    Me.CkIncludeLayoutName.UseVisualStyleBackColor = True
    '
    'LwLayouts
    '
    Me.LwLayouts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    UltraListViewItem1.Key = "1"
    Me.LwLayouts.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem1})
    Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance7.BorderColor = System.Drawing.Color.Silver
    Me.LwLayouts.ItemSettings.ActiveAppearance = Appearance7
    Me.LwLayouts.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
    Appearance8.BorderColor = System.Drawing.Color.Silver
    Me.LwLayouts.ItemSettings.Appearance = Appearance8
    Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance9.BorderColor = System.Drawing.Color.Silver
    Appearance9.ForeColor = System.Drawing.Color.Red
    Me.LwLayouts.ItemSettings.SelectedAppearance = Appearance9
    Me.LwLayouts.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.[Single]
    Me.LwLayouts.Location = New System.Drawing.Point(15, 126)
    Me.LwLayouts.MainColumn.DataType = GetType(String)
    Me.LwLayouts.MainColumn.Key = "LayoutName"
    Me.LwLayouts.MainColumn.Text = "Présentation"
    Me.LwLayouts.MainColumn.Width = 125
    Me.LwLayouts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.LwLayouts.Name = "LwLayouts"
    Me.LwLayouts.Size = New System.Drawing.Size(747, 220)
    UltraListViewSubItemColumn2.DataType = GetType(String)
    UltraListViewSubItemColumn2.Key = "FileName"
    UltraListViewSubItemColumn2.Text = "Nom du fichier Pdf"
    UltraListViewSubItemColumn2.Width = 125
    UltraListViewSubItemColumn3.Key = "TypeFolderName"
    UltraListViewSubItemColumn3.Text = "Dossier de destination"
    Me.LwLayouts.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn2, UltraListViewSubItemColumn3})
    Me.LwLayouts.TabIndex = 4
    Me.LwLayouts.Text = "Liste des présentations"
    Me.LwLayouts.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
    Me.LwLayouts.ViewSettingsDetails.AllowColumnMoving = False
    Me.LwLayouts.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
    Me.LwLayouts.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
    Me.LwLayouts.ViewSettingsDetails.FullRowSelect = True
    Me.LwLayouts.ViewSettingsList.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
    Me.LwLayouts.ViewSettingsList.MultiColumn = False
    '
    'CbSubDirEq
    '
    Me.CbSubDirEq.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CbSubDirEq.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
    Me.CbSubDirEq.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
    Me.CbSubDirEq.LimitToList = True
    Me.CbSubDirEq.Location = New System.Drawing.Point(229, 29)
    Me.CbSubDirEq.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.CbSubDirEq.MaxDropDownItems = 20
    Me.CbSubDirEq.MaxMRUItems = 10
    Me.CbSubDirEq.Name = "CbSubDirEq"
    Me.CbSubDirEq.NullText = "PDF"
    Me.CbSubDirEq.Size = New System.Drawing.Size(533, 25)
    Me.CbSubDirEq.TabIndex = 1
    UltraToolTipInfo4.ToolTipText = "Sélectionnez le dossier de destination dans lequel l'impression pdf sera enregist" & _
        "ré"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.CbSubDirEq, UltraToolTipInfo4)
    '
    'ChpPlotFileName
    '
    Me.ChpPlotFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpPlotFileName.Location = New System.Drawing.Point(229, 60)
    Me.ChpPlotFileName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpPlotFileName.Name = "ChpPlotFileName"
    Me.ChpPlotFileName.Size = New System.Drawing.Size(533, 25)
    Me.ChpPlotFileName.TabIndex = 3
    UltraToolTipInfo8.ToolTipText = "Saisissez le nom du fichier pdf de destination ou laisser le nom par défaut ci-de" & _
        "ssus"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpPlotFileName, UltraToolTipInfo8)
    '
    'LblPlotFileName
    '
    Me.LblPlotFileName.BackColor = System.Drawing.Color.Transparent
    Me.LblPlotFileName.Location = New System.Drawing.Point(12, 60)
    Me.LblPlotFileName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblPlotFileName.Name = "LblPlotFileName"
    Me.LblPlotFileName.Size = New System.Drawing.Size(210, 24)
    Me.LblPlotFileName.TabIndex = 2
    Me.LblPlotFileName.Text = "Nom du fichier PDF"
    Me.LblPlotFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblToSubDirEq
    '
    Me.LblToSubDirEq.BackColor = System.Drawing.Color.Transparent
    Me.LblToSubDirEq.Location = New System.Drawing.Point(12, 29)
    Me.LblToSubDirEq.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblToSubDirEq.Name = "LblToSubDirEq"
    Me.LblToSubDirEq.Size = New System.Drawing.Size(206, 24)
    Me.LblToSubDirEq.TabIndex = 0
    Me.LblToSubDirEq.Text = "Dossier de destination du PDF"
    Me.LblToSubDirEq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'UltraTabPageControl4
    '
    Me.UltraTabPageControl4.Controls.Add(Me.PanelGridFolderTypes)
    Me.UltraTabPageControl4.Controls.Add(Me.PanelButtonFolderTypes)
    Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
    Me.UltraTabPageControl4.Size = New System.Drawing.Size(782, 572)
    '
    'PanelGridFolderTypes
    '
    Me.PanelGridFolderTypes.Controls.Add(Me.GridFolderTypes)
    Me.PanelGridFolderTypes.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelGridFolderTypes.Location = New System.Drawing.Point(0, 0)
    Me.PanelGridFolderTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PanelGridFolderTypes.Name = "PanelGridFolderTypes"
    Me.PanelGridFolderTypes.Padding = New System.Windows.Forms.Padding(6)
    Me.PanelGridFolderTypes.Size = New System.Drawing.Size(675, 572)
    Me.PanelGridFolderTypes.TabIndex = 3
    '
    'GridFolderTypes
    '
    Me.GridFolderTypes.ContextMenuStrip = Me.ContextMenuStrip_Grids
    Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
    Appearance22.BorderColor = System.Drawing.SystemColors.InactiveCaption
    Me.GridFolderTypes.DisplayLayout.Appearance = Appearance22
    Me.GridFolderTypes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    UltraGridBand1.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
    UltraGridBand1.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
    UltraGridBand1.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
    Me.GridFolderTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
    Me.GridFolderTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.GridFolderTypes.DisplayLayout.CaptionAppearance = Appearance15
    Me.GridFolderTypes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
    Appearance16.BackColor = System.Drawing.SystemColors.ActiveBorder
    Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
    Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance16.BorderColor = System.Drawing.SystemColors.Window
    Me.GridFolderTypes.DisplayLayout.GroupByBox.Appearance = Appearance16
    Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
    Me.GridFolderTypes.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance17
    Me.GridFolderTypes.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Appearance19.BackColor = System.Drawing.SystemColors.ControlLightLight
    Appearance19.BackColor2 = System.Drawing.SystemColors.Control
    Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
    Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
    Me.GridFolderTypes.DisplayLayout.GroupByBox.PromptAppearance = Appearance19
    Me.GridFolderTypes.DisplayLayout.MaxColScrollRegions = 1
    Me.GridFolderTypes.DisplayLayout.MaxRowScrollRegions = 1
    Appearance20.BackColor = System.Drawing.SystemColors.Window
    Appearance20.ForeColor = System.Drawing.SystemColors.ControlText
    Me.GridFolderTypes.DisplayLayout.Override.ActiveCellAppearance = Appearance20
    Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance21.ForeColor = System.Drawing.Color.Red
    Me.GridFolderTypes.DisplayLayout.Override.ActiveRowAppearance = Appearance21
    Me.GridFolderTypes.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
    Me.GridFolderTypes.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
    Appearance18.BackColor = System.Drawing.SystemColors.Window
    Me.GridFolderTypes.DisplayLayout.Override.CardAreaAppearance = Appearance18
    Appearance23.BorderColor = System.Drawing.Color.Silver
    Appearance23.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
    Me.GridFolderTypes.DisplayLayout.Override.CellAppearance = Appearance23
    Me.GridFolderTypes.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
    Me.GridFolderTypes.DisplayLayout.Override.CellPadding = 0
    Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.GridFolderTypes.DisplayLayout.Override.EditCellAppearance = Appearance24
    Appearance25.BackColor = System.Drawing.SystemColors.Control
    Appearance25.BackColor2 = System.Drawing.SystemColors.ControlDark
    Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
    Appearance25.BorderColor = System.Drawing.SystemColors.Window
    Me.GridFolderTypes.DisplayLayout.Override.GroupByRowAppearance = Appearance25
    Appearance26.TextHAlignAsString = "Left"
    Me.GridFolderTypes.DisplayLayout.Override.HeaderAppearance = Appearance26
    Me.GridFolderTypes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
    Me.GridFolderTypes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
    Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.GridFolderTypes.DisplayLayout.Override.RowAlternateAppearance = Appearance27
    Appearance28.BackColor = System.Drawing.SystemColors.Window
    Appearance28.BorderColor = System.Drawing.Color.Silver
    Me.GridFolderTypes.DisplayLayout.Override.RowAppearance = Appearance28
    Appearance14.BackColor = System.Drawing.Color.Gray
    Me.GridFolderTypes.DisplayLayout.Override.RowSelectorHeaderAppearance = Appearance14
    Me.GridFolderTypes.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
    Me.GridFolderTypes.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
    Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.GridFolderTypes.DisplayLayout.Override.SelectedRowAppearance = Appearance54
    Me.GridFolderTypes.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
    Me.GridFolderTypes.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
    Me.GridFolderTypes.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
    Appearance55.BackColor = System.Drawing.SystemColors.ControlLight
    Me.GridFolderTypes.DisplayLayout.Override.TemplateAddRowAppearance = Appearance55
    Me.GridFolderTypes.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
    Me.GridFolderTypes.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
    Me.GridFolderTypes.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridFolderTypes.Location = New System.Drawing.Point(6, 6)
    Me.GridFolderTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GridFolderTypes.Name = "GridFolderTypes"
    Me.GridFolderTypes.Size = New System.Drawing.Size(663, 560)
    Me.GridFolderTypes.TabIndex = 0
    Me.GridFolderTypes.Text = "Liste des Types de dossiers de destination"
    Me.GridFolderTypes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'ContextMenuStrip_Grids
    '
    Me.ContextMenuStrip_Grids.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsNew, Me.TsDelete, Me.ToolStripSeparator1, Me.TsRefresh})
    Me.ContextMenuStrip_Grids.Name = "CtxGrids"
    Me.ContextMenuStrip_Grids.Size = New System.Drawing.Size(130, 76)
    '
    'TsNew
    '
    Me.TsNew.Image = CType(resources.GetObject("TsNew.Image"), System.Drawing.Image)
    Me.TsNew.Name = "TsNew"
    Me.TsNew.Size = New System.Drawing.Size(129, 22)
    Me.TsNew.Text = "Nouveau"
    '
    'TsDelete
    '
    Me.TsDelete.Image = CType(resources.GetObject("TsDelete.Image"), System.Drawing.Image)
    Me.TsDelete.Name = "TsDelete"
    Me.TsDelete.Size = New System.Drawing.Size(129, 22)
    Me.TsDelete.Text = "Supprimer"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(126, 6)
    '
    'TsRefresh
    '
    Me.TsRefresh.Image = CType(resources.GetObject("TsRefresh.Image"), System.Drawing.Image)
    Me.TsRefresh.Name = "TsRefresh"
    Me.TsRefresh.Size = New System.Drawing.Size(129, 22)
    Me.TsRefresh.Text = "Actualise"
    '
    'PanelButtonFolderTypes
    '
    Me.PanelButtonFolderTypes.Controls.Add(Me.BtnNewFolderTypes)
    Me.PanelButtonFolderTypes.Controls.Add(Me.BtnSaveFolderTypes)
    Me.PanelButtonFolderTypes.Dock = System.Windows.Forms.DockStyle.Right
    Me.PanelButtonFolderTypes.Location = New System.Drawing.Point(675, 0)
    Me.PanelButtonFolderTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PanelButtonFolderTypes.Name = "PanelButtonFolderTypes"
    Me.PanelButtonFolderTypes.Padding = New System.Windows.Forms.Padding(6)
    Me.PanelButtonFolderTypes.Size = New System.Drawing.Size(107, 572)
    Me.PanelButtonFolderTypes.TabIndex = 2
    '
    'BtnNewFolderTypes
    '
    Me.BtnNewFolderTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BtnNewFolderTypes.Location = New System.Drawing.Point(9, 43)
    Me.BtnNewFolderTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnNewFolderTypes.Name = "BtnNewFolderTypes"
    Me.BtnNewFolderTypes.Size = New System.Drawing.Size(89, 27)
    Me.BtnNewFolderTypes.TabIndex = 3
    Me.BtnNewFolderTypes.Text = "&Nouveau"
    UltraToolTipInfo6.ToolTipText = "Nouveau Type de dossier"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnNewFolderTypes, UltraToolTipInfo6)
    '
    'BtnSaveFolderTypes
    '
    Me.BtnSaveFolderTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BtnSaveFolderTypes.Location = New System.Drawing.Point(9, 9)
    Me.BtnSaveFolderTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnSaveFolderTypes.Name = "BtnSaveFolderTypes"
    Me.BtnSaveFolderTypes.Size = New System.Drawing.Size(89, 27)
    Me.BtnSaveFolderTypes.TabIndex = 2
    Me.BtnSaveFolderTypes.Text = "&Appliquer"
    UltraToolTipInfo5.ToolTipText = "Enregistre la liste des types de dossiers"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnSaveFolderTypes, UltraToolTipInfo5)
    '
    'UltraTabPageControl3
    '
    Me.UltraTabPageControl3.Controls.Add(Me.PanelGridFilterKeyTypes)
    Me.UltraTabPageControl3.Controls.Add(Me.PanelBtnFilterKeyTypes)
    Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
    Me.UltraTabPageControl3.Size = New System.Drawing.Size(782, 572)
    '
    'PanelGridFilterKeyTypes
    '
    Me.PanelGridFilterKeyTypes.Controls.Add(Me.GridFilterKeyTypes)
    Me.PanelGridFilterKeyTypes.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelGridFilterKeyTypes.Location = New System.Drawing.Point(0, 0)
    Me.PanelGridFilterKeyTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PanelGridFilterKeyTypes.Name = "PanelGridFilterKeyTypes"
    Me.PanelGridFilterKeyTypes.Padding = New System.Windows.Forms.Padding(6)
    Me.PanelGridFilterKeyTypes.Size = New System.Drawing.Size(675, 572)
    Me.PanelGridFilterKeyTypes.TabIndex = 2
    '
    'GridFilterKeyTypes
    '
    Me.GridFilterKeyTypes.ContextMenuStrip = Me.ContextMenuStrip_Grids
    Appearance29.BackColor = System.Drawing.Color.WhiteSmoke
    Appearance29.BorderColor = System.Drawing.SystemColors.InactiveCaption
    Me.GridFilterKeyTypes.DisplayLayout.Appearance = Appearance29
    Me.GridFilterKeyTypes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    UltraGridColumn1.Header.VisiblePosition = 0
    UltraGridColumn2.Header.VisiblePosition = 1
    UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2})
    UltraGridBand2.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
    UltraGridBand2.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
    UltraGridBand2.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    UltraGridBand2.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
    Me.GridFilterKeyTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
    Me.GridFilterKeyTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.GridFilterKeyTypes.DisplayLayout.CaptionAppearance = Appearance30
    Me.GridFilterKeyTypes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
    Appearance31.BackColor = System.Drawing.SystemColors.ActiveBorder
    Appearance31.BackColor2 = System.Drawing.SystemColors.ControlDark
    Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance31.BorderColor = System.Drawing.SystemColors.Window
    Me.GridFilterKeyTypes.DisplayLayout.GroupByBox.Appearance = Appearance31
    Appearance32.ForeColor = System.Drawing.SystemColors.GrayText
    Me.GridFilterKeyTypes.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance32
    Me.GridFilterKeyTypes.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Appearance33.BackColor = System.Drawing.SystemColors.ControlLightLight
    Appearance33.BackColor2 = System.Drawing.SystemColors.Control
    Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
    Appearance33.ForeColor = System.Drawing.SystemColors.GrayText
    Me.GridFilterKeyTypes.DisplayLayout.GroupByBox.PromptAppearance = Appearance33
    Me.GridFilterKeyTypes.DisplayLayout.MaxColScrollRegions = 1
    Me.GridFilterKeyTypes.DisplayLayout.MaxRowScrollRegions = 1
    Appearance34.BackColor = System.Drawing.SystemColors.Window
    Appearance34.ForeColor = System.Drawing.SystemColors.ControlText
    Me.GridFilterKeyTypes.DisplayLayout.Override.ActiveCellAppearance = Appearance34
    Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance35.ForeColor = System.Drawing.Color.Red
    Me.GridFilterKeyTypes.DisplayLayout.Override.ActiveRowAppearance = Appearance35
    Me.GridFilterKeyTypes.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
    Me.GridFilterKeyTypes.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
    Appearance36.BackColor = System.Drawing.SystemColors.Window
    Me.GridFilterKeyTypes.DisplayLayout.Override.CardAreaAppearance = Appearance36
    Appearance37.BorderColor = System.Drawing.Color.Silver
    Appearance37.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
    Me.GridFilterKeyTypes.DisplayLayout.Override.CellAppearance = Appearance37
    Me.GridFilterKeyTypes.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
    Me.GridFilterKeyTypes.DisplayLayout.Override.CellPadding = 0
    Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.GridFilterKeyTypes.DisplayLayout.Override.EditCellAppearance = Appearance38
    Appearance39.BackColor = System.Drawing.SystemColors.Control
    Appearance39.BackColor2 = System.Drawing.SystemColors.ControlDark
    Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
    Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
    Appearance39.BorderColor = System.Drawing.SystemColors.Window
    Me.GridFilterKeyTypes.DisplayLayout.Override.GroupByRowAppearance = Appearance39
    Appearance40.TextHAlignAsString = "Left"
    Me.GridFilterKeyTypes.DisplayLayout.Override.HeaderAppearance = Appearance40
    Me.GridFilterKeyTypes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
    Me.GridFilterKeyTypes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
    Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.GridFilterKeyTypes.DisplayLayout.Override.RowAlternateAppearance = Appearance41
    Appearance42.BackColor = System.Drawing.SystemColors.Window
    Appearance42.BorderColor = System.Drawing.Color.Silver
    Me.GridFilterKeyTypes.DisplayLayout.Override.RowAppearance = Appearance42
    Appearance43.BackColor = System.Drawing.Color.Gray
    Me.GridFilterKeyTypes.DisplayLayout.Override.RowSelectorHeaderAppearance = Appearance43
    Me.GridFilterKeyTypes.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
    Me.GridFilterKeyTypes.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
    Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.GridFilterKeyTypes.DisplayLayout.Override.SelectedRowAppearance = Appearance44
    Me.GridFilterKeyTypes.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
    Me.GridFilterKeyTypes.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
    Me.GridFilterKeyTypes.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
    Appearance45.BackColor = System.Drawing.SystemColors.ControlLight
    Me.GridFilterKeyTypes.DisplayLayout.Override.TemplateAddRowAppearance = Appearance45
    Me.GridFilterKeyTypes.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
    Me.GridFilterKeyTypes.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
    ValueList1.MaxDropDownItems = 20
    Me.GridFilterKeyTypes.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1})
    Me.GridFilterKeyTypes.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridFilterKeyTypes.Location = New System.Drawing.Point(6, 6)
    Me.GridFilterKeyTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GridFilterKeyTypes.Name = "GridFilterKeyTypes"
    Me.GridFilterKeyTypes.Size = New System.Drawing.Size(663, 560)
    Me.GridFilterKeyTypes.TabIndex = 0
    Me.GridFilterKeyTypes.Text = "Liste des Clés / Filtres des dossiers de destination"
    Me.GridFilterKeyTypes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'PanelBtnFilterKeyTypes
    '
    Me.PanelBtnFilterKeyTypes.Controls.Add(Me.BtnNewFilterKeyTypes)
    Me.PanelBtnFilterKeyTypes.Controls.Add(Me.BtnSaveFilterKeyTypes)
    Me.PanelBtnFilterKeyTypes.Dock = System.Windows.Forms.DockStyle.Right
    Me.PanelBtnFilterKeyTypes.Location = New System.Drawing.Point(675, 0)
    Me.PanelBtnFilterKeyTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PanelBtnFilterKeyTypes.Name = "PanelBtnFilterKeyTypes"
    Me.PanelBtnFilterKeyTypes.Padding = New System.Windows.Forms.Padding(6)
    Me.PanelBtnFilterKeyTypes.Size = New System.Drawing.Size(107, 572)
    Me.PanelBtnFilterKeyTypes.TabIndex = 1
    '
    'BtnNewFilterKeyTypes
    '
    Me.BtnNewFilterKeyTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BtnNewFilterKeyTypes.Location = New System.Drawing.Point(9, 43)
    Me.BtnNewFilterKeyTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnNewFilterKeyTypes.Name = "BtnNewFilterKeyTypes"
    Me.BtnNewFilterKeyTypes.Size = New System.Drawing.Size(89, 27)
    Me.BtnNewFilterKeyTypes.TabIndex = 3
    Me.BtnNewFilterKeyTypes.Text = "&Nouveau"
    UltraToolTipInfo12.ToolTipText = "Nouveau Type"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnNewFilterKeyTypes, UltraToolTipInfo12)
    '
    'BtnSaveFilterKeyTypes
    '
    Me.BtnSaveFilterKeyTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BtnSaveFilterKeyTypes.Location = New System.Drawing.Point(9, 9)
    Me.BtnSaveFilterKeyTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnSaveFilterKeyTypes.Name = "BtnSaveFilterKeyTypes"
    Me.BtnSaveFilterKeyTypes.Size = New System.Drawing.Size(89, 27)
    Me.BtnSaveFilterKeyTypes.TabIndex = 2
    Me.BtnSaveFilterKeyTypes.Text = "&Appliquer"
    UltraToolTipInfo10.ToolTipText = "Enregistre la liste"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnSaveFilterKeyTypes, UltraToolTipInfo10)
    '
    'UltraTabPageControl2
    '
    Me.UltraTabPageControl2.Controls.Add(Me.PanelGrid)
    Me.UltraTabPageControl2.Controls.Add(Me.PanelButton)
    Me.UltraTabPageControl2.Location = New System.Drawing.Point(2, 26)
    Me.UltraTabPageControl2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
    Me.UltraTabPageControl2.Size = New System.Drawing.Size(782, 572)
    '
    'PanelGrid
    '
    Me.PanelGrid.Controls.Add(Me.GrpPathPublish)
    Me.PanelGrid.Controls.Add(Me.GrpPathData)
    Me.PanelGrid.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelGrid.Location = New System.Drawing.Point(0, 0)
    Me.PanelGrid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PanelGrid.Name = "PanelGrid"
    Me.PanelGrid.Padding = New System.Windows.Forms.Padding(6)
    Me.PanelGrid.Size = New System.Drawing.Size(782, 527)
    Me.PanelGrid.TabIndex = 1
    '
    'GrpPathPublish
    '
    Me.GrpPathPublish.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance10.BackColor = System.Drawing.Color.Transparent
    Me.GrpPathPublish.Appearance = Appearance10
    Me.GrpPathPublish.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
    Appearance46.BackColor = System.Drawing.Color.Transparent
    Me.GrpPathPublish.ContentAreaAppearance = Appearance46
    Me.GrpPathPublish.Controls.Add(Me.BtnApplyValues)
    Me.GrpPathPublish.Controls.Add(Me.ChpIpNasClient)
    Me.GrpPathPublish.Controls.Add(Me.LblIpNasClient)
    Me.GrpPathPublish.Controls.Add(Me.ChpIpServerClient)
    Me.GrpPathPublish.Controls.Add(Me.LblIpServerClient)
    Me.GrpPathPublish.Controls.Add(Me.ChpRootNasClient)
    Me.GrpPathPublish.Controls.Add(Me.LblRootNasClient)
    Me.GrpPathPublish.Controls.Add(Me.ChpRootServerClient)
    Me.GrpPathPublish.Controls.Add(Me.LblRootServerClient)
    Me.GrpPathPublish.Location = New System.Drawing.Point(6, 115)
    Me.GrpPathPublish.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GrpPathPublish.Name = "GrpPathPublish"
    Me.GrpPathPublish.Size = New System.Drawing.Size(772, 240)
    Me.GrpPathPublish.TabIndex = 13
    Me.GrpPathPublish.Text = "Dossiers de publication"
    Me.GrpPathPublish.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
    '
    'BtnApplyValues
    '
    Me.BtnApplyValues.Location = New System.Drawing.Point(152, 156)
    Me.BtnApplyValues.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnApplyValues.Name = "BtnApplyValues"
    Me.BtnApplyValues.Size = New System.Drawing.Size(175, 40)
    Me.BtnApplyValues.TabIndex = 20
    Me.BtnApplyValues.Text = "&Appliquer"
    Me.BtnApplyValues.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
    '
    'ChpIpNasClient
    '
    Me.ChpIpNasClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpIpNasClient.Location = New System.Drawing.Point(153, 122)
    Me.ChpIpNasClient.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpIpNasClient.Name = "ChpIpNasClient"
    Me.ChpIpNasClient.Size = New System.Drawing.Size(614, 25)
    Me.ChpIpNasClient.TabIndex = 17
    UltraToolTipInfo13.ToolTipText = "Adresse IP du Nas : Ex \\192.168.119.250"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpIpNasClient, UltraToolTipInfo13)
    '
    'LblIpNasClient
    '
    Me.LblIpNasClient.BackColor = System.Drawing.Color.Transparent
    Me.LblIpNasClient.Location = New System.Drawing.Point(6, 122)
    Me.LblIpNasClient.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblIpNasClient.Name = "LblIpNasClient"
    Me.LblIpNasClient.Size = New System.Drawing.Size(140, 24)
    Me.LblIpNasClient.TabIndex = 16
    Me.LblIpNasClient.Text = "Ip Nas Client"
    Me.LblIpNasClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ChpIpServerClient
    '
    Me.ChpIpServerClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpIpServerClient.Location = New System.Drawing.Point(153, 91)
    Me.ChpIpServerClient.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpIpServerClient.Name = "ChpIpServerClient"
    Me.ChpIpServerClient.Size = New System.Drawing.Size(614, 25)
    Me.ChpIpServerClient.TabIndex = 15
    UltraToolTipInfo11.ToolTipText = "Adresse IP du serveur : Ex \\192.168.119.250"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpIpServerClient, UltraToolTipInfo11)
    '
    'LblIpServerClient
    '
    Me.LblIpServerClient.BackColor = System.Drawing.Color.Transparent
    Me.LblIpServerClient.Location = New System.Drawing.Point(6, 91)
    Me.LblIpServerClient.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblIpServerClient.Name = "LblIpServerClient"
    Me.LblIpServerClient.Size = New System.Drawing.Size(140, 24)
    Me.LblIpServerClient.TabIndex = 14
    Me.LblIpServerClient.Text = "IP serveur Client"
    Me.LblIpServerClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ChpRootNasClient
    '
    Me.ChpRootNasClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpRootNasClient.Location = New System.Drawing.Point(153, 60)
    Me.ChpRootNasClient.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpRootNasClient.Name = "ChpRootNasClient"
    Me.ChpRootNasClient.Size = New System.Drawing.Size(614, 25)
    Me.ChpRootNasClient.TabIndex = 13
    UltraToolTipInfo14.ToolTipText = "Dossier racine du Nas Client : # est substituer par l'Ip du Nas Client"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpRootNasClient, UltraToolTipInfo14)
    '
    'LblRootNasClient
    '
    Me.LblRootNasClient.BackColor = System.Drawing.Color.Transparent
    Me.LblRootNasClient.Location = New System.Drawing.Point(6, 60)
    Me.LblRootNasClient.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblRootNasClient.Name = "LblRootNasClient"
    Me.LblRootNasClient.Size = New System.Drawing.Size(140, 24)
    Me.LblRootNasClient.TabIndex = 12
    Me.LblRootNasClient.Text = "Dossier Nas Client"
    Me.LblRootNasClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ChpRootServerClient
    '
    Me.ChpRootServerClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpRootServerClient.Location = New System.Drawing.Point(153, 29)
    Me.ChpRootServerClient.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpRootServerClient.Name = "ChpRootServerClient"
    Me.ChpRootServerClient.Size = New System.Drawing.Size(614, 25)
    Me.ChpRootServerClient.TabIndex = 11
    UltraToolTipInfo15.ToolTipText = "Dossier racine du serveur Client : # est substituer par l'Ip du serveur Client"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpRootServerClient, UltraToolTipInfo15)
    '
    'LblRootServerClient
    '
    Me.LblRootServerClient.BackColor = System.Drawing.Color.Transparent
    Me.LblRootServerClient.Location = New System.Drawing.Point(6, 29)
    Me.LblRootServerClient.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblRootServerClient.Name = "LblRootServerClient"
    Me.LblRootServerClient.Size = New System.Drawing.Size(140, 24)
    Me.LblRootServerClient.TabIndex = 10
    Me.LblRootServerClient.Text = "Dossier Server Client"
    Me.LblRootServerClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'GrpPathData
    '
    Me.GrpPathData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance47.BackColor = System.Drawing.Color.Transparent
    Me.GrpPathData.Appearance = Appearance47
    Me.GrpPathData.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
    Appearance48.BackColor = System.Drawing.Color.Transparent
    Me.GrpPathData.ContentAreaAppearance = Appearance48
    Me.GrpPathData.Controls.Add(Me.ChpPathSupport)
    Me.GrpPathData.Controls.Add(Me.LblPathSupport)
    Me.GrpPathData.Controls.Add(Me.ChpPathDatas)
    Me.GrpPathData.Controls.Add(Me.LblPathDatas)
    Me.GrpPathData.Location = New System.Drawing.Point(6, 9)
    Me.GrpPathData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.GrpPathData.Name = "GrpPathData"
    Me.GrpPathData.Size = New System.Drawing.Size(772, 100)
    Me.GrpPathData.TabIndex = 12
    Me.GrpPathData.Text = "Dossiers Support"
    Me.GrpPathData.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
    '
    'ChpPathDatas
    '
    Me.ChpPathDatas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpPathDatas.Location = New System.Drawing.Point(152, 64)
    Me.ChpPathDatas.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpPathDatas.Name = "ChpPathDatas"
    Me.ChpPathDatas.ReadOnly = True
    Me.ChpPathDatas.Size = New System.Drawing.Size(614, 25)
    Me.ChpPathDatas.TabIndex = 11
    UltraToolTipInfo16.ToolTipText = "Nom par défaut du fichier d'impression pdf"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpPathDatas, UltraToolTipInfo16)
    '
    'LblPathDatas
    '
    Me.LblPathDatas.BackColor = System.Drawing.Color.Transparent
    Me.LblPathDatas.Location = New System.Drawing.Point(5, 64)
    Me.LblPathDatas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblPathDatas.Name = "LblPathDatas"
    Me.LblPathDatas.Size = New System.Drawing.Size(140, 24)
    Me.LblPathDatas.TabIndex = 10
    Me.LblPathDatas.Text = "Dossier Plot datas"
    Me.LblPathDatas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'PanelButton
    '
    Me.PanelButton.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PanelButton.Location = New System.Drawing.Point(0, 527)
    Me.PanelButton.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PanelButton.Name = "PanelButton"
    Me.PanelButton.Size = New System.Drawing.Size(782, 45)
    Me.PanelButton.TabIndex = 0
    '
    'BtnOk
    '
    Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.BtnOk.Location = New System.Drawing.Point(696, 7)
    Me.BtnOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnOk.Name = "BtnOk"
    Me.BtnOk.Size = New System.Drawing.Size(88, 27)
    Me.BtnOk.TabIndex = 1
    Me.BtnOk.Text = "&Ok"
    UltraToolTipInfo17.ToolTipText = "Impression"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo17)
    Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
    '
    'PanelMainFolders
    '
    Me.PanelMainFolders.Controls.Add(Me.TabMain)
    Me.PanelMainFolders.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelMainFolders.Location = New System.Drawing.Point(0, 0)
    Me.PanelMainFolders.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PanelMainFolders.Name = "PanelMainFolders"
    Me.PanelMainFolders.Padding = New System.Windows.Forms.Padding(6)
    Me.PanelMainFolders.Size = New System.Drawing.Size(798, 612)
    Me.PanelMainFolders.TabIndex = 1
    '
    'TabMain
    '
    Me.TabMain.Controls.Add(Me.UltraTabSharedControlsPage1)
    Me.TabMain.Controls.Add(Me.UltraTabPageControl1)
    Me.TabMain.Controls.Add(Me.UltraTabPageControl2)
    Me.TabMain.Controls.Add(Me.UltraTabPageControl3)
    Me.TabMain.Controls.Add(Me.UltraTabPageControl4)
    Me.TabMain.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TabMain.Location = New System.Drawing.Point(6, 6)
    Me.TabMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.TabMain.Name = "TabMain"
    Me.TabMain.SharedControlsPage = Me.UltraTabSharedControlsPage1
    Me.TabMain.Size = New System.Drawing.Size(786, 600)
    Me.TabMain.TabIndex = 2
    UltraTab1.Key = "TbMain"
    UltraTab1.TabPage = Me.UltraTabPageControl1
    UltraTab1.Text = "Principal"
    UltraTab2.Key = "TbListFolderTypes"
    UltraTab2.TabPage = Me.UltraTabPageControl4
    UltraTab2.Text = "Listes types de dossiers"
    UltraTab3.Key = "TbListFilterKey"
    UltraTab3.TabPage = Me.UltraTabPageControl3
    UltraTab3.Text = "Listes Clé/Filtres"
    UltraTab4.Key = "TbSettings"
    UltraTab4.TabPage = Me.UltraTabPageControl2
    UltraTab4.Text = "Options / Préférences"
    Me.TabMain.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
    Me.TabMain.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
    '
    'UltraTabSharedControlsPage1
    '
    Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
    Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(782, 572)
    '
    'PanelMainButton
    '
    Me.PanelMainButton.Controls.Add(Me.BtnDefaultValues)
    Me.PanelMainButton.Controls.Add(Me.BtnAppliquer)
    Me.PanelMainButton.Controls.Add(Me.BtnCancel)
    Me.PanelMainButton.Controls.Add(Me.BtnOk)
    Me.PanelMainButton.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PanelMainButton.Location = New System.Drawing.Point(0, 612)
    Me.PanelMainButton.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PanelMainButton.Name = "PanelMainButton"
    Me.PanelMainButton.Size = New System.Drawing.Size(798, 40)
    Me.PanelMainButton.TabIndex = 0
    '
    'BtnDefaultValues
    '
    Me.BtnDefaultValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BtnDefaultValues.Location = New System.Drawing.Point(509, 7)
    Me.BtnDefaultValues.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnDefaultValues.Name = "BtnDefaultValues"
    Me.BtnDefaultValues.Size = New System.Drawing.Size(88, 27)
    Me.BtnDefaultValues.TabIndex = 6
    Me.BtnDefaultValues.Text = "&Defaut"
    UltraToolTipInfo18.ToolTipText = "Appliquer les valeurs  des chemins par défaut"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnDefaultValues, UltraToolTipInfo18)
    Me.BtnDefaultValues.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
    '
    'BtnAppliquer
    '
    Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BtnAppliquer.Location = New System.Drawing.Point(603, 7)
    Me.BtnAppliquer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnAppliquer.Name = "BtnAppliquer"
    Me.BtnAppliquer.Size = New System.Drawing.Size(88, 27)
    Me.BtnAppliquer.TabIndex = 5
    Me.BtnAppliquer.Text = "&Appliquer"
    UltraToolTipInfo19.ToolTipText = "Appliquer les valeurs  des chemins"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAppliquer, UltraToolTipInfo19)
    Me.BtnAppliquer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
    '
    'BtnCancel
    '
    Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.BtnCancel.Location = New System.Drawing.Point(14, 7)
    Me.BtnCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.BtnCancel.Name = "BtnCancel"
    Me.BtnCancel.Size = New System.Drawing.Size(88, 27)
    Me.BtnCancel.TabIndex = 0
    Me.BtnCancel.Text = "&Annuler"
    UltraToolTipInfo20.ToolTipText = "Annuler"
    Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnCancel, UltraToolTipInfo20)
    Me.BtnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
    '
    'UltraToolTipManager1
    '
    Me.UltraToolTipManager1.ContainingControl = Me
    '
    'StatusBar
    '
    Appearance51.BackColor = System.Drawing.Color.Transparent
    Me.StatusBar.Appearance = Appearance51
    Me.StatusBar.InterPanelSpacing = 3
    Me.StatusBar.Location = New System.Drawing.Point(0, 652)
    Me.StatusBar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.StatusBar.Name = "StatusBar"
    Me.StatusBar.Padding = New Infragistics.Win.UltraWinStatusBar.UIElementMargins(5, 3, 5, 2)
    Appearance49.BackColor = System.Drawing.Color.Transparent
    StatusBarPanel1.Appearance = Appearance49
    StatusBarPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
    StatusBarPanel1.Key = "BindingLed"
    StatusBarPanel1.Padding = New System.Drawing.Size(1, 0)
    StatusBarPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ControlContainer
    StatusBarPanel1.Width = 20
    Appearance50.BackColor = System.Drawing.Color.Transparent
    StatusBarPanel2.Appearance = Appearance50
    StatusBarPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
    StatusBarPanel2.Key = "Status"
    StatusBarPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
    Appearance52.BackColor = System.Drawing.Color.Transparent
    StatusBarPanel3.Appearance = Appearance52
    StatusBarPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
    StatusBarPanel3.Key = "ProgressBar"
    Appearance53.BackColor = System.Drawing.Color.Transparent
    StatusBarPanel3.ProgressBarInfo.Appearance = Appearance53
    StatusBarPanel3.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
    StatusBarPanel3.ProgressBarInfo.Value = 50
    StatusBarPanel3.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Progress
    StatusBarPanel3.Width = 150
    Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {StatusBarPanel1, StatusBarPanel2, StatusBarPanel3})
    Me.StatusBar.Size = New System.Drawing.Size(798, 32)
    Me.StatusBar.TabIndex = 14
    Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
    '
    'OpenFileDialog
    '
    Me.OpenFileDialog.FileName = "OpenFileDialog"
    '
    'ContextMenuStrip_ListLayouts
    '
    Me.ContextMenuStrip_ListLayouts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SélectionnerTousToolStripMenuItem})
    Me.ContextMenuStrip_ListLayouts.Name = "ContextMenuStrip_ListLayouts"
    Me.ContextMenuStrip_ListLayouts.Size = New System.Drawing.Size(166, 26)
    '
    'SélectionnerTousToolStripMenuItem
    '
    Me.SélectionnerTousToolStripMenuItem.Name = "SélectionnerTousToolStripMenuItem"
    Me.SélectionnerTousToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
    Me.SélectionnerTousToolStripMenuItem.Text = "Sélectionner tous"
    '
    'ChpPathSupport
    '
    Me.ChpPathSupport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChpPathSupport.Location = New System.Drawing.Point(152, 33)
    Me.ChpPathSupport.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.ChpPathSupport.Name = "ChpPathSupport"
    Me.ChpPathSupport.ReadOnly = True
    Me.ChpPathSupport.Size = New System.Drawing.Size(614, 25)
    Me.ChpPathSupport.TabIndex = 15
    '
    'LblPathSupport
    '
    Me.LblPathSupport.BackColor = System.Drawing.Color.Transparent
    Me.LblPathSupport.Location = New System.Drawing.Point(6, 33)
    Me.LblPathSupport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LblPathSupport.Name = "LblPathSupport"
    Me.LblPathSupport.Size = New System.Drawing.Size(149, 24)
    Me.LblPathSupport.TabIndex = 14
    Me.LblPathSupport.Text = "Dossier support BelriRix"
    Me.LblPathSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'CFDlgPublishPdf
    '
    Me.AcceptButton = Me.BtnOk
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.BtnCancel
    Me.ClientSize = New System.Drawing.Size(798, 684)
    Me.Controls.Add(Me.PanelMainFolders)
    Me.Controls.Add(Me.PanelMainButton)
    Me.Controls.Add(Me.StatusBar)
    Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(1164, 802)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(814, 513)
    Me.Name = "CFDlgPublishPdf"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.Text = "Impression PDF"
    Me.UltraTabPageControl1.ResumeLayout(False)
    CType(Me.GrpFolders, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GrpFolders.ResumeLayout(False)
    Me.GrpFolders.PerformLayout()
    CType(Me.ChpDwgName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ChpDwgFileName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ChpDefaultPlotFileName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ChpRootPathNas, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ChpRootPathServer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GrpFiles, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GrpFiles.ResumeLayout(False)
    Me.GrpFiles.PerformLayout()
    CType(Me.LwLayouts, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CbSubDirEq, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ChpPlotFileName, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UltraTabPageControl4.ResumeLayout(False)
    Me.PanelGridFolderTypes.ResumeLayout(False)
    CType(Me.GridFolderTypes, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ContextMenuStrip_Grids.ResumeLayout(False)
    Me.PanelButtonFolderTypes.ResumeLayout(False)
    Me.UltraTabPageControl3.ResumeLayout(False)
    Me.PanelGridFilterKeyTypes.ResumeLayout(False)
    CType(Me.GridFilterKeyTypes, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PanelBtnFilterKeyTypes.ResumeLayout(False)
    Me.UltraTabPageControl2.ResumeLayout(False)
    Me.PanelGrid.ResumeLayout(False)
    CType(Me.GrpPathPublish, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GrpPathPublish.ResumeLayout(False)
    Me.GrpPathPublish.PerformLayout()
    CType(Me.ChpIpNasClient, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ChpIpServerClient, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ChpRootNasClient, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ChpRootServerClient, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GrpPathData, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GrpPathData.ResumeLayout(False)
    Me.GrpPathData.PerformLayout()
    CType(Me.ChpPathDatas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.PanelMainFolders.ResumeLayout(False)
    CType(Me.TabMain, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabMain.ResumeLayout(False)
    Me.PanelMainButton.ResumeLayout(False)
    CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BdsFilterKeyTypes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BdsFolderTypes, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ContextMenuStrip_ListLayouts.ResumeLayout(False)
    CType(Me.ChpPathSupport, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
