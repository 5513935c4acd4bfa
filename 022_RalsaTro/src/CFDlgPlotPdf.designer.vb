Partial Class CFDlgPlotPdf
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Destination du fichier d'impression pdf qui sera publier sur le Nas", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sélectionnez le dossier de destination dans lequel l'impression pdf sera enregistr" & _
                    "é", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Saisissez le nom du fichier pdf de destination ou laisser le nom par défaut ci-dess" & _
                    "us", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo211 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nom du fichier dwg", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nom du fichier d'impression pdf à publier", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Check si le dossier es accessible...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Check si le dossier es accessible...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance145 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Chemin racine de destination du fichier d'impression pdf", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Chemin racine source des dessins Autocad", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand4 As Global.Infragistics.Win.UltraWinGrid.UltraGridBand = New Global.Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFDlgPlotPdf))
        Dim UltraToolTipInfo16 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nouveau Type de dossier", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo17 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enregistre la liste des types de dossiers", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Global.Infragistics.Win.UltraWinGrid.UltraGridBand = New Global.Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn49 As Global.Infragistics.Win.UltraWinGrid.UltraGridColumn = New Global.Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 0")
        Dim UltraGridColumn50 As Global.Infragistics.Win.UltraWinGrid.UltraGridColumn = New Global.Infragistics.Win.UltraWinGrid.UltraGridColumn("Column 1")
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(73852641)
        Dim UltraToolTipInfo18 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nouveau Type", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enregistre la liste", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo22 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs  des dossiers et substitue les valeurs racines", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo23 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Dossier racine du Nas Client : # est substituer par l'Ip du Nas Client", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Dossier racine du serveur Client : # est substituer par l'Ip du serveur Client", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance189 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance188 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo24 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs ci-dessus par défaut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Impression", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs  des chemins par défaut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs  des chemins", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo21 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance2074 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance2075 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance2076 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance2077 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2078 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpFiles = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblFullNasPdfName = New System.Windows.Forms.Label()
        Me.ChpFullNasPdfName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CbSubDirEq = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChpPlotFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblPlotFileName = New System.Windows.Forms.Label()
        Me.LblToSubDirEq = New System.Windows.Forms.Label()
        Me.GrpFilesTest = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnTest = New Infragistics.Win.Misc.UltraButton()
        Me.ChpDwgFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDwgName = New System.Windows.Forms.Label()
        Me.BtnFindDwgFile = New Infragistics.Win.Misc.UltraButton()
        Me.LblDefaultPlotFileName = New System.Windows.Forms.Label()
        Me.ChpDwgFullFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpPdfFullFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDwgFileName = New System.Windows.Forms.Label()
        Me.GrpFolders = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnCheckCible = New Infragistics.Win.Misc.UltraButton()
        Me.BtnCheckSource = New Infragistics.Win.Misc.UltraButton()
        Me.BtnCiblePathData = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSourcePathDrawings = New Infragistics.Win.Misc.UltraButton()
        Me.ChpRootPathNas = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblCiblePathData = New System.Windows.Forms.Label()
        Me.ChpRootPathServer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblSourcePathDrawings = New System.Windows.Forms.Label()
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
        Me.ChpPathSupport = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblPathSupport = New System.Windows.Forms.Label()
        Me.ChpPathDatas = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblPathDatas = New System.Windows.Forms.Label()
        Me.PanelButton = New System.Windows.Forms.Panel()
        Me.BtnApplyDefault = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.PanelMainFolders = New System.Windows.Forms.Panel()
        Me.TabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.PanelMainButton = New System.Windows.Forms.Panel()
        Me.BtnDefaultValues = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.ToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.BdsFilterKeyTypes = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsFolderTypes = New System.Windows.Forms.BindingSource(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFiles.SuspendLayout()
        CType(Me.ChpFullNasPdfName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbSubDirEq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpPlotFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpFilesTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFilesTest.SuspendLayout()
        CType(Me.ChpDwgFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgFullFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpPdfFullFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpFolders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFolders.SuspendLayout()
        CType(Me.ChpRootPathNas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpRootPathServer, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.ChpPathSupport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpPathDatas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelButton.SuspendLayout()
        Me.PanelMainFolders.SuspendLayout()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain.SuspendLayout()
        Me.PanelMainButton.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsFilterKeyTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsFolderTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpFiles)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpFilesTest)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpFolders)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(670, 367)
        '
        'GrpFiles
        '
        Me.GrpFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpFiles.Appearance = Appearance1
        Me.GrpFiles.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GrpFiles.ContentAreaAppearance = Appearance2
        Me.GrpFiles.Controls.Add(Me.LblFullNasPdfName)
        Me.GrpFiles.Controls.Add(Me.ChpFullNasPdfName)
        Me.GrpFiles.Controls.Add(Me.CbSubDirEq)
        Me.GrpFiles.Controls.Add(Me.ChpPlotFileName)
        Me.GrpFiles.Controls.Add(Me.LblPlotFileName)
        Me.GrpFiles.Controls.Add(Me.LblToSubDirEq)
        Me.GrpFiles.Location = New System.Drawing.Point(5, 253)
        Me.GrpFiles.Name = "GrpFiles"
        Me.GrpFiles.Size = New System.Drawing.Size(660, 109)
        Me.GrpFiles.TabIndex = 1
        Me.GrpFiles.Text = "Dossiers châssis / Nom du fichier PDF"
        Me.GrpFiles.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Style3D
        '
        'LblFullNasPdfName
        '
        Me.LblFullNasPdfName.BackColor = System.Drawing.Color.Transparent
        Me.LblFullNasPdfName.Location = New System.Drawing.Point(10, 79)
        Me.LblFullNasPdfName.Name = "LblFullNasPdfName"
        Me.LblFullNasPdfName.Size = New System.Drawing.Size(180, 21)
        Me.LblFullNasPdfName.TabIndex = 10
        Me.LblFullNasPdfName.Text = "Destination du fichier PDF à publier"
        Me.LblFullNasPdfName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpFullNasPdfName
        '
        Me.ChpFullNasPdfName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpFullNasPdfName.Location = New System.Drawing.Point(196, 79)
        Me.ChpFullNasPdfName.Name = "ChpFullNasPdfName"
        Me.ChpFullNasPdfName.ReadOnly = True
        Me.ChpFullNasPdfName.Size = New System.Drawing.Size(455, 21)
        Me.ChpFullNasPdfName.TabIndex = 11
        UltraToolTipInfo7.ToolTipText = "Destination du fichier d'impression pdf qui sera publier sur le Nas"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpFullNasPdfName, UltraToolTipInfo7)
        '
        'CbSubDirEq
        '
        Me.CbSubDirEq.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbSubDirEq.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.CbSubDirEq.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CbSubDirEq.LimitToList = True
        Me.CbSubDirEq.Location = New System.Drawing.Point(196, 25)
        Me.CbSubDirEq.MaxDropDownItems = 20
        Me.CbSubDirEq.MaxMRUItems = 10
        Me.CbSubDirEq.Name = "CbSubDirEq"
        Me.CbSubDirEq.NullText = "PDF"
        Me.CbSubDirEq.Size = New System.Drawing.Size(455, 21)
        Me.CbSubDirEq.TabIndex = 1
        UltraToolTipInfo8.ToolTipText = "Sélectionnez le dossier de destination dans lequel l'impression pdf sera enregistr" & _
            "é"
        Me.ToolTipManager.SetUltraToolTip(Me.CbSubDirEq, UltraToolTipInfo8)
        '
        'ChpPlotFileName
        '
        Me.ChpPlotFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPlotFileName.Location = New System.Drawing.Point(196, 52)
        Me.ChpPlotFileName.Name = "ChpPlotFileName"
        Me.ChpPlotFileName.Size = New System.Drawing.Size(455, 21)
        Me.ChpPlotFileName.TabIndex = 3
        UltraToolTipInfo2.ToolTipText = "Saisissez le nom du fichier pdf de destination ou laisser le nom par défaut ci-de" & _
            "ssus"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpPlotFileName, UltraToolTipInfo2)
        '
        'LblPlotFileName
        '
        Me.LblPlotFileName.BackColor = System.Drawing.Color.Transparent
        Me.LblPlotFileName.Location = New System.Drawing.Point(10, 52)
        Me.LblPlotFileName.Name = "LblPlotFileName"
        Me.LblPlotFileName.Size = New System.Drawing.Size(180, 21)
        Me.LblPlotFileName.TabIndex = 2
        Me.LblPlotFileName.Text = "Nom du fichier PDF"
        Me.LblPlotFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblToSubDirEq
        '
        Me.LblToSubDirEq.BackColor = System.Drawing.Color.Transparent
        Me.LblToSubDirEq.Location = New System.Drawing.Point(10, 25)
        Me.LblToSubDirEq.Name = "LblToSubDirEq"
        Me.LblToSubDirEq.Size = New System.Drawing.Size(177, 21)
        Me.LblToSubDirEq.TabIndex = 0
        Me.LblToSubDirEq.Text = "Dossier de destination du PDF"
        Me.LblToSubDirEq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpFilesTest
        '
        Me.GrpFilesTest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance76.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpFilesTest.Appearance = Appearance76
        Me.GrpFilesTest.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance75.BackColor = System.Drawing.Color.Transparent
        Me.GrpFilesTest.ContentAreaAppearance = Appearance75
        Me.GrpFilesTest.Controls.Add(Me.BtnTest)
        Me.GrpFilesTest.Controls.Add(Me.ChpDwgFileName)
        Me.GrpFilesTest.Controls.Add(Me.LblDwgName)
        Me.GrpFilesTest.Controls.Add(Me.BtnFindDwgFile)
        Me.GrpFilesTest.Controls.Add(Me.LblDefaultPlotFileName)
        Me.GrpFilesTest.Controls.Add(Me.ChpDwgFullFileName)
        Me.GrpFilesTest.Controls.Add(Me.ChpPdfFullFileName)
        Me.GrpFilesTest.Controls.Add(Me.LblDwgFileName)
        Me.GrpFilesTest.Location = New System.Drawing.Point(4, 97)
        Me.GrpFilesTest.Name = "GrpFilesTest"
        Me.GrpFilesTest.Size = New System.Drawing.Size(661, 150)
        Me.GrpFilesTest.TabIndex = 2
        Me.GrpFilesTest.Text = "Fichiers pour le teste de publication"
        Me.GrpFilesTest.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Style3D
        '
        'BtnTest
        '
        Me.BtnTest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnTest.Location = New System.Drawing.Point(14, 108)
        Me.BtnTest.Name = "BtnTest"
        Me.BtnTest.Size = New System.Drawing.Size(639, 34)
        Me.BtnTest.TabIndex = 19
        Me.BtnTest.Text = "&Test la publication"
        UltraToolTipInfo211.ToolTipText = "Annuler"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnTest, UltraToolTipInfo211)
        Me.BtnTest.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'ChpDwgFileName
        '
        Me.ChpDwgFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDwgFileName.Location = New System.Drawing.Point(197, 26)
        Me.ChpDwgFileName.Name = "ChpDwgFileName"
        Me.ChpDwgFileName.ReadOnly = True
        Me.ChpDwgFileName.Size = New System.Drawing.Size(456, 21)
        Me.ChpDwgFileName.TabIndex = 18
        '
        'LblDwgName
        '
        Me.LblDwgName.BackColor = System.Drawing.Color.Transparent
        Me.LblDwgName.Location = New System.Drawing.Point(11, 26)
        Me.LblDwgName.Name = "LblDwgName"
        Me.LblDwgName.Size = New System.Drawing.Size(180, 21)
        Me.LblDwgName.TabIndex = 17
        Me.LblDwgName.Text = "Nom complèt du fichier dwg"
        Me.LblDwgName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFindDwgFile
        '
        Me.BtnFindDwgFile.AcceptsFocus = False
        Me.BtnFindDwgFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.Image = CType(resources.GetObject("Appearance48.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnFindDwgFile.Appearance = Appearance13
        Me.BtnFindDwgFile.Location = New System.Drawing.Point(613, 52)
        Me.BtnFindDwgFile.Name = "BtnFindDwgFile"
        Me.BtnFindDwgFile.Size = New System.Drawing.Size(40, 23)
        Me.BtnFindDwgFile.TabIndex = 10
        Me.BtnFindDwgFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LblDefaultPlotFileName
        '
        Me.LblDefaultPlotFileName.BackColor = System.Drawing.Color.Transparent
        Me.LblDefaultPlotFileName.Location = New System.Drawing.Point(11, 81)
        Me.LblDefaultPlotFileName.Name = "LblDefaultPlotFileName"
        Me.LblDefaultPlotFileName.Size = New System.Drawing.Size(180, 21)
        Me.LblDefaultPlotFileName.TabIndex = 8
        Me.LblDefaultPlotFileName.Text = "Nom du fichier PDF à publier"
        Me.LblDefaultPlotFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpDwgFullFileName
        '
        Me.ChpDwgFullFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDwgFullFileName.Location = New System.Drawing.Point(197, 54)
        Me.ChpDwgFullFileName.Name = "ChpDwgFullFileName"
        Me.ChpDwgFullFileName.ReadOnly = True
        Me.ChpDwgFullFileName.Size = New System.Drawing.Size(410, 21)
        Me.ChpDwgFullFileName.TabIndex = 7
        UltraToolTipInfo6.ToolTipText = "Nom du fichier dwg"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpDwgFullFileName, UltraToolTipInfo6)
        '
        'ChpPdfFullFileName
        '
        Me.ChpPdfFullFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPdfFullFileName.Location = New System.Drawing.Point(197, 81)
        Me.ChpPdfFullFileName.Name = "ChpPdfFullFileName"
        Me.ChpPdfFullFileName.ReadOnly = True
        Me.ChpPdfFullFileName.Size = New System.Drawing.Size(456, 21)
        Me.ChpPdfFullFileName.TabIndex = 9
        UltraToolTipInfo9.ToolTipText = "Nom du fichier d'impression pdf à publier"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpPdfFullFileName, UltraToolTipInfo9)
        '
        'LblDwgFileName
        '
        Me.LblDwgFileName.BackColor = System.Drawing.Color.Transparent
        Me.LblDwgFileName.Location = New System.Drawing.Point(11, 54)
        Me.LblDwgFileName.Name = "LblDwgFileName"
        Me.LblDwgFileName.Size = New System.Drawing.Size(180, 21)
        Me.LblDwgFileName.TabIndex = 6
        Me.LblDwgFileName.Text = "Nom du fichier dwg"
        Me.LblDwgFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpFolders
        '
        Me.GrpFolders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpFolders.Appearance = Appearance11
        Me.GrpFolders.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.GrpFolders.ContentAreaAppearance = Appearance14
        Me.GrpFolders.Controls.Add(Me.BtnCheckCible)
        Me.GrpFolders.Controls.Add(Me.BtnCheckSource)
        Me.GrpFolders.Controls.Add(Me.BtnCiblePathData)
        Me.GrpFolders.Controls.Add(Me.BtnSourcePathDrawings)
        Me.GrpFolders.Controls.Add(Me.ChpRootPathNas)
        Me.GrpFolders.Controls.Add(Me.LblCiblePathData)
        Me.GrpFolders.Controls.Add(Me.ChpRootPathServer)
        Me.GrpFolders.Controls.Add(Me.LblSourcePathDrawings)
        Me.GrpFolders.Location = New System.Drawing.Point(5, 3)
        Me.GrpFolders.Name = "GrpFolders"
        Me.GrpFolders.Size = New System.Drawing.Size(660, 88)
        Me.GrpFolders.TabIndex = 0
        Me.GrpFolders.Text = "Dossiers racines / source et destination"
        Me.GrpFolders.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Style3D
        '
        'BtnCheckCible
        '
        Me.BtnCheckCible.AcceptsFocus = False
        Me.BtnCheckCible.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance77.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        Appearance77.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance77.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnCheckCible.Appearance = Appearance77
        Me.BtnCheckCible.Location = New System.Drawing.Point(565, 56)
        Me.BtnCheckCible.Name = "BtnCheckCible"
        Me.BtnCheckCible.Size = New System.Drawing.Size(40, 23)
        Me.BtnCheckCible.TabIndex = 12
        UltraToolTipInfo3.ToolTipText = "Check si le dossier es accessible..."
        Me.ToolTipManager.SetUltraToolTip(Me.BtnCheckCible, UltraToolTipInfo3)
        Me.BtnCheckCible.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnCheckSource
        '
        Me.BtnCheckSource.AcceptsFocus = False
        Me.BtnCheckSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance79.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        Appearance79.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance79.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnCheckSource.Appearance = Appearance79
        Me.BtnCheckSource.Location = New System.Drawing.Point(565, 27)
        Me.BtnCheckSource.Name = "BtnCheckSource"
        Me.BtnCheckSource.Size = New System.Drawing.Size(40, 23)
        Me.BtnCheckSource.TabIndex = 11
        UltraToolTipInfo13.ToolTipText = "Check si le dossier es accessible..."
        Me.ToolTipManager.SetUltraToolTip(Me.BtnCheckSource, UltraToolTipInfo13)
        Me.BtnCheckSource.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnCiblePathData
        '
        Me.BtnCiblePathData.AcceptsFocus = False
        Me.BtnCiblePathData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance145.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        Appearance145.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance145.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnCiblePathData.Appearance = Appearance145
        Me.BtnCiblePathData.Location = New System.Drawing.Point(611, 54)
        Me.BtnCiblePathData.Name = "BtnCiblePathData"
        Me.BtnCiblePathData.Size = New System.Drawing.Size(40, 23)
        Me.BtnCiblePathData.TabIndex = 5
        Me.BtnCiblePathData.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnSourcePathDrawings
        '
        Me.BtnSourcePathDrawings.AcceptsFocus = False
        Me.BtnSourcePathDrawings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance108.Image = CType(resources.GetObject("Appearance54.Image"), Object)
        Appearance108.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance108.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnSourcePathDrawings.Appearance = Appearance108
        Me.BtnSourcePathDrawings.Location = New System.Drawing.Point(611, 25)
        Me.BtnSourcePathDrawings.Name = "BtnSourcePathDrawings"
        Me.BtnSourcePathDrawings.Size = New System.Drawing.Size(40, 23)
        Me.BtnSourcePathDrawings.TabIndex = 2
        Me.BtnSourcePathDrawings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpRootPathNas
        '
        Me.ChpRootPathNas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpRootPathNas.Location = New System.Drawing.Point(196, 56)
        Me.ChpRootPathNas.Name = "ChpRootPathNas"
        Me.ChpRootPathNas.Size = New System.Drawing.Size(363, 21)
        Me.ChpRootPathNas.TabIndex = 4
        UltraToolTipInfo14.ToolTipText = "Chemin racine de destination du fichier d'impression pdf"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpRootPathNas, UltraToolTipInfo14)
        '
        'LblCiblePathData
        '
        Me.LblCiblePathData.BackColor = System.Drawing.Color.Transparent
        Me.LblCiblePathData.Location = New System.Drawing.Point(10, 56)
        Me.LblCiblePathData.Name = "LblCiblePathData"
        Me.LblCiblePathData.Size = New System.Drawing.Size(180, 21)
        Me.LblCiblePathData.TabIndex = 3
        Me.LblCiblePathData.Text = "Chemin racine de destination"
        Me.LblCiblePathData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpRootPathServer
        '
        Me.ChpRootPathServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpRootPathServer.Location = New System.Drawing.Point(196, 27)
        Me.ChpRootPathServer.Name = "ChpRootPathServer"
        Me.ChpRootPathServer.Size = New System.Drawing.Size(363, 21)
        Me.ChpRootPathServer.TabIndex = 1
        UltraToolTipInfo1.ToolTipText = "Chemin racine source des dessins Autocad"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpRootPathServer, UltraToolTipInfo1)
        '
        'LblSourcePathDrawings
        '
        Me.LblSourcePathDrawings.BackColor = System.Drawing.Color.Transparent
        Me.LblSourcePathDrawings.Location = New System.Drawing.Point(10, 27)
        Me.LblSourcePathDrawings.Name = "LblSourcePathDrawings"
        Me.LblSourcePathDrawings.Size = New System.Drawing.Size(180, 21)
        Me.LblSourcePathDrawings.TabIndex = 0
        Me.LblSourcePathDrawings.Text = "Chemin racine source des dessins"
        Me.LblSourcePathDrawings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.PanelGridFolderTypes)
        Me.UltraTabPageControl4.Controls.Add(Me.PanelButtonFolderTypes)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-8571, -8667)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(670, 367)
        '
        'PanelGridFolderTypes
        '
        Me.PanelGridFolderTypes.Controls.Add(Me.GridFolderTypes)
        Me.PanelGridFolderTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGridFolderTypes.Location = New System.Drawing.Point(0, 0)
        Me.PanelGridFolderTypes.Name = "PanelGridFolderTypes"
        Me.PanelGridFolderTypes.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.PanelGridFolderTypes.Size = New System.Drawing.Size(578, 367)
        Me.PanelGridFolderTypes.TabIndex = 3
        '
        'GridFolderTypes
        '
        Me.GridFolderTypes.ContextMenuStrip = Me.ContextMenuStrip_Grids
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridFolderTypes.DisplayLayout.Appearance = Appearance4
        Me.GridFolderTypes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridBand4.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        UltraGridBand4.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand4.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridBand4.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridFolderTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.GridFolderTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridFolderTypes.DisplayLayout.CaptionAppearance = Appearance20
        Me.GridFolderTypes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance36.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance36.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance36.BorderColor = System.Drawing.SystemColors.Window
        Me.GridFolderTypes.DisplayLayout.GroupByBox.Appearance = Appearance36
        Appearance37.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridFolderTypes.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance37
        Me.GridFolderTypes.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance38.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance38.BackColor2 = System.Drawing.SystemColors.Control
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance38.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridFolderTypes.DisplayLayout.GroupByBox.PromptAppearance = Appearance38
        Me.GridFolderTypes.DisplayLayout.MaxColScrollRegions = 1
        Me.GridFolderTypes.DisplayLayout.MaxRowScrollRegions = 1
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Appearance39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridFolderTypes.DisplayLayout.Override.ActiveCellAppearance = Appearance39
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance30.ForeColor = System.Drawing.Color.Red
        Me.GridFolderTypes.DisplayLayout.Override.ActiveRowAppearance = Appearance30
        Me.GridFolderTypes.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.GridFolderTypes.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Me.GridFolderTypes.DisplayLayout.Override.CardAreaAppearance = Appearance31
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Appearance25.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridFolderTypes.DisplayLayout.Override.CellAppearance = Appearance25
        Me.GridFolderTypes.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridFolderTypes.DisplayLayout.Override.CellPadding = 0
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridFolderTypes.DisplayLayout.Override.EditCellAppearance = Appearance3
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.BorderColor = System.Drawing.SystemColors.Window
        Me.GridFolderTypes.DisplayLayout.Override.GroupByRowAppearance = Appearance5
        Appearance6.TextHAlignAsString = "Left"
        Me.GridFolderTypes.DisplayLayout.Override.HeaderAppearance = Appearance6
        Me.GridFolderTypes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridFolderTypes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridFolderTypes.DisplayLayout.Override.RowAlternateAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Me.GridFolderTypes.DisplayLayout.Override.RowAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.Gray
        Me.GridFolderTypes.DisplayLayout.Override.RowSelectorHeaderAppearance = Appearance9
        Me.GridFolderTypes.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridFolderTypes.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GridFolderTypes.DisplayLayout.Override.SelectedRowAppearance = Appearance10
        Me.GridFolderTypes.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridFolderTypes.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridFolderTypes.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridFolderTypes.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.GridFolderTypes.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridFolderTypes.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridFolderTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFolderTypes.Location = New System.Drawing.Point(5, 5)
        Me.GridFolderTypes.Name = "GridFolderTypes"
        Me.GridFolderTypes.Size = New System.Drawing.Size(568, 357)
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
        Me.PanelButtonFolderTypes.Location = New System.Drawing.Point(578, 0)
        Me.PanelButtonFolderTypes.Name = "PanelButtonFolderTypes"
        Me.PanelButtonFolderTypes.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.PanelButtonFolderTypes.Size = New System.Drawing.Size(92, 367)
        Me.PanelButtonFolderTypes.TabIndex = 2
        '
        'BtnNewFolderTypes
        '
        Me.BtnNewFolderTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNewFolderTypes.Location = New System.Drawing.Point(8, 37)
        Me.BtnNewFolderTypes.Name = "BtnNewFolderTypes"
        Me.BtnNewFolderTypes.Size = New System.Drawing.Size(76, 23)
        Me.BtnNewFolderTypes.TabIndex = 3
        Me.BtnNewFolderTypes.Text = "&Nouveau"
        UltraToolTipInfo16.ToolTipText = "Nouveau Type de dossier"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnNewFolderTypes, UltraToolTipInfo16)
        '
        'BtnSaveFolderTypes
        '
        Me.BtnSaveFolderTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveFolderTypes.Location = New System.Drawing.Point(8, 8)
        Me.BtnSaveFolderTypes.Name = "BtnSaveFolderTypes"
        Me.BtnSaveFolderTypes.Size = New System.Drawing.Size(76, 23)
        Me.BtnSaveFolderTypes.TabIndex = 2
        Me.BtnSaveFolderTypes.Text = "&Appliquer"
        UltraToolTipInfo17.ToolTipText = "Enregistre la liste des types de dossiers"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnSaveFolderTypes, UltraToolTipInfo17)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.PanelGridFilterKeyTypes)
        Me.UltraTabPageControl3.Controls.Add(Me.PanelBtnFilterKeyTypes)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-8571, -8667)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(670, 367)
        '
        'PanelGridFilterKeyTypes
        '
        Me.PanelGridFilterKeyTypes.Controls.Add(Me.GridFilterKeyTypes)
        Me.PanelGridFilterKeyTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGridFilterKeyTypes.Location = New System.Drawing.Point(0, 0)
        Me.PanelGridFilterKeyTypes.Name = "PanelGridFilterKeyTypes"
        Me.PanelGridFilterKeyTypes.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.PanelGridFilterKeyTypes.Size = New System.Drawing.Size(578, 367)
        Me.PanelGridFilterKeyTypes.TabIndex = 2
        '
        'GridFilterKeyTypes
        '
        Me.GridFilterKeyTypes.ContextMenuStrip = Me.ContextMenuStrip_Grids
        Appearance67.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance67.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridFilterKeyTypes.DisplayLayout.Appearance = Appearance67
        Me.GridFilterKeyTypes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn49.Header.VisiblePosition = 0
        UltraGridColumn50.Header.VisiblePosition = 1
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn49, UltraGridColumn50})
        UltraGridBand3.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        UltraGridBand3.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand3.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridBand3.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridFilterKeyTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.GridFilterKeyTypes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance78.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance78.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridFilterKeyTypes.DisplayLayout.CaptionAppearance = Appearance78
        Me.GridFilterKeyTypes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance80.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance80.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance80.BorderColor = System.Drawing.SystemColors.Window
        Me.GridFilterKeyTypes.DisplayLayout.GroupByBox.Appearance = Appearance80
        Appearance81.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridFilterKeyTypes.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance81
        Me.GridFilterKeyTypes.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance82.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance82.BackColor2 = System.Drawing.SystemColors.Control
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance82.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridFilterKeyTypes.DisplayLayout.GroupByBox.PromptAppearance = Appearance82
        Me.GridFilterKeyTypes.DisplayLayout.MaxColScrollRegions = 1
        Me.GridFilterKeyTypes.DisplayLayout.MaxRowScrollRegions = 1
        Appearance83.BackColor = System.Drawing.SystemColors.Window
        Appearance83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridFilterKeyTypes.DisplayLayout.Override.ActiveCellAppearance = Appearance83
        Appearance84.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance84.ForeColor = System.Drawing.Color.Red
        Me.GridFilterKeyTypes.DisplayLayout.Override.ActiveRowAppearance = Appearance84
        Me.GridFilterKeyTypes.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.GridFilterKeyTypes.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance85.BackColor = System.Drawing.SystemColors.Window
        Me.GridFilterKeyTypes.DisplayLayout.Override.CardAreaAppearance = Appearance85
        Appearance86.BorderColor = System.Drawing.Color.Silver
        Appearance86.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridFilterKeyTypes.DisplayLayout.Override.CellAppearance = Appearance86
        Me.GridFilterKeyTypes.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridFilterKeyTypes.DisplayLayout.Override.CellPadding = 0
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridFilterKeyTypes.DisplayLayout.Override.EditCellAppearance = Appearance87
        Appearance88.BackColor = System.Drawing.SystemColors.Control
        Appearance88.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance88.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance88.BorderColor = System.Drawing.SystemColors.Window
        Me.GridFilterKeyTypes.DisplayLayout.Override.GroupByRowAppearance = Appearance88
        Appearance89.TextHAlignAsString = "Left"
        Me.GridFilterKeyTypes.DisplayLayout.Override.HeaderAppearance = Appearance89
        Me.GridFilterKeyTypes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridFilterKeyTypes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance90.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridFilterKeyTypes.DisplayLayout.Override.RowAlternateAppearance = Appearance90
        Appearance91.BackColor = System.Drawing.SystemColors.Window
        Appearance91.BorderColor = System.Drawing.Color.Silver
        Me.GridFilterKeyTypes.DisplayLayout.Override.RowAppearance = Appearance91
        Appearance92.BackColor = System.Drawing.Color.Gray
        Me.GridFilterKeyTypes.DisplayLayout.Override.RowSelectorHeaderAppearance = Appearance92
        Me.GridFilterKeyTypes.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridFilterKeyTypes.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GridFilterKeyTypes.DisplayLayout.Override.SelectedRowAppearance = Appearance15
        Me.GridFilterKeyTypes.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridFilterKeyTypes.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridFilterKeyTypes.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridFilterKeyTypes.DisplayLayout.Override.TemplateAddRowAppearance = Appearance16
        Me.GridFilterKeyTypes.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridFilterKeyTypes.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        ValueList1.MaxDropDownItems = 20
        Me.GridFilterKeyTypes.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1})
        Me.GridFilterKeyTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFilterKeyTypes.Location = New System.Drawing.Point(5, 5)
        Me.GridFilterKeyTypes.Name = "GridFilterKeyTypes"
        Me.GridFilterKeyTypes.Size = New System.Drawing.Size(568, 357)
        Me.GridFilterKeyTypes.TabIndex = 0
        Me.GridFilterKeyTypes.Text = "Liste des Clés / Filtres des dossiers de destination"
        Me.GridFilterKeyTypes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PanelBtnFilterKeyTypes
        '
        Me.PanelBtnFilterKeyTypes.Controls.Add(Me.BtnNewFilterKeyTypes)
        Me.PanelBtnFilterKeyTypes.Controls.Add(Me.BtnSaveFilterKeyTypes)
        Me.PanelBtnFilterKeyTypes.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelBtnFilterKeyTypes.Location = New System.Drawing.Point(578, 0)
        Me.PanelBtnFilterKeyTypes.Name = "PanelBtnFilterKeyTypes"
        Me.PanelBtnFilterKeyTypes.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.PanelBtnFilterKeyTypes.Size = New System.Drawing.Size(92, 367)
        Me.PanelBtnFilterKeyTypes.TabIndex = 1
        '
        'BtnNewFilterKeyTypes
        '
        Me.BtnNewFilterKeyTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNewFilterKeyTypes.Location = New System.Drawing.Point(8, 37)
        Me.BtnNewFilterKeyTypes.Name = "BtnNewFilterKeyTypes"
        Me.BtnNewFilterKeyTypes.Size = New System.Drawing.Size(76, 23)
        Me.BtnNewFilterKeyTypes.TabIndex = 3
        Me.BtnNewFilterKeyTypes.Text = "&Nouveau"
        UltraToolTipInfo18.ToolTipText = "Nouveau Type"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnNewFilterKeyTypes, UltraToolTipInfo18)
        '
        'BtnSaveFilterKeyTypes
        '
        Me.BtnSaveFilterKeyTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveFilterKeyTypes.Location = New System.Drawing.Point(8, 8)
        Me.BtnSaveFilterKeyTypes.Name = "BtnSaveFilterKeyTypes"
        Me.BtnSaveFilterKeyTypes.Size = New System.Drawing.Size(76, 23)
        Me.BtnSaveFilterKeyTypes.TabIndex = 2
        Me.BtnSaveFilterKeyTypes.Text = "&Appliquer"
        UltraToolTipInfo19.ToolTipText = "Enregistre la liste"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnSaveFilterKeyTypes, UltraToolTipInfo19)
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.PanelGrid)
        Me.UltraTabPageControl2.Controls.Add(Me.PanelButton)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-8571, -8667)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(670, 367)
        '
        'PanelGrid
        '
        Me.PanelGrid.Controls.Add(Me.GrpPathPublish)
        Me.PanelGrid.Controls.Add(Me.GrpPathData)
        Me.PanelGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGrid.Location = New System.Drawing.Point(0, 0)
        Me.PanelGrid.Name = "PanelGrid"
        Me.PanelGrid.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.PanelGrid.Size = New System.Drawing.Size(670, 328)
        Me.PanelGrid.TabIndex = 1
        '
        'GrpPathPublish
        '
        Me.GrpPathPublish.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance93.BackColor = System.Drawing.Color.Transparent
        Me.GrpPathPublish.Appearance = Appearance93
        Me.GrpPathPublish.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance187.BackColor = System.Drawing.Color.Transparent
        Me.GrpPathPublish.ContentAreaAppearance = Appearance187
        Me.GrpPathPublish.Controls.Add(Me.BtnApplyValues)
        Me.GrpPathPublish.Controls.Add(Me.ChpIpNasClient)
        Me.GrpPathPublish.Controls.Add(Me.LblIpNasClient)
        Me.GrpPathPublish.Controls.Add(Me.ChpIpServerClient)
        Me.GrpPathPublish.Controls.Add(Me.LblIpServerClient)
        Me.GrpPathPublish.Controls.Add(Me.ChpRootNasClient)
        Me.GrpPathPublish.Controls.Add(Me.LblRootNasClient)
        Me.GrpPathPublish.Controls.Add(Me.ChpRootServerClient)
        Me.GrpPathPublish.Controls.Add(Me.LblRootServerClient)
        Me.GrpPathPublish.Location = New System.Drawing.Point(8, 98)
        Me.GrpPathPublish.Name = "GrpPathPublish"
        Me.GrpPathPublish.Size = New System.Drawing.Size(654, 222)
        Me.GrpPathPublish.TabIndex = 15
        Me.GrpPathPublish.Text = "Dossiers de publication"
        Me.GrpPathPublish.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Style3D
        '
        'BtnApplyValues
        '
        Me.BtnApplyValues.Location = New System.Drawing.Point(130, 135)
        Me.BtnApplyValues.Name = "BtnApplyValues"
        Me.BtnApplyValues.Size = New System.Drawing.Size(150, 35)
        Me.BtnApplyValues.TabIndex = 19
        Me.BtnApplyValues.Text = "&Appliquer"
        UltraToolTipInfo22.ToolTipText = "Appliquer les valeurs  des dossiers et substitue les valeurs racines"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnApplyValues, UltraToolTipInfo22)
        Me.BtnApplyValues.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'ChpIpNasClient
        '
        Me.ChpIpNasClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpIpNasClient.Location = New System.Drawing.Point(131, 106)
        Me.ChpIpNasClient.Name = "ChpIpNasClient"
        Me.ChpIpNasClient.Size = New System.Drawing.Size(518, 21)
        Me.ChpIpNasClient.TabIndex = 17
        '
        'LblIpNasClient
        '
        Me.LblIpNasClient.BackColor = System.Drawing.Color.Transparent
        Me.LblIpNasClient.Location = New System.Drawing.Point(5, 106)
        Me.LblIpNasClient.Name = "LblIpNasClient"
        Me.LblIpNasClient.Size = New System.Drawing.Size(120, 21)
        Me.LblIpNasClient.TabIndex = 16
        Me.LblIpNasClient.Text = "IP Nas Client"
        Me.LblIpNasClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpIpServerClient
        '
        Me.ChpIpServerClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpIpServerClient.Location = New System.Drawing.Point(131, 79)
        Me.ChpIpServerClient.Name = "ChpIpServerClient"
        Me.ChpIpServerClient.Size = New System.Drawing.Size(518, 21)
        Me.ChpIpServerClient.TabIndex = 15
        '
        'LblIpServerClient
        '
        Me.LblIpServerClient.BackColor = System.Drawing.Color.Transparent
        Me.LblIpServerClient.Location = New System.Drawing.Point(5, 79)
        Me.LblIpServerClient.Name = "LblIpServerClient"
        Me.LblIpServerClient.Size = New System.Drawing.Size(120, 21)
        Me.LblIpServerClient.TabIndex = 14
        Me.LblIpServerClient.Text = "IP serveur Client"
        Me.LblIpServerClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpRootNasClient
        '
        Me.ChpRootNasClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpRootNasClient.Location = New System.Drawing.Point(131, 52)
        Me.ChpRootNasClient.Name = "ChpRootNasClient"
        Me.ChpRootNasClient.Size = New System.Drawing.Size(518, 21)
        Me.ChpRootNasClient.TabIndex = 13
        UltraToolTipInfo23.ToolTipText = "Dossier racine du Nas Client : # est substituer par l'Ip du Nas Client"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpRootNasClient, UltraToolTipInfo23)
        '
        'LblRootNasClient
        '
        Me.LblRootNasClient.BackColor = System.Drawing.Color.Transparent
        Me.LblRootNasClient.Location = New System.Drawing.Point(5, 52)
        Me.LblRootNasClient.Name = "LblRootNasClient"
        Me.LblRootNasClient.Size = New System.Drawing.Size(120, 21)
        Me.LblRootNasClient.TabIndex = 12
        Me.LblRootNasClient.Text = "Dossier Nas Client"
        Me.LblRootNasClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpRootServerClient
        '
        Me.ChpRootServerClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpRootServerClient.Location = New System.Drawing.Point(131, 25)
        Me.ChpRootServerClient.Name = "ChpRootServerClient"
        Me.ChpRootServerClient.Size = New System.Drawing.Size(518, 21)
        Me.ChpRootServerClient.TabIndex = 11
        UltraToolTipInfo15.ToolTipText = "Dossier racine du serveur Client : # est substituer par l'Ip du serveur Client"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpRootServerClient, UltraToolTipInfo15)
        '
        'LblRootServerClient
        '
        Me.LblRootServerClient.BackColor = System.Drawing.Color.Transparent
        Me.LblRootServerClient.Location = New System.Drawing.Point(5, 25)
        Me.LblRootServerClient.Name = "LblRootServerClient"
        Me.LblRootServerClient.Size = New System.Drawing.Size(120, 21)
        Me.LblRootServerClient.TabIndex = 10
        Me.LblRootServerClient.Text = "Dossier Serveur Client"
        Me.LblRootServerClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpPathData
        '
        Me.GrpPathData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance189.BackColor = System.Drawing.Color.Transparent
        Me.GrpPathData.Appearance = Appearance189
        Me.GrpPathData.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance188.BackColor = System.Drawing.Color.Transparent
        Me.GrpPathData.ContentAreaAppearance = Appearance188
        Me.GrpPathData.Controls.Add(Me.ChpPathSupport)
        Me.GrpPathData.Controls.Add(Me.LblPathSupport)
        Me.GrpPathData.Controls.Add(Me.ChpPathDatas)
        Me.GrpPathData.Controls.Add(Me.LblPathDatas)
        Me.GrpPathData.Location = New System.Drawing.Point(8, 8)
        Me.GrpPathData.Name = "GrpPathData"
        Me.GrpPathData.Size = New System.Drawing.Size(654, 87)
        Me.GrpPathData.TabIndex = 14
        Me.GrpPathData.Text = "Dossiers Support"
        Me.GrpPathData.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Style3D
        '
        'ChpPathSupport
        '
        Me.ChpPathSupport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPathSupport.Location = New System.Drawing.Point(131, 27)
        Me.ChpPathSupport.Name = "ChpPathSupport"
        Me.ChpPathSupport.ReadOnly = True
        Me.ChpPathSupport.Size = New System.Drawing.Size(518, 21)
        Me.ChpPathSupport.TabIndex = 13
        '
        'LblPathSupport
        '
        Me.LblPathSupport.BackColor = System.Drawing.Color.Transparent
        Me.LblPathSupport.Location = New System.Drawing.Point(5, 27)
        Me.LblPathSupport.Name = "LblPathSupport"
        Me.LblPathSupport.Size = New System.Drawing.Size(120, 21)
        Me.LblPathSupport.TabIndex = 12
        Me.LblPathSupport.Text = "Dossier support BelriRix"
        Me.LblPathSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpPathDatas
        '
        Me.ChpPathDatas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPathDatas.Location = New System.Drawing.Point(131, 55)
        Me.ChpPathDatas.Name = "ChpPathDatas"
        Me.ChpPathDatas.ReadOnly = True
        Me.ChpPathDatas.Size = New System.Drawing.Size(518, 21)
        Me.ChpPathDatas.TabIndex = 11
        '
        'LblPathDatas
        '
        Me.LblPathDatas.BackColor = System.Drawing.Color.Transparent
        Me.LblPathDatas.Location = New System.Drawing.Point(4, 55)
        Me.LblPathDatas.Name = "LblPathDatas"
        Me.LblPathDatas.Size = New System.Drawing.Size(120, 21)
        Me.LblPathDatas.TabIndex = 10
        Me.LblPathDatas.Text = "Dossier Plot datas"
        Me.LblPathDatas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelButton
        '
        Me.PanelButton.Controls.Add(Me.BtnApplyDefault)
        Me.PanelButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelButton.Location = New System.Drawing.Point(0, 328)
        Me.PanelButton.Name = "PanelButton"
        Me.PanelButton.Size = New System.Drawing.Size(670, 39)
        Me.PanelButton.TabIndex = 0
        '
        'BtnApplyDefault
        '
        Me.BtnApplyDefault.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnApplyDefault.Location = New System.Drawing.Point(8, 3)
        Me.BtnApplyDefault.Name = "BtnApplyDefault"
        Me.BtnApplyDefault.Size = New System.Drawing.Size(654, 32)
        Me.BtnApplyDefault.TabIndex = 20
        Me.BtnApplyDefault.Text = "&Appliquer les valeurs par défaut"
        UltraToolTipInfo24.ToolTipText = "Appliquer les valeurs ci-dessus par défaut"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnApplyDefault, UltraToolTipInfo24)
        Me.BtnApplyDefault.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.BtnApplyDefault.UseWaitCursor = True
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(597, 6)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(75, 23)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Ok"
        UltraToolTipInfo20.ToolTipText = "Impression"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo20)
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'PanelMainFolders
        '
        Me.PanelMainFolders.Controls.Add(Me.TabMain)
        Me.PanelMainFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMainFolders.Location = New System.Drawing.Point(0, 0)
        Me.PanelMainFolders.Name = "PanelMainFolders"
        Me.PanelMainFolders.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.PanelMainFolders.Size = New System.Drawing.Size(684, 403)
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
        Me.TabMain.Location = New System.Drawing.Point(5, 5)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabMain.Size = New System.Drawing.Size(674, 393)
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
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(670, 367)
        '
        'PanelMainButton
        '
        Me.PanelMainButton.Controls.Add(Me.BtnDefaultValues)
        Me.PanelMainButton.Controls.Add(Me.BtnAppliquer)
        Me.PanelMainButton.Controls.Add(Me.BtnCancel)
        Me.PanelMainButton.Controls.Add(Me.BtnOk)
        Me.PanelMainButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMainButton.Location = New System.Drawing.Point(0, 403)
        Me.PanelMainButton.Name = "PanelMainButton"
        Me.PanelMainButton.Size = New System.Drawing.Size(684, 35)
        Me.PanelMainButton.TabIndex = 0
        '
        'BtnDefaultValues
        '
        Me.BtnDefaultValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDefaultValues.Location = New System.Drawing.Point(435, 6)
        Me.BtnDefaultValues.Name = "BtnDefaultValues"
        Me.BtnDefaultValues.Size = New System.Drawing.Size(75, 23)
        Me.BtnDefaultValues.TabIndex = 4
        Me.BtnDefaultValues.Text = "&Defaut"
        UltraToolTipInfo4.ToolTipText = "Appliquer les valeurs  des chemins par défaut"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnDefaultValues, UltraToolTipInfo4)
        Me.BtnDefaultValues.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.Location = New System.Drawing.Point(516, 6)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(75, 23)
        Me.BtnAppliquer.TabIndex = 3
        Me.BtnAppliquer.Text = "&Appliquer"
        UltraToolTipInfo5.ToolTipText = "Appliquer les valeurs  des chemins"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnAppliquer, UltraToolTipInfo5)
        Me.BtnAppliquer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(12, 6)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 0
        Me.BtnCancel.Text = "&Annuler"
        UltraToolTipInfo21.ToolTipText = "Annuler"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnCancel, UltraToolTipInfo21)
        Me.BtnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'ToolTipManager
        '
        Me.ToolTipManager.ContainingControl = Me
        '
        'StatusBar
        '
        Appearance2074.BackColor = System.Drawing.Color.Transparent
        Me.StatusBar.Appearance = Appearance2074
        Me.StatusBar.InterPanelSpacing = 3
        Me.StatusBar.Location = New System.Drawing.Point(0, 438)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Padding = New Infragistics.Win.UltraWinStatusBar.UIElementMargins(5, 3, 5, 2)
        Appearance2075.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel1.Appearance = Appearance2075
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ControlContainer
        UltraStatusPanel1.Width = 20
        Appearance2076.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel2.Appearance = Appearance2076
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Appearance2077.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel3.Appearance = Appearance2077
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel3.Key = "ProgressBar"
        Appearance2078.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel3.ProgressBarInfo.Appearance = Appearance2078
        UltraStatusPanel3.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        UltraStatusPanel3.ProgressBarInfo.Value = 50
        UltraStatusPanel3.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Progress
        UltraStatusPanel3.Width = 150
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3})
        Me.StatusBar.Size = New System.Drawing.Size(684, 28)
        Me.StatusBar.TabIndex = 14
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Standard
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        '
        'CFDlgPlotPdf
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(684, 466)
        Me.Controls.Add(Me.PanelMainFolders)
        Me.Controls.Add(Me.PanelMainButton)
        Me.Controls.Add(Me.StatusBar)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 700)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 505)
        Me.Name = "CFDlgPlotPdf"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Impression PDF"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GrpFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFiles.ResumeLayout(False)
        Me.GrpFiles.PerformLayout()
        CType(Me.ChpFullNasPdfName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbSubDirEq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpPlotFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpFilesTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFilesTest.ResumeLayout(False)
        Me.GrpFilesTest.PerformLayout()
        CType(Me.ChpDwgFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgFullFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpPdfFullFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpFolders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFolders.ResumeLayout(False)
        Me.GrpFolders.PerformLayout()
        CType(Me.ChpRootPathNas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpRootPathServer, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.ChpPathSupport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpPathDatas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelButton.ResumeLayout(False)
        Me.PanelMainFolders.ResumeLayout(False)
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain.ResumeLayout(False)
        Me.PanelMainButton.ResumeLayout(False)
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsFilterKeyTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsFolderTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
