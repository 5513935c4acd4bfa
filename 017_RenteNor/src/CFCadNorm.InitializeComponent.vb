' Designer part of CFCadNorm: creates, places and binds the controls declared in CFCadNorm.vb,
' CFCadNorm.LstGroupeFields.vb and the CFCadNorm designer files; their events are wired by the Handles clauses.
Partial Class CFCadNorm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GridDbGroupeToAlias = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.LblDbLstGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbEditGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbDeleteGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbAddNewGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbUpdateGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgUsePrefixe = New Infragistics.Win.Misc.UltraButton()
        Me.GrpDwgPrfGrpCadNorm = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDwgPrfGrpCadNorm = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GrpDwgPrfGrpLayer = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDwgPrfGrpLayer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GrpDwgPrfGrpAlias = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDwgPrfGrpAlias = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GridDwgGroupeToAlias = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.LblDwgLstGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgEditGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgDeleteGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgAddNewGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgUpdateGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.TabDb = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.TabPageDbGroupe = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpDbPrefixCadNorm = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkDbPrefixCadNorm = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpDbDefPrefixCadNorm = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GrpDbPrefixStandard = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkDbPrefixLayer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpDbDefPrefixLayer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GrpDbPrefixAlias = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkDbPrefixAlias = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpDbDefPrefixAlias = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpDwgDefPrefixLayer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CkDwgPrefixCadNorm = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnPurgeDwgAlias = New Infragistics.Win.Misc.UltraButton()
        Me.CtxAddGroupe = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnDwgDuplicateGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbDuplicateGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GrpDbPrefixCategorie = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkDbDefPrefixCategorie = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpDbDefCategorie = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CbFiltreCategorie = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpPreference = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpDwgPrefixLayer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDefPrefix = New Infragistics.Win.Misc.UltraLabel()
        Me.CkUsePrefixLayer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpDefaultPreFixLayer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnAppliquePrefix = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSynchronise = New Infragistics.Win.Misc.UltraButton()
        Me.CtxAddNewGroupe = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxGrpAliasList = New System.Windows.Forms.ToolStripComboBox()
        Me.CkUseCategoriePrefix = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CtxChangeLineWeigth = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxChangeLineType = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxDuplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.LstDbGroupe = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.LstDwgGroupe = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.TabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.TabPageMainDwgAlias = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblDwgListAlias = New Infragistics.Win.Misc.UltraButton()
        Me.CheckLocked = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckFreeze = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnDwgDeleteAlias = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgAddNewAlias = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgUpdateAlias = New Infragistics.Win.Misc.UltraButton()
        Me.BtnActualiseDwg = New Infragistics.Win.Misc.UltraButton()
        Me.ACIDwgColorList = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.GridDwgAlias = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.DaDbGroupe = New TelreNex.DsAcCadNormTableAdapters.CadNorm_GroupeTableAdapter()
        Me.DaDbAlias = New TelreNex.DsAcCadNormTableAdapters.CadNorm_AliasTableAdapter()
        Me.ImageList1 = New System.Windows.Forms.ImageList()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.ContextMenuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxSelAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSelNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSelInverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypeLineEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CbLineWeight = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.GrpDwgOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GrpTypeCadNorm = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GrpDwgPrefixCadNorm = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDwgDefPrefixCadNorm = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GrpDwgPrefixStandard = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkDwgPrefixLayer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpDwgPrefixAlias = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkDwgPrefixAlias = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpDwgDefPrefixAlias = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.OptTypeCadNorm = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.Ds_DwgCadNorm = New TelreNex.DsAcCadNorm()
        Me.CbAlias = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.DaDbGroupe_Alias = New TelreNex.DsAcCadNormTableAdapters.CadNorm_Groupe_AliasTableAdapter()
        Me.BdsDbGroupeToAlias = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsDbAlias = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsDbGroupe = New System.Windows.Forms.BindingSource(Me.components)
        Me.CbLayers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BdsDwgAlias = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsDwgGroupe = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsDwgGroupeToAlias = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_DbCadNorm = New TelreNex.DsAcCadNorm()
        Me.TabPageMainDbAlias = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblDbListAlias = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbDeleteAlias = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbAddNewAlias = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbUpdateAlias = New Infragistics.Win.Misc.UltraButton()
        Me.GridDbAlias = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.BtnActualiseDb = New Infragistics.Win.Misc.UltraButton()
        Me.GrpExporteToDwg = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnExporteToDwg = New Infragistics.Win.Misc.UltraButton()
        Me.OptExporteToDwg = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TabDwg = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnDbUsePrefixe = New Infragistics.Win.Misc.UltraButton()
        Me.GrpDbPrfGrpCadNorm = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDbPrfGrpCadNorm = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GrpDbPrfGrpLayer = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDbPrfGrpLayer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GrpDbPrfGrpAlias = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDbPrfGrpAlias = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GrpDbOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkUseDbPrefixGroupe = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CkUseDwgPrefixGroupe = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.TabPageMainOptions = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.DropDownAlias = New Infragistics.Win.UltraWinGrid.UltraDropDown()
        Me.GrpImporte = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnExporte = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.OptImporteMode = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.LblOptionImporte = New Infragistics.Win.Misc.UltraLabel()
        Me.OptImporte = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.BtnImporte = New Infragistics.Win.Misc.UltraButton()
        Me.ChpImporteFile = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblFileImporte = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnImporteFile = New Infragistics.Win.Misc.UltraButton()
        Me.BtnImportePath = New Infragistics.Win.Misc.UltraButton()
        Me.LblImportePath = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpImportePath = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CtxDefPrefix = New System.Windows.Forms.ToolStripMenuItem()
        Me.CeDbColorList = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CeDwgColorList = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CtxChangeColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnDbFindReplace = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgCancelUpdate = New Infragistics.Win.Misc.UltraButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxFindReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnDwgFindReplace = New Infragistics.Win.Misc.UltraButton()
        Me.BtnFilterDbRows = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ACIDbColorList = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnMergeDb = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbDeleteAliasGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbAddNewAliasGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.LblDbLstAliasGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.LblDwgLstAliasGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgDeleteAliasGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDwgAddNewAliasGroupe = New Infragistics.Win.Misc.UltraButton()
        Me.CtxExporteSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnSaveDwgToXml = New Infragistics.Win.Misc.UltraButton()
        Me.CbDbCategorie = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BdsDbCategorie = New System.Windows.Forms.BindingSource(Me.components)
        Me.CbcLayers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnSaveDbToXml = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDbCancelUpdate = New Infragistics.Win.Misc.UltraButton()
        Me.GrpFileXmlData = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpFileXmlData = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblFileXmlData = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnFileXmlData = New Infragistics.Win.Misc.UltraButton()
        CType(Me.GridDbGroupeToAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDwgPrfGrpCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgPrfGrpCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDwgPrfGrpLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgPrfGrpLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDwgPrfGrpAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgPrfGrpAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDwgGroupeToAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabDb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDbPrefixCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkDbPrefixCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDbDefPrefixCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDbPrefixStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkDbPrefixLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDbDefPrefixLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDbPrefixAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkDbPrefixAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDbDefPrefixAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgDefPrefixLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkDwgPrefixCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDbPrefixCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkDbDefPrefixCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDbDefCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbFiltreCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpPreference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgPrefixLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkUsePrefixLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDefaultPreFixLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkUseCategoriePrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstDbGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstDwgGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckFreeze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ACIDwgColorList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDwgAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeLineEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLineWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDwgOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpTypeCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDwgPrefixCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgDefPrefixCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDwgPrefixStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkDwgPrefixLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDwgPrefixAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkDwgPrefixAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgDefPrefixAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptTypeCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_DwgCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsDbGroupeToAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsDbAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsDbGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsDwgAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsDwgGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsDwgGroupeToAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_DbCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDbAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpExporteToDwg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptExporteToDwg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabDwg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDbPrfGrpCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDbPrfGrpCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDbPrfGrpLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDbPrfGrpLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDbPrfGrpAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDbPrfGrpAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDbOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkUseDbPrefixGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkUseDwgPrefixGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DropDownAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptImporteMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpImporteFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpImportePath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CeDbColorList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CeDwgColorList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnFilterDbRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ACIDbColorList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbDbCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsDbCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbcLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpFileXmlData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFileXmlData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Data sets, binding sources and adapters
        '
        Me.Ds_DbCadNorm.DataSetName = "DsAcCadNorm"
        Me.Ds_DwgCadNorm.DataSetName = "DsAcCadNorm"
        Me.BdsDbAlias.DataSource = Me.Ds_DbCadNorm
        Me.BdsDbAlias.DataMember = "CadNorm_Alias"
        Me.BdsDbGroupe.DataSource = Me.Ds_DbCadNorm
        Me.BdsDbGroupe.DataMember = "CadNorm_Groupe"
        Me.BdsDbGroupeToAlias.DataSource = Me.BdsDbGroupe
        Me.BdsDbGroupeToAlias.DataMember = "GroupeToAlias"
        Me.BdsDbCategorie.DataSource = Me.Ds_DbCadNorm
        Me.BdsDbCategorie.DataMember = "CadNorm_Categorie"
        Me.BdsDwgAlias.DataSource = Me.Ds_DwgCadNorm
        Me.BdsDwgAlias.DataMember = "CadNorm_Alias"
        Me.BdsDwgGroupe.DataSource = Me.Ds_DwgCadNorm
        Me.BdsDwgGroupe.DataMember = "CadNorm_Groupe"
        Me.BdsDwgGroupeToAlias.DataSource = Me.BdsDwgGroupe
        Me.BdsDwgGroupeToAlias.DataMember = "GroupeToAlias"
        Me.GridDbAlias.DataSource = Me.BdsDbAlias
        Me.GridDwgAlias.DataSource = Me.BdsDwgAlias
        Me.GridDbGroupeToAlias.DataSource = Me.BdsDbGroupeToAlias
        Me.GridDwgGroupeToAlias.DataSource = Me.BdsDwgGroupeToAlias
        ' The group grids show the values of each alias (filled in by RefreshGroupeAlias) in unbound columns.
        For Each GroupeGrid As Infragistics.Win.UltraWinGrid.UltraGrid In {Me.GridDbGroupeToAlias, Me.GridDwgGroupeToAlias}
            For Each Key As String In {"LayerName", "CadNorm", "Description", "ColorIndex", "Freeze", "Lock", "LayerOn", "LineType", "LineWeight"}
                GroupeGrid.DisplayLayout.Bands(0).Columns.Add(Key).DataType = If(Key = "Freeze" OrElse Key = "Lock" OrElse Key = "LayerOn", GetType(Boolean), GetType(String))
            Next
        Next
        Me.LstDbGroupe.DataSource = Me.BdsDbGroupe
        Me.LstDbGroupe.DisplayMember = "GroupeName"
        Me.LstDbGroupe.ValueMember = "GroupeName"
        Me.LstDwgGroupe.DataSource = Me.BdsDwgGroupe
        Me.LstDwgGroupe.DisplayMember = "GroupeName"
        Me.LstDwgGroupe.ValueMember = "GroupeName"
        Me.DropDownAlias.DataSource = Me.BdsDwgAlias
        Me.DropDownAlias.DisplayMember = "AliasName"
        Me.DropDownAlias.ValueMember = "AliasName"
        Me.DropDownAlias.Visible = False
        '
        'Option sets and value lists
        '
        Me.OptTypeCadNorm.Items.AddRange(New Infragistics.Win.ValueListItem() {New Infragistics.Win.ValueListItem(1, "Calque Standard"), New Infragistics.Win.ValueListItem(2, "Alias CadNorm")})
        Me.OptTypeCadNorm.CheckedIndex = 0
        Me.OptExporteToDwg.Items.AddRange(New Infragistics.Win.ValueListItem() {New Infragistics.Win.ValueListItem(0, "Ajouter"), New Infragistics.Win.ValueListItem(1, "Ajouter et conserver les modifications"), New Infragistics.Win.ValueListItem(2, "Remplacer")})
        Me.OptImporte.Items.AddRange(New Infragistics.Win.ValueListItem() {New Infragistics.Win.ValueListItem(0, "Listes du dessin"), New Infragistics.Win.ValueListItem(1, "Listes de la base de données")})
        Me.OptImporteMode.Items.AddRange(New Infragistics.Win.ValueListItem() {New Infragistics.Win.ValueListItem(0, "Remplacer la liste"), New Infragistics.Win.ValueListItem(1, "Fusionner (conserver les modifications)"), New Infragistics.Win.ValueListItem(2, "Fusionner (écraser)")})
        Me.CbLineWeight.Items.Add(-3, "Defaut")
        For Each LineWeight As Integer In New Integer() {0, 5, 9, 13, 15, 18, 20, 25, 30, 35, 40, 50, 53, 60, 70, 80, 90, 100, 106, 120, 140, 158, 200, 211}
            Me.CbLineWeight.Items.Add(LineWeight, (LineWeight / 100).ToString("0.00") & "mm")
        Next
        Me.TypeLineEditor.ButtonsRight.Add(New Infragistics.Win.UltraWinEditors.EditorButton("TypeLine"))
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        '
        'ContextMenuGrid
        '
        Me.ContextMenuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxActualise, Me.CtxSep0, Me.CtxNew, Me.CtxDuplicate, Me.CtxDel, Me.CtxSep1, Me.CtxSelAll, Me.CtxSelNone, Me.CtxSelInverse, Me.ToolStripSeparator1, Me.CtxDefPrefix, Me.CtxFindReplace, Me.CtxExporteSelect, Me.CtxSep2, Me.CtxAddGroupe, Me.ToolStripSeparator2, Me.CtxChangeColor, Me.CtxChangeLineWeigth, Me.ToolStripSeparator3, Me.CtxChangeLineType})
        Me.ContextMenuGrid.Name = "ContextMenuGrid"
        Me.CtxAddGroupe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxGrpAliasList, Me.CtxAddNewGroupe})
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Text = "Actualise"
        Me.CtxSep0.Name = "CtxSep0"
        Me.CtxNew.Name = "CtxNew"
        Me.CtxNew.Text = "Nouveau"
        Me.CtxDuplicate.Name = "CtxDuplicate"
        Me.CtxDuplicate.Text = "Dupliquer"
        Me.CtxDel.Name = "CtxDel"
        Me.CtxDel.Text = "Supprimer"
        Me.CtxSep1.Name = "CtxSep1"
        Me.CtxSelAll.Name = "CtxSelAll"
        Me.CtxSelAll.Text = "Sélectionner Tout"
        Me.CtxSelNone.Name = "CtxSelNone"
        Me.CtxSelNone.Text = "Aucune Sélection"
        Me.CtxSelInverse.Name = "CtxSelInverse"
        Me.CtxSelInverse.Text = "Sélection Inverse"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.CtxDefPrefix.Name = "CtxDefPrefix"
        Me.CtxDefPrefix.Text = "Préfixes par défaut"
        Me.CtxFindReplace.Name = "CtxFindReplace"
        Me.CtxFindReplace.Text = "Rechercher/Remplacer"
        Me.CtxExporteSelect.Name = "CtxExporteSelect"
        Me.CtxExporteSelect.Text = "Exporte la sélection"
        Me.CtxSep2.Name = "CtxSep2"
        Me.CtxAddGroupe.Name = "CtxAddGroupe"
        Me.CtxAddGroupe.Text = "Ajouter au groupe"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.CtxChangeColor.Name = "CtxChangeColor"
        Me.CtxChangeColor.Text = "Change la couleur"
        Me.CtxChangeLineWeigth.Name = "CtxChangeLineWeigth"
        Me.CtxChangeLineWeigth.Text = "Change l'épaisseur de ligne"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.CtxChangeLineType.Name = "CtxChangeLineType"
        Me.CtxChangeLineType.Text = "Change le type de ligne"
        Me.CtxGrpAliasList.Name = "CtxGrpAliasList"
        Me.CtxAddNewGroupe.Name = "CtxAddNewGroupe"
        Me.CtxAddNewGroupe.Text = "Nouveau groupe..."
        Me.CtxGrpAliasList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GridDbAlias.ContextMenuStrip = Me.ContextMenuGrid
        Me.GridDwgAlias.ContextMenuStrip = Me.ContextMenuGrid
        Me.GridDbGroupeToAlias.ContextMenuStrip = Me.ContextMenuGrid
        Me.GridDwgGroupeToAlias.ContextMenuStrip = Me.ContextMenuGrid
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabMain.Controls.Add(Me.TabPageMainDwgAlias)
        Me.TabMain.Controls.Add(Me.TabPageMainDbAlias)
        Me.TabMain.Controls.Add(Me.TabPageMainOptions)
        Me.TabMain.Controls.Add(Me.UltraTabPageControl4)
        Me.TabMain.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabMain.Tabs.Add(New Infragistics.Win.UltraWinTabControl.UltraTab("AliasDrawing", "Dessin")).TabPage = Me.TabPageMainDwgAlias
        Me.TabMain.Tabs.Add(New Infragistics.Win.UltraWinTabControl.UltraTab("AliasDataBase", "Base de données")).TabPage = Me.TabPageMainDbAlias
        Me.TabMain.Tabs.Add(New Infragistics.Win.UltraWinTabControl.UltraTab("Options", "Importer/Exporter")).TabPage = Me.TabPageMainOptions
        Me.TabMain.Tabs.Add(New Infragistics.Win.UltraWinTabControl.UltraTab("Preferences", "Préférences")).TabPage = Me.UltraTabPageControl4
        Me.TabPageMainDwgAlias.Name = "TabPageMainDwgAlias"
        Me.TabPageMainDwgAlias.Size = New System.Drawing.Size(992, 586)
        Me.TabPageMainDbAlias.Name = "TabPageMainDbAlias"
        Me.TabPageMainDbAlias.Size = New System.Drawing.Size(992, 586)
        Me.TabPageMainOptions.Name = "TabPageMainOptions"
        Me.TabPageMainOptions.Size = New System.Drawing.Size(992, 586)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(992, 586)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        '
        'TabDwg
        '
        Me.TabDwg.Size = New System.Drawing.Size(992, 586)
        Me.TabDwg.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.TabDwg.Controls.Add(Me.UltraTabPageControl1)
        Me.TabDwg.Controls.Add(Me.UltraTabPageControl3)
        Me.TabDwg.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.TabDwg.Tabs.Add(New Infragistics.Win.UltraWinTabControl.UltraTab("DwgAlias", "Alias")).TabPage = Me.UltraTabPageControl1
        Me.TabDwg.Tabs.Add(New Infragistics.Win.UltraWinTabControl.UltraTab("DwgGroupe", "Groupes")).TabPage = Me.UltraTabPageControl3
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(984, 560)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(984, 560)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        '
        'TabDb
        '
        Me.TabDb.Size = New System.Drawing.Size(992, 586)
        Me.TabDb.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TabDb.Controls.Add(Me.UltraTabPageControl2)
        Me.TabDb.Controls.Add(Me.TabPageDbGroupe)
        Me.TabDb.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TabDb.Tabs.Add(New Infragistics.Win.UltraWinTabControl.UltraTab("DbAlias", "Alias")).TabPage = Me.UltraTabPageControl2
        Me.TabDb.Tabs.Add(New Infragistics.Win.UltraWinTabControl.UltraTab("DbGroupe", "Groupes")).TabPage = Me.TabPageDbGroupe
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(984, 560)
        Me.TabPageDbGroupe.Name = "TabPageDbGroupe"
        Me.TabPageDbGroupe.Size = New System.Drawing.Size(984, 560)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        '
        'StatusBar
        '
        With Me.StatusBar.Panels.Add("Status", Infragistics.Win.UltraWinStatusBar.PanelStyle.Text)
            .SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        End With
        With Me.StatusBar.Panels.Add("ProgressBar", Infragistics.Win.UltraWinStatusBar.PanelStyle.Progress)
            .Width = 140
        End With
        With Me.StatusBar.Panels.Add("PrefixLayers", Infragistics.Win.UltraWinStatusBar.PanelStyle.Text)
            .Width = 60
        End With
        With Me.StatusBar.Panels.Add("Added", Infragistics.Win.UltraWinStatusBar.PanelStyle.Text)
            .Width = 60
        End With
        With Me.StatusBar.Panels.Add("Updated", Infragistics.Win.UltraWinStatusBar.PanelStyle.Text)
            .Width = 60
        End With
        With Me.StatusBar.Panels.Add("Deleted", Infragistics.Win.UltraWinStatusBar.PanelStyle.Text)
            .Width = 60
        End With
        With Me.StatusBar.Panels.Add("BindingLed", Infragistics.Win.UltraWinStatusBar.PanelStyle.Text)
            .Width = 60
        End With
        Me.StatusBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar.Name = "StatusBar"
        '
        'TabMain
        '
        Me.TabMain.Name = "TabMain"
        Me.TabMain.Location = New System.Drawing.Point(0, 0)
        Me.TabMain.Size = New System.Drawing.Size(1000, 612)
        Me.TabMain.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Controls.Add(Me.TabMain)
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 618)
        Me.BtnAnnuler.Size = New System.Drawing.Size(110, 30)
        Me.BtnAnnuler.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.Text = "&Annuler"
        Me.Controls.Add(Me.BtnAnnuler)
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Location = New System.Drawing.Point(770, 618)
        Me.BtnAppliquer.Size = New System.Drawing.Size(110, 30)
        Me.BtnAppliquer.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.Text = "&Appliquer"
        Me.Controls.Add(Me.BtnAppliquer)
        '
        'BtnOk
        '
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Location = New System.Drawing.Point(885, 618)
        Me.BtnOk.Size = New System.Drawing.Size(110, 30)
        Me.BtnOk.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnOk.Text = "O&k"
        Me.Controls.Add(Me.BtnOk)
        '
        'CheckLocked
        '
        Me.CheckLocked.Name = "CheckLocked"
        Me.CheckLocked.Location = New System.Drawing.Point(130, 622)
        Me.CheckLocked.Size = New System.Drawing.Size(100, 21)
        Me.CheckLocked.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CheckLocked.Visible = False
        Me.Controls.Add(Me.CheckLocked)
        '
        'CheckActive
        '
        Me.CheckActive.Name = "CheckActive"
        Me.CheckActive.Location = New System.Drawing.Point(130, 622)
        Me.CheckActive.Size = New System.Drawing.Size(100, 21)
        Me.CheckActive.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CheckActive.Visible = False
        Me.Controls.Add(Me.CheckActive)
        '
        'CheckFreeze
        '
        Me.CheckFreeze.Name = "CheckFreeze"
        Me.CheckFreeze.Location = New System.Drawing.Point(130, 622)
        Me.CheckFreeze.Size = New System.Drawing.Size(100, 21)
        Me.CheckFreeze.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CheckFreeze.Visible = False
        Me.Controls.Add(Me.CheckFreeze)
        '
        'ACIDwgColorList
        '
        Me.ACIDwgColorList.Name = "ACIDwgColorList"
        Me.ACIDwgColorList.Location = New System.Drawing.Point(130, 622)
        Me.ACIDwgColorList.Size = New System.Drawing.Size(100, 21)
        Me.ACIDwgColorList.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.ACIDwgColorList.Visible = False
        Me.Controls.Add(Me.ACIDwgColorList)
        '
        'ACIDbColorList
        '
        Me.ACIDbColorList.Name = "ACIDbColorList"
        Me.ACIDbColorList.Location = New System.Drawing.Point(130, 622)
        Me.ACIDbColorList.Size = New System.Drawing.Size(100, 21)
        Me.ACIDbColorList.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.ACIDbColorList.Visible = False
        Me.Controls.Add(Me.ACIDbColorList)
        '
        'CeDwgColorList
        '
        Me.CeDwgColorList.Name = "CeDwgColorList"
        Me.CeDwgColorList.Location = New System.Drawing.Point(130, 622)
        Me.CeDwgColorList.Size = New System.Drawing.Size(100, 21)
        Me.CeDwgColorList.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CeDwgColorList.Visible = False
        Me.Controls.Add(Me.CeDwgColorList)
        '
        'CeDbColorList
        '
        Me.CeDbColorList.Name = "CeDbColorList"
        Me.CeDbColorList.Location = New System.Drawing.Point(130, 622)
        Me.CeDbColorList.Size = New System.Drawing.Size(100, 21)
        Me.CeDbColorList.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CeDbColorList.Visible = False
        Me.Controls.Add(Me.CeDbColorList)
        '
        'TypeLineEditor
        '
        Me.TypeLineEditor.Name = "TypeLineEditor"
        Me.TypeLineEditor.Location = New System.Drawing.Point(130, 622)
        Me.TypeLineEditor.Size = New System.Drawing.Size(100, 21)
        Me.TypeLineEditor.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.TypeLineEditor.Visible = False
        Me.Controls.Add(Me.TypeLineEditor)
        '
        'CbLineWeight
        '
        Me.CbLineWeight.Name = "CbLineWeight"
        Me.CbLineWeight.Location = New System.Drawing.Point(130, 622)
        Me.CbLineWeight.Size = New System.Drawing.Size(100, 21)
        Me.CbLineWeight.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CbLineWeight.Visible = False
        Me.Controls.Add(Me.CbLineWeight)
        '
        'CbAlias
        '
        Me.CbAlias.Name = "CbAlias"
        Me.CbAlias.Location = New System.Drawing.Point(130, 622)
        Me.CbAlias.Size = New System.Drawing.Size(100, 21)
        Me.CbAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CbAlias.Visible = False
        Me.Controls.Add(Me.CbAlias)
        '
        'CbLayers
        '
        Me.CbLayers.Name = "CbLayers"
        Me.CbLayers.Location = New System.Drawing.Point(130, 622)
        Me.CbLayers.Size = New System.Drawing.Size(100, 21)
        Me.CbLayers.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CbLayers.Visible = False
        Me.Controls.Add(Me.CbLayers)
        '
        'CbcLayers
        '
        Me.CbcLayers.Name = "CbcLayers"
        Me.CbcLayers.Location = New System.Drawing.Point(130, 622)
        Me.CbcLayers.Size = New System.Drawing.Size(100, 21)
        Me.CbcLayers.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CbcLayers.Visible = False
        Me.Controls.Add(Me.CbcLayers)
        '
        'CbDbCategorie
        '
        Me.CbDbCategorie.Name = "CbDbCategorie"
        Me.CbDbCategorie.Location = New System.Drawing.Point(130, 622)
        Me.CbDbCategorie.Size = New System.Drawing.Size(100, 21)
        Me.CbDbCategorie.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CbDbCategorie.Visible = False
        Me.Controls.Add(Me.CbDbCategorie)
        '
        'DropDownAlias
        '
        Me.DropDownAlias.Name = "DropDownAlias"
        Me.DropDownAlias.Location = New System.Drawing.Point(130, 622)
        Me.DropDownAlias.Size = New System.Drawing.Size(100, 21)
        Me.DropDownAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.DropDownAlias.Visible = False
        Me.Controls.Add(Me.DropDownAlias)
        '
        'LblDwgListAlias
        '
        Me.LblDwgListAlias.Name = "LblDwgListAlias"
        Me.LblDwgListAlias.Location = New System.Drawing.Point(3, 3)
        Me.LblDwgListAlias.Size = New System.Drawing.Size(770, 24)
        Me.LblDwgListAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LblDwgListAlias.Text = "Liste des noms de Calques/Alias/CadNorm"
        Me.UltraTabPageControl1.Controls.Add(Me.LblDwgListAlias)
        '
        'GridDwgAlias
        '
        Me.GridDwgAlias.Name = "GridDwgAlias"
        Me.GridDwgAlias.Location = New System.Drawing.Point(3, 30)
        Me.GridDwgAlias.Size = New System.Drawing.Size(770, 515)
        Me.GridDwgAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl1.Controls.Add(Me.GridDwgAlias)
        '
        'BtnDwgAddNewAlias
        '
        Me.BtnDwgAddNewAlias.Name = "BtnDwgAddNewAlias"
        Me.BtnDwgAddNewAlias.Location = New System.Drawing.Point(780, 3)
        Me.BtnDwgAddNewAlias.Size = New System.Drawing.Size(195, 26)
        Me.BtnDwgAddNewAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgAddNewAlias.Text = "Nouveau"
        Me.UltraTabPageControl1.Controls.Add(Me.BtnDwgAddNewAlias)
        '
        'BtnDwgUpdateAlias
        '
        Me.BtnDwgUpdateAlias.Name = "BtnDwgUpdateAlias"
        Me.BtnDwgUpdateAlias.Location = New System.Drawing.Point(780, 32)
        Me.BtnDwgUpdateAlias.Size = New System.Drawing.Size(195, 26)
        Me.BtnDwgUpdateAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgUpdateAlias.Text = "Enregistrer"
        Me.UltraTabPageControl1.Controls.Add(Me.BtnDwgUpdateAlias)
        '
        'BtnDwgDeleteAlias
        '
        Me.BtnDwgDeleteAlias.Name = "BtnDwgDeleteAlias"
        Me.BtnDwgDeleteAlias.Location = New System.Drawing.Point(780, 61)
        Me.BtnDwgDeleteAlias.Size = New System.Drawing.Size(195, 26)
        Me.BtnDwgDeleteAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgDeleteAlias.Text = "Supprimer"
        Me.UltraTabPageControl1.Controls.Add(Me.BtnDwgDeleteAlias)
        '
        'BtnDwgCancelUpdate
        '
        Me.BtnDwgCancelUpdate.Name = "BtnDwgCancelUpdate"
        Me.BtnDwgCancelUpdate.Location = New System.Drawing.Point(780, 90)
        Me.BtnDwgCancelUpdate.Size = New System.Drawing.Size(195, 26)
        Me.BtnDwgCancelUpdate.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgCancelUpdate.Text = "Annuler les modifications"
        Me.UltraTabPageControl1.Controls.Add(Me.BtnDwgCancelUpdate)
        '
        'BtnActualiseDwg
        '
        Me.BtnActualiseDwg.Name = "BtnActualiseDwg"
        Me.BtnActualiseDwg.Location = New System.Drawing.Point(780, 119)
        Me.BtnActualiseDwg.Size = New System.Drawing.Size(195, 26)
        Me.BtnActualiseDwg.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnActualiseDwg.Text = "Actualiser"
        Me.UltraTabPageControl1.Controls.Add(Me.BtnActualiseDwg)
        '
        'BtnDwgFindReplace
        '
        Me.BtnDwgFindReplace.Name = "BtnDwgFindReplace"
        Me.BtnDwgFindReplace.Location = New System.Drawing.Point(780, 148)
        Me.BtnDwgFindReplace.Size = New System.Drawing.Size(195, 26)
        Me.BtnDwgFindReplace.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgFindReplace.Text = "Rechercher/Remplacer"
        Me.UltraTabPageControl1.Controls.Add(Me.BtnDwgFindReplace)
        '
        'BtnPurgeDwgAlias
        '
        Me.BtnPurgeDwgAlias.Name = "BtnPurgeDwgAlias"
        Me.BtnPurgeDwgAlias.Location = New System.Drawing.Point(780, 177)
        Me.BtnPurgeDwgAlias.Size = New System.Drawing.Size(195, 26)
        Me.BtnPurgeDwgAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnPurgeDwgAlias.Text = "Purger les alias"
        Me.UltraTabPageControl1.Controls.Add(Me.BtnPurgeDwgAlias)
        '
        'BtnMergeDb
        '
        Me.BtnMergeDb.Name = "BtnMergeDb"
        Me.BtnMergeDb.Location = New System.Drawing.Point(780, 206)
        Me.BtnMergeDb.Size = New System.Drawing.Size(195, 26)
        Me.BtnMergeDb.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnMergeDb.Text = "Fusionner avec la base"
        Me.UltraTabPageControl1.Controls.Add(Me.BtnMergeDb)
        '
        'BtnSaveDwgToXml
        '
        Me.BtnSaveDwgToXml.Name = "BtnSaveDwgToXml"
        Me.BtnSaveDwgToXml.Location = New System.Drawing.Point(780, 235)
        Me.BtnSaveDwgToXml.Size = New System.Drawing.Size(195, 26)
        Me.BtnSaveDwgToXml.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnSaveDwgToXml.Text = "Enregistrer sous..."
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSaveDwgToXml)
        '
        'GrpTypeCadNorm
        '
        Me.GrpTypeCadNorm.Name = "GrpTypeCadNorm"
        Me.GrpTypeCadNorm.Location = New System.Drawing.Point(780, 264)
        Me.GrpTypeCadNorm.Size = New System.Drawing.Size(195, 62)
        Me.GrpTypeCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpTypeCadNorm)
        '
        'GrpDwgOptions
        '
        Me.GrpDwgOptions.Name = "GrpDwgOptions"
        Me.GrpDwgOptions.Location = New System.Drawing.Point(780, 330)
        Me.GrpDwgOptions.Size = New System.Drawing.Size(195, 190)
        Me.GrpDwgOptions.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpDwgOptions)
        '
        'LblDbListAlias
        '
        Me.LblDbListAlias.Name = "LblDbListAlias"
        Me.LblDbListAlias.Location = New System.Drawing.Point(3, 3)
        Me.LblDbListAlias.Size = New System.Drawing.Size(770, 24)
        Me.LblDbListAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LblDbListAlias.Text = "Liste des noms de Calques/Alias/CadNorm"
        Me.UltraTabPageControl2.Controls.Add(Me.LblDbListAlias)
        '
        'GridDbAlias
        '
        Me.GridDbAlias.Name = "GridDbAlias"
        Me.GridDbAlias.Location = New System.Drawing.Point(3, 30)
        Me.GridDbAlias.Size = New System.Drawing.Size(770, 515)
        Me.GridDbAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl2.Controls.Add(Me.GridDbAlias)
        '
        'BtnDbAddNewAlias
        '
        Me.BtnDbAddNewAlias.Name = "BtnDbAddNewAlias"
        Me.BtnDbAddNewAlias.Location = New System.Drawing.Point(780, 3)
        Me.BtnDbAddNewAlias.Size = New System.Drawing.Size(195, 26)
        Me.BtnDbAddNewAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDbAddNewAlias.Text = "Nouveau"
        Me.UltraTabPageControl2.Controls.Add(Me.BtnDbAddNewAlias)
        '
        'BtnDbUpdateAlias
        '
        Me.BtnDbUpdateAlias.Name = "BtnDbUpdateAlias"
        Me.BtnDbUpdateAlias.Location = New System.Drawing.Point(780, 32)
        Me.BtnDbUpdateAlias.Size = New System.Drawing.Size(195, 26)
        Me.BtnDbUpdateAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDbUpdateAlias.Text = "Enregistrer"
        Me.UltraTabPageControl2.Controls.Add(Me.BtnDbUpdateAlias)
        '
        'BtnDbDeleteAlias
        '
        Me.BtnDbDeleteAlias.Name = "BtnDbDeleteAlias"
        Me.BtnDbDeleteAlias.Location = New System.Drawing.Point(780, 61)
        Me.BtnDbDeleteAlias.Size = New System.Drawing.Size(195, 26)
        Me.BtnDbDeleteAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDbDeleteAlias.Text = "Supprimer"
        Me.UltraTabPageControl2.Controls.Add(Me.BtnDbDeleteAlias)
        '
        'BtnDbCancelUpdate
        '
        Me.BtnDbCancelUpdate.Name = "BtnDbCancelUpdate"
        Me.BtnDbCancelUpdate.Location = New System.Drawing.Point(780, 90)
        Me.BtnDbCancelUpdate.Size = New System.Drawing.Size(195, 26)
        Me.BtnDbCancelUpdate.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDbCancelUpdate.Text = "Annuler les modifications"
        Me.UltraTabPageControl2.Controls.Add(Me.BtnDbCancelUpdate)
        '
        'BtnActualiseDb
        '
        Me.BtnActualiseDb.Name = "BtnActualiseDb"
        Me.BtnActualiseDb.Location = New System.Drawing.Point(780, 119)
        Me.BtnActualiseDb.Size = New System.Drawing.Size(195, 26)
        Me.BtnActualiseDb.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnActualiseDb.Text = "Actualiser"
        Me.UltraTabPageControl2.Controls.Add(Me.BtnActualiseDb)
        '
        'BtnDbFindReplace
        '
        Me.BtnDbFindReplace.Name = "BtnDbFindReplace"
        Me.BtnDbFindReplace.Location = New System.Drawing.Point(780, 148)
        Me.BtnDbFindReplace.Size = New System.Drawing.Size(195, 26)
        Me.BtnDbFindReplace.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDbFindReplace.Text = "Rechercher/Remplacer"
        Me.UltraTabPageControl2.Controls.Add(Me.BtnDbFindReplace)
        '
        'BtnSaveDbToXml
        '
        Me.BtnSaveDbToXml.Name = "BtnSaveDbToXml"
        Me.BtnSaveDbToXml.Location = New System.Drawing.Point(780, 177)
        Me.BtnSaveDbToXml.Size = New System.Drawing.Size(195, 26)
        Me.BtnSaveDbToXml.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnSaveDbToXml.Text = "Enregistrer sous..."
        Me.UltraTabPageControl2.Controls.Add(Me.BtnSaveDbToXml)
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Location = New System.Drawing.Point(780, 206)
        Me.UltraGroupBox2.Size = New System.Drawing.Size(195, 76)
        Me.UltraGroupBox2.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox2)
        '
        'GrpExporteToDwg
        '
        Me.GrpExporteToDwg.Name = "GrpExporteToDwg"
        Me.GrpExporteToDwg.Location = New System.Drawing.Point(780, 286)
        Me.GrpExporteToDwg.Size = New System.Drawing.Size(195, 100)
        Me.GrpExporteToDwg.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl2.Controls.Add(Me.GrpExporteToDwg)
        '
        'GrpDbOptions
        '
        Me.GrpDbOptions.Name = "GrpDbOptions"
        Me.GrpDbOptions.Location = New System.Drawing.Point(780, 390)
        Me.GrpDbOptions.Size = New System.Drawing.Size(195, 232)
        Me.GrpDbOptions.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl2.Controls.Add(Me.GrpDbOptions)
        '
        'OptTypeCadNorm
        '
        Me.OptTypeCadNorm.Name = "OptTypeCadNorm"
        Me.OptTypeCadNorm.Location = New System.Drawing.Point(6, 20)
        Me.OptTypeCadNorm.Size = New System.Drawing.Size(180, 38)
        Me.OptTypeCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpTypeCadNorm.Controls.Add(Me.OptTypeCadNorm)
        '
        'GrpDwgPrefixAlias
        '
        Me.GrpDwgPrefixAlias.Name = "GrpDwgPrefixAlias"
        Me.GrpDwgPrefixAlias.Location = New System.Drawing.Point(6, 20)
        Me.GrpDwgPrefixAlias.Size = New System.Drawing.Size(183, 40)
        Me.GrpDwgPrefixAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrefixAlias.Text = "Préfixe Alias"
        Me.GrpDwgOptions.Controls.Add(Me.GrpDwgPrefixAlias)
        '
        'GrpDwgPrefixStandard
        '
        Me.GrpDwgPrefixStandard.Name = "GrpDwgPrefixStandard"
        Me.GrpDwgPrefixStandard.Location = New System.Drawing.Point(6, 62)
        Me.GrpDwgPrefixStandard.Size = New System.Drawing.Size(183, 40)
        Me.GrpDwgPrefixStandard.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrefixStandard.Text = "Préfixe Calque"
        Me.GrpDwgOptions.Controls.Add(Me.GrpDwgPrefixStandard)
        '
        'GrpDwgPrefixCadNorm
        '
        Me.GrpDwgPrefixCadNorm.Name = "GrpDwgPrefixCadNorm"
        Me.GrpDwgPrefixCadNorm.Location = New System.Drawing.Point(6, 104)
        Me.GrpDwgPrefixCadNorm.Size = New System.Drawing.Size(183, 40)
        Me.GrpDwgPrefixCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrefixCadNorm.Text = "Préfixe CadNorm"
        Me.GrpDwgOptions.Controls.Add(Me.GrpDwgPrefixCadNorm)
        '
        'CkDwgPrefixAlias
        '
        Me.CkDwgPrefixAlias.Name = "CkDwgPrefixAlias"
        Me.CkDwgPrefixAlias.Location = New System.Drawing.Point(6, 16)
        Me.CkDwgPrefixAlias.Size = New System.Drawing.Size(20, 20)
        Me.CkDwgPrefixAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrefixAlias.Controls.Add(Me.CkDwgPrefixAlias)
        '
        'ChpDwgDefPrefixAlias
        '
        Me.ChpDwgDefPrefixAlias.Name = "ChpDwgDefPrefixAlias"
        Me.ChpDwgDefPrefixAlias.Location = New System.Drawing.Point(30, 16)
        Me.ChpDwgDefPrefixAlias.Size = New System.Drawing.Size(145, 21)
        Me.ChpDwgDefPrefixAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrefixAlias.Controls.Add(Me.ChpDwgDefPrefixAlias)
        '
        'CkDwgPrefixLayer
        '
        Me.CkDwgPrefixLayer.Name = "CkDwgPrefixLayer"
        Me.CkDwgPrefixLayer.Location = New System.Drawing.Point(6, 16)
        Me.CkDwgPrefixLayer.Size = New System.Drawing.Size(20, 20)
        Me.CkDwgPrefixLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrefixStandard.Controls.Add(Me.CkDwgPrefixLayer)
        '
        'ChpDwgDefPrefixLayer
        '
        Me.ChpDwgDefPrefixLayer.Name = "ChpDwgDefPrefixLayer"
        Me.ChpDwgDefPrefixLayer.Location = New System.Drawing.Point(30, 16)
        Me.ChpDwgDefPrefixLayer.Size = New System.Drawing.Size(145, 21)
        Me.ChpDwgDefPrefixLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrefixStandard.Controls.Add(Me.ChpDwgDefPrefixLayer)
        '
        'CkDwgPrefixCadNorm
        '
        Me.CkDwgPrefixCadNorm.Name = "CkDwgPrefixCadNorm"
        Me.CkDwgPrefixCadNorm.Location = New System.Drawing.Point(6, 16)
        Me.CkDwgPrefixCadNorm.Size = New System.Drawing.Size(20, 20)
        Me.CkDwgPrefixCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrefixCadNorm.Controls.Add(Me.CkDwgPrefixCadNorm)
        '
        'ChpDwgDefPrefixCadNorm
        '
        Me.ChpDwgDefPrefixCadNorm.Name = "ChpDwgDefPrefixCadNorm"
        Me.ChpDwgDefPrefixCadNorm.Location = New System.Drawing.Point(30, 16)
        Me.ChpDwgDefPrefixCadNorm.Size = New System.Drawing.Size(145, 21)
        Me.ChpDwgDefPrefixCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrefixCadNorm.Controls.Add(Me.ChpDwgDefPrefixCadNorm)
        '
        'GrpDbPrefixAlias
        '
        Me.GrpDbPrefixAlias.Name = "GrpDbPrefixAlias"
        Me.GrpDbPrefixAlias.Location = New System.Drawing.Point(6, 20)
        Me.GrpDbPrefixAlias.Size = New System.Drawing.Size(183, 40)
        Me.GrpDbPrefixAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixAlias.Text = "Préfixe Alias"
        Me.GrpDbOptions.Controls.Add(Me.GrpDbPrefixAlias)
        '
        'GrpDbPrefixStandard
        '
        Me.GrpDbPrefixStandard.Name = "GrpDbPrefixStandard"
        Me.GrpDbPrefixStandard.Location = New System.Drawing.Point(6, 62)
        Me.GrpDbPrefixStandard.Size = New System.Drawing.Size(183, 40)
        Me.GrpDbPrefixStandard.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixStandard.Text = "Préfixe Calque"
        Me.GrpDbOptions.Controls.Add(Me.GrpDbPrefixStandard)
        '
        'GrpDbPrefixCadNorm
        '
        Me.GrpDbPrefixCadNorm.Name = "GrpDbPrefixCadNorm"
        Me.GrpDbPrefixCadNorm.Location = New System.Drawing.Point(6, 104)
        Me.GrpDbPrefixCadNorm.Size = New System.Drawing.Size(183, 40)
        Me.GrpDbPrefixCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixCadNorm.Text = "Préfixe CadNorm"
        Me.GrpDbOptions.Controls.Add(Me.GrpDbPrefixCadNorm)
        '
        'GrpDbPrefixCategorie
        '
        Me.GrpDbPrefixCategorie.Name = "GrpDbPrefixCategorie"
        Me.GrpDbPrefixCategorie.Location = New System.Drawing.Point(6, 146)
        Me.GrpDbPrefixCategorie.Size = New System.Drawing.Size(183, 40)
        Me.GrpDbPrefixCategorie.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixCategorie.Text = "Catégorie"
        Me.GrpDbOptions.Controls.Add(Me.GrpDbPrefixCategorie)
        '
        'CkDbPrefixAlias
        '
        Me.CkDbPrefixAlias.Name = "CkDbPrefixAlias"
        Me.CkDbPrefixAlias.Location = New System.Drawing.Point(6, 16)
        Me.CkDbPrefixAlias.Size = New System.Drawing.Size(20, 20)
        Me.CkDbPrefixAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixAlias.Controls.Add(Me.CkDbPrefixAlias)
        '
        'ChpDbDefPrefixAlias
        '
        Me.ChpDbDefPrefixAlias.Name = "ChpDbDefPrefixAlias"
        Me.ChpDbDefPrefixAlias.Location = New System.Drawing.Point(30, 16)
        Me.ChpDbDefPrefixAlias.Size = New System.Drawing.Size(145, 21)
        Me.ChpDbDefPrefixAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixAlias.Controls.Add(Me.ChpDbDefPrefixAlias)
        '
        'CkDbPrefixLayer
        '
        Me.CkDbPrefixLayer.Name = "CkDbPrefixLayer"
        Me.CkDbPrefixLayer.Location = New System.Drawing.Point(6, 16)
        Me.CkDbPrefixLayer.Size = New System.Drawing.Size(20, 20)
        Me.CkDbPrefixLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixStandard.Controls.Add(Me.CkDbPrefixLayer)
        '
        'ChpDbDefPrefixLayer
        '
        Me.ChpDbDefPrefixLayer.Name = "ChpDbDefPrefixLayer"
        Me.ChpDbDefPrefixLayer.Location = New System.Drawing.Point(30, 16)
        Me.ChpDbDefPrefixLayer.Size = New System.Drawing.Size(145, 21)
        Me.ChpDbDefPrefixLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixStandard.Controls.Add(Me.ChpDbDefPrefixLayer)
        '
        'CkDbPrefixCadNorm
        '
        Me.CkDbPrefixCadNorm.Name = "CkDbPrefixCadNorm"
        Me.CkDbPrefixCadNorm.Location = New System.Drawing.Point(6, 16)
        Me.CkDbPrefixCadNorm.Size = New System.Drawing.Size(20, 20)
        Me.CkDbPrefixCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixCadNorm.Controls.Add(Me.CkDbPrefixCadNorm)
        '
        'ChpDbDefPrefixCadNorm
        '
        Me.ChpDbDefPrefixCadNorm.Name = "ChpDbDefPrefixCadNorm"
        Me.ChpDbDefPrefixCadNorm.Location = New System.Drawing.Point(30, 16)
        Me.ChpDbDefPrefixCadNorm.Size = New System.Drawing.Size(145, 21)
        Me.ChpDbDefPrefixCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixCadNorm.Controls.Add(Me.ChpDbDefPrefixCadNorm)
        '
        'CkDbDefPrefixCategorie
        '
        Me.CkDbDefPrefixCategorie.Name = "CkDbDefPrefixCategorie"
        Me.CkDbDefPrefixCategorie.Location = New System.Drawing.Point(6, 16)
        Me.CkDbDefPrefixCategorie.Size = New System.Drawing.Size(20, 20)
        Me.CkDbDefPrefixCategorie.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixCategorie.Controls.Add(Me.CkDbDefPrefixCategorie)
        '
        'ChpDbDefCategorie
        '
        Me.ChpDbDefCategorie.Name = "ChpDbDefCategorie"
        Me.ChpDbDefCategorie.Location = New System.Drawing.Point(30, 16)
        Me.ChpDbDefCategorie.Size = New System.Drawing.Size(145, 21)
        Me.ChpDbDefCategorie.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrefixCategorie.Controls.Add(Me.ChpDbDefCategorie)
        '
        'CbFiltreCategorie
        '
        Me.CbFiltreCategorie.Name = "CbFiltreCategorie"
        Me.CbFiltreCategorie.Location = New System.Drawing.Point(6, 20)
        Me.CbFiltreCategorie.Size = New System.Drawing.Size(183, 21)
        Me.CbFiltreCategorie.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CbFiltreCategorie.Text = "*"
        Me.UltraGroupBox2.Controls.Add(Me.CbFiltreCategorie)
        '
        'BtnFilterDbRows
        '
        Me.BtnFilterDbRows.Name = "BtnFilterDbRows"
        Me.BtnFilterDbRows.Location = New System.Drawing.Point(6, 46)
        Me.BtnFilterDbRows.Size = New System.Drawing.Size(183, 22)
        Me.BtnFilterDbRows.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnFilterDbRows.Text = "Filtrer les lignes"
        Me.UltraGroupBox2.Controls.Add(Me.BtnFilterDbRows)
        '
        'OptExporteToDwg
        '
        Me.OptExporteToDwg.Name = "OptExporteToDwg"
        Me.OptExporteToDwg.Location = New System.Drawing.Point(6, 20)
        Me.OptExporteToDwg.Size = New System.Drawing.Size(183, 50)
        Me.OptExporteToDwg.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpExporteToDwg.Controls.Add(Me.OptExporteToDwg)
        '
        'BtnExporteToDwg
        '
        Me.BtnExporteToDwg.Name = "BtnExporteToDwg"
        Me.BtnExporteToDwg.Location = New System.Drawing.Point(6, 72)
        Me.BtnExporteToDwg.Size = New System.Drawing.Size(183, 24)
        Me.BtnExporteToDwg.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnExporteToDwg.Text = "Exporter vers le dessin"
        Me.GrpExporteToDwg.Controls.Add(Me.BtnExporteToDwg)
        '
        'LblDwgLstGroupe
        '
        Me.LblDwgLstGroupe.Name = "LblDwgLstGroupe"
        Me.LblDwgLstGroupe.Location = New System.Drawing.Point(3, 3)
        Me.LblDwgLstGroupe.Size = New System.Drawing.Size(400, 24)
        Me.LblDwgLstGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.LblDwgLstGroupe.Text = "Liste des groupes"
        Me.UltraTabPageControl3.Controls.Add(Me.LblDwgLstGroupe)
        '
        'LstDwgGroupe
        '
        Me.LstDwgGroupe.Name = "LstDwgGroupe"
        Me.LstDwgGroupe.Location = New System.Drawing.Point(3, 30)
        Me.LstDwgGroupe.Size = New System.Drawing.Size(400, 22)
        Me.LstDwgGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl3.Controls.Add(Me.LstDwgGroupe)
        '
        'BtnDwgAddNewGroupe
        '
        Me.BtnDwgAddNewGroupe.Name = "BtnDwgAddNewGroupe"
        Me.BtnDwgAddNewGroupe.Location = New System.Drawing.Point(3, 57)
        Me.BtnDwgAddNewGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDwgAddNewGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgAddNewGroupe.Text = "Nouveau"
        Me.UltraTabPageControl3.Controls.Add(Me.BtnDwgAddNewGroupe)
        '
        'BtnDwgEditGroupe
        '
        Me.BtnDwgEditGroupe.Name = "BtnDwgEditGroupe"
        Me.BtnDwgEditGroupe.Location = New System.Drawing.Point(101, 57)
        Me.BtnDwgEditGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDwgEditGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgEditGroupe.Text = "Modifier"
        Me.UltraTabPageControl3.Controls.Add(Me.BtnDwgEditGroupe)
        '
        'BtnDwgDuplicateGroupe
        '
        Me.BtnDwgDuplicateGroupe.Name = "BtnDwgDuplicateGroupe"
        Me.BtnDwgDuplicateGroupe.Location = New System.Drawing.Point(199, 57)
        Me.BtnDwgDuplicateGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDwgDuplicateGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgDuplicateGroupe.Text = "Dupliquer"
        Me.UltraTabPageControl3.Controls.Add(Me.BtnDwgDuplicateGroupe)
        '
        'BtnDwgDeleteGroupe
        '
        Me.BtnDwgDeleteGroupe.Name = "BtnDwgDeleteGroupe"
        Me.BtnDwgDeleteGroupe.Location = New System.Drawing.Point(297, 57)
        Me.BtnDwgDeleteGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDwgDeleteGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgDeleteGroupe.Text = "Supprimer"
        Me.UltraTabPageControl3.Controls.Add(Me.BtnDwgDeleteGroupe)
        '
        'BtnDwgUpdateGroupe
        '
        Me.BtnDwgUpdateGroupe.Name = "BtnDwgUpdateGroupe"
        Me.BtnDwgUpdateGroupe.Location = New System.Drawing.Point(395, 57)
        Me.BtnDwgUpdateGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDwgUpdateGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgUpdateGroupe.Text = "Enregistrer"
        Me.UltraTabPageControl3.Controls.Add(Me.BtnDwgUpdateGroupe)
        '
        'BtnDwgUsePrefixe
        '
        Me.BtnDwgUsePrefixe.Name = "BtnDwgUsePrefixe"
        Me.BtnDwgUsePrefixe.Location = New System.Drawing.Point(493, 57)
        Me.BtnDwgUsePrefixe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDwgUsePrefixe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgUsePrefixe.Text = "Utiliser préfixes"
        Me.UltraTabPageControl3.Controls.Add(Me.BtnDwgUsePrefixe)
        '
        'GrpDwgPrfGrpAlias
        '
        Me.GrpDwgPrfGrpAlias.Name = "GrpDwgPrfGrpAlias"
        Me.GrpDwgPrfGrpAlias.Location = New System.Drawing.Point(420, 3)
        Me.GrpDwgPrfGrpAlias.Size = New System.Drawing.Size(150, 46)
        Me.GrpDwgPrfGrpAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrfGrpAlias.Text = "Préfixe Alias"
        Me.UltraTabPageControl3.Controls.Add(Me.GrpDwgPrfGrpAlias)
        '
        'GrpDwgPrfGrpLayer
        '
        Me.GrpDwgPrfGrpLayer.Name = "GrpDwgPrfGrpLayer"
        Me.GrpDwgPrfGrpLayer.Location = New System.Drawing.Point(575, 3)
        Me.GrpDwgPrfGrpLayer.Size = New System.Drawing.Size(150, 46)
        Me.GrpDwgPrfGrpLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrfGrpLayer.Text = "Préfixe Calque"
        Me.UltraTabPageControl3.Controls.Add(Me.GrpDwgPrfGrpLayer)
        '
        'GrpDwgPrfGrpCadNorm
        '
        Me.GrpDwgPrfGrpCadNorm.Name = "GrpDwgPrfGrpCadNorm"
        Me.GrpDwgPrfGrpCadNorm.Location = New System.Drawing.Point(730, 3)
        Me.GrpDwgPrfGrpCadNorm.Size = New System.Drawing.Size(150, 46)
        Me.GrpDwgPrfGrpCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrfGrpCadNorm.Text = "Préfixe CadNorm"
        Me.UltraTabPageControl3.Controls.Add(Me.GrpDwgPrfGrpCadNorm)
        '
        'CkUseDwgPrefixGroupe
        '
        Me.CkUseDwgPrefixGroupe.Name = "CkUseDwgPrefixGroupe"
        Me.CkUseDwgPrefixGroupe.Location = New System.Drawing.Point(420, 57)
        Me.CkUseDwgPrefixGroupe.Size = New System.Drawing.Size(300, 22)
        Me.CkUseDwgPrefixGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CkUseDwgPrefixGroupe.Text = "Utiliser les préfixes du groupe"
        Me.UltraTabPageControl3.Controls.Add(Me.CkUseDwgPrefixGroupe)
        '
        'LblDwgLstAliasGroupe
        '
        Me.LblDwgLstAliasGroupe.Name = "LblDwgLstAliasGroupe"
        Me.LblDwgLstAliasGroupe.Location = New System.Drawing.Point(3, 92)
        Me.LblDwgLstAliasGroupe.Size = New System.Drawing.Size(770, 24)
        Me.LblDwgLstAliasGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LblDwgLstAliasGroupe.Text = "Liste des Alias dans le groupe"
        Me.UltraTabPageControl3.Controls.Add(Me.LblDwgLstAliasGroupe)
        '
        'GridDwgGroupeToAlias
        '
        Me.GridDwgGroupeToAlias.Name = "GridDwgGroupeToAlias"
        Me.GridDwgGroupeToAlias.Location = New System.Drawing.Point(3, 119)
        Me.GridDwgGroupeToAlias.Size = New System.Drawing.Size(770, 426)
        Me.GridDwgGroupeToAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl3.Controls.Add(Me.GridDwgGroupeToAlias)
        '
        'BtnDwgAddNewAliasGroupe
        '
        Me.BtnDwgAddNewAliasGroupe.Name = "BtnDwgAddNewAliasGroupe"
        Me.BtnDwgAddNewAliasGroupe.Location = New System.Drawing.Point(780, 119)
        Me.BtnDwgAddNewAliasGroupe.Size = New System.Drawing.Size(195, 26)
        Me.BtnDwgAddNewAliasGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgAddNewAliasGroupe.Text = "Ajouter un alias"
        Me.UltraTabPageControl3.Controls.Add(Me.BtnDwgAddNewAliasGroupe)
        '
        'BtnDwgDeleteAliasGroupe
        '
        Me.BtnDwgDeleteAliasGroupe.Name = "BtnDwgDeleteAliasGroupe"
        Me.BtnDwgDeleteAliasGroupe.Location = New System.Drawing.Point(780, 148)
        Me.BtnDwgDeleteAliasGroupe.Size = New System.Drawing.Size(195, 26)
        Me.BtnDwgDeleteAliasGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDwgDeleteAliasGroupe.Text = "Retirer les alias"
        Me.UltraTabPageControl3.Controls.Add(Me.BtnDwgDeleteAliasGroupe)
        '
        'ChpDwgPrfGrpAlias
        '
        Me.ChpDwgPrfGrpAlias.Name = "ChpDwgPrfGrpAlias"
        Me.ChpDwgPrfGrpAlias.Location = New System.Drawing.Point(6, 18)
        Me.ChpDwgPrfGrpAlias.Size = New System.Drawing.Size(138, 21)
        Me.ChpDwgPrfGrpAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrfGrpAlias.Controls.Add(Me.ChpDwgPrfGrpAlias)
        '
        'ChpDwgPrfGrpLayer
        '
        Me.ChpDwgPrfGrpLayer.Name = "ChpDwgPrfGrpLayer"
        Me.ChpDwgPrfGrpLayer.Location = New System.Drawing.Point(6, 18)
        Me.ChpDwgPrfGrpLayer.Size = New System.Drawing.Size(138, 21)
        Me.ChpDwgPrfGrpLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrfGrpLayer.Controls.Add(Me.ChpDwgPrfGrpLayer)
        '
        'ChpDwgPrfGrpCadNorm
        '
        Me.ChpDwgPrfGrpCadNorm.Name = "ChpDwgPrfGrpCadNorm"
        Me.ChpDwgPrfGrpCadNorm.Location = New System.Drawing.Point(6, 18)
        Me.ChpDwgPrfGrpCadNorm.Size = New System.Drawing.Size(138, 21)
        Me.ChpDwgPrfGrpCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDwgPrfGrpCadNorm.Controls.Add(Me.ChpDwgPrfGrpCadNorm)
        '
        'LblDbLstGroupe
        '
        Me.LblDbLstGroupe.Name = "LblDbLstGroupe"
        Me.LblDbLstGroupe.Location = New System.Drawing.Point(3, 3)
        Me.LblDbLstGroupe.Size = New System.Drawing.Size(400, 24)
        Me.LblDbLstGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.LblDbLstGroupe.Text = "Liste des groupes"
        Me.TabPageDbGroupe.Controls.Add(Me.LblDbLstGroupe)
        '
        'LstDbGroupe
        '
        Me.LstDbGroupe.Name = "LstDbGroupe"
        Me.LstDbGroupe.Location = New System.Drawing.Point(3, 30)
        Me.LstDbGroupe.Size = New System.Drawing.Size(400, 22)
        Me.LstDbGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.TabPageDbGroupe.Controls.Add(Me.LstDbGroupe)
        '
        'BtnDbAddNewGroupe
        '
        Me.BtnDbAddNewGroupe.Name = "BtnDbAddNewGroupe"
        Me.BtnDbAddNewGroupe.Location = New System.Drawing.Point(3, 57)
        Me.BtnDbAddNewGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDbAddNewGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDbAddNewGroupe.Text = "Nouveau"
        Me.TabPageDbGroupe.Controls.Add(Me.BtnDbAddNewGroupe)
        '
        'BtnDbEditGroupe
        '
        Me.BtnDbEditGroupe.Name = "BtnDbEditGroupe"
        Me.BtnDbEditGroupe.Location = New System.Drawing.Point(101, 57)
        Me.BtnDbEditGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDbEditGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDbEditGroupe.Text = "Modifier"
        Me.TabPageDbGroupe.Controls.Add(Me.BtnDbEditGroupe)
        '
        'BtnDbDuplicateGroupe
        '
        Me.BtnDbDuplicateGroupe.Name = "BtnDbDuplicateGroupe"
        Me.BtnDbDuplicateGroupe.Location = New System.Drawing.Point(199, 57)
        Me.BtnDbDuplicateGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDbDuplicateGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDbDuplicateGroupe.Text = "Dupliquer"
        Me.TabPageDbGroupe.Controls.Add(Me.BtnDbDuplicateGroupe)
        '
        'BtnDbDeleteGroupe
        '
        Me.BtnDbDeleteGroupe.Name = "BtnDbDeleteGroupe"
        Me.BtnDbDeleteGroupe.Location = New System.Drawing.Point(297, 57)
        Me.BtnDbDeleteGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDbDeleteGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDbDeleteGroupe.Text = "Supprimer"
        Me.TabPageDbGroupe.Controls.Add(Me.BtnDbDeleteGroupe)
        '
        'BtnDbUpdateGroupe
        '
        Me.BtnDbUpdateGroupe.Name = "BtnDbUpdateGroupe"
        Me.BtnDbUpdateGroupe.Location = New System.Drawing.Point(395, 57)
        Me.BtnDbUpdateGroupe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDbUpdateGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDbUpdateGroupe.Text = "Enregistrer"
        Me.TabPageDbGroupe.Controls.Add(Me.BtnDbUpdateGroupe)
        '
        'BtnDbUsePrefixe
        '
        Me.BtnDbUsePrefixe.Name = "BtnDbUsePrefixe"
        Me.BtnDbUsePrefixe.Location = New System.Drawing.Point(493, 57)
        Me.BtnDbUsePrefixe.Size = New System.Drawing.Size(95, 26)
        Me.BtnDbUsePrefixe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnDbUsePrefixe.Text = "Utiliser préfixes"
        Me.TabPageDbGroupe.Controls.Add(Me.BtnDbUsePrefixe)
        '
        'GrpDbPrfGrpAlias
        '
        Me.GrpDbPrfGrpAlias.Name = "GrpDbPrfGrpAlias"
        Me.GrpDbPrfGrpAlias.Location = New System.Drawing.Point(420, 3)
        Me.GrpDbPrfGrpAlias.Size = New System.Drawing.Size(150, 46)
        Me.GrpDbPrfGrpAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrfGrpAlias.Text = "Préfixe Alias"
        Me.TabPageDbGroupe.Controls.Add(Me.GrpDbPrfGrpAlias)
        '
        'GrpDbPrfGrpLayer
        '
        Me.GrpDbPrfGrpLayer.Name = "GrpDbPrfGrpLayer"
        Me.GrpDbPrfGrpLayer.Location = New System.Drawing.Point(575, 3)
        Me.GrpDbPrfGrpLayer.Size = New System.Drawing.Size(150, 46)
        Me.GrpDbPrfGrpLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrfGrpLayer.Text = "Préfixe Calque"
        Me.TabPageDbGroupe.Controls.Add(Me.GrpDbPrfGrpLayer)
        '
        'GrpDbPrfGrpCadNorm
        '
        Me.GrpDbPrfGrpCadNorm.Name = "GrpDbPrfGrpCadNorm"
        Me.GrpDbPrfGrpCadNorm.Location = New System.Drawing.Point(730, 3)
        Me.GrpDbPrfGrpCadNorm.Size = New System.Drawing.Size(150, 46)
        Me.GrpDbPrfGrpCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrfGrpCadNorm.Text = "Préfixe CadNorm"
        Me.TabPageDbGroupe.Controls.Add(Me.GrpDbPrfGrpCadNorm)
        '
        'CkUseDbPrefixGroupe
        '
        Me.CkUseDbPrefixGroupe.Name = "CkUseDbPrefixGroupe"
        Me.CkUseDbPrefixGroupe.Location = New System.Drawing.Point(420, 57)
        Me.CkUseDbPrefixGroupe.Size = New System.Drawing.Size(300, 22)
        Me.CkUseDbPrefixGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CkUseDbPrefixGroupe.Text = "Utiliser les préfixes du groupe"
        Me.TabPageDbGroupe.Controls.Add(Me.CkUseDbPrefixGroupe)
        '
        'LblDbLstAliasGroupe
        '
        Me.LblDbLstAliasGroupe.Name = "LblDbLstAliasGroupe"
        Me.LblDbLstAliasGroupe.Location = New System.Drawing.Point(3, 92)
        Me.LblDbLstAliasGroupe.Size = New System.Drawing.Size(770, 24)
        Me.LblDbLstAliasGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LblDbLstAliasGroupe.Text = "Liste des Alias dans le groupe"
        Me.TabPageDbGroupe.Controls.Add(Me.LblDbLstAliasGroupe)
        '
        'GridDbGroupeToAlias
        '
        Me.GridDbGroupeToAlias.Name = "GridDbGroupeToAlias"
        Me.GridDbGroupeToAlias.Location = New System.Drawing.Point(3, 119)
        Me.GridDbGroupeToAlias.Size = New System.Drawing.Size(770, 426)
        Me.GridDbGroupeToAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabPageDbGroupe.Controls.Add(Me.GridDbGroupeToAlias)
        '
        'BtnDbAddNewAliasGroupe
        '
        Me.BtnDbAddNewAliasGroupe.Name = "BtnDbAddNewAliasGroupe"
        Me.BtnDbAddNewAliasGroupe.Location = New System.Drawing.Point(780, 119)
        Me.BtnDbAddNewAliasGroupe.Size = New System.Drawing.Size(195, 26)
        Me.BtnDbAddNewAliasGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDbAddNewAliasGroupe.Text = "Ajouter un alias"
        Me.TabPageDbGroupe.Controls.Add(Me.BtnDbAddNewAliasGroupe)
        '
        'BtnDbDeleteAliasGroupe
        '
        Me.BtnDbDeleteAliasGroupe.Name = "BtnDbDeleteAliasGroupe"
        Me.BtnDbDeleteAliasGroupe.Location = New System.Drawing.Point(780, 148)
        Me.BtnDbDeleteAliasGroupe.Size = New System.Drawing.Size(195, 26)
        Me.BtnDbDeleteAliasGroupe.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnDbDeleteAliasGroupe.Text = "Retirer les alias"
        Me.TabPageDbGroupe.Controls.Add(Me.BtnDbDeleteAliasGroupe)
        '
        'ChpDbPrfGrpAlias
        '
        Me.ChpDbPrfGrpAlias.Name = "ChpDbPrfGrpAlias"
        Me.ChpDbPrfGrpAlias.Location = New System.Drawing.Point(6, 18)
        Me.ChpDbPrfGrpAlias.Size = New System.Drawing.Size(138, 21)
        Me.ChpDbPrfGrpAlias.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrfGrpAlias.Controls.Add(Me.ChpDbPrfGrpAlias)
        '
        'ChpDbPrfGrpLayer
        '
        Me.ChpDbPrfGrpLayer.Name = "ChpDbPrfGrpLayer"
        Me.ChpDbPrfGrpLayer.Location = New System.Drawing.Point(6, 18)
        Me.ChpDbPrfGrpLayer.Size = New System.Drawing.Size(138, 21)
        Me.ChpDbPrfGrpLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrfGrpLayer.Controls.Add(Me.ChpDbPrfGrpLayer)
        '
        'ChpDbPrfGrpCadNorm
        '
        Me.ChpDbPrfGrpCadNorm.Name = "ChpDbPrfGrpCadNorm"
        Me.ChpDbPrfGrpCadNorm.Location = New System.Drawing.Point(6, 18)
        Me.ChpDbPrfGrpCadNorm.Size = New System.Drawing.Size(138, 21)
        Me.ChpDbPrfGrpCadNorm.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpDbPrfGrpCadNorm.Controls.Add(Me.ChpDbPrfGrpCadNorm)
        '
        'TabDwg
        '
        Me.TabDwg.Name = "TabDwg"
        Me.TabDwg.Location = New System.Drawing.Point(0, 0)
        Me.TabDwg.Size = New System.Drawing.Size(992, 586)
        Me.TabDwg.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabPageMainDwgAlias.Controls.Add(Me.TabDwg)
        '
        'TabDb
        '
        Me.TabDb.Name = "TabDb"
        Me.TabDb.Location = New System.Drawing.Point(0, 0)
        Me.TabDb.Size = New System.Drawing.Size(992, 586)
        Me.TabDb.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabPageMainDbAlias.Controls.Add(Me.TabDb)
        '
        'GrpImporte
        '
        Me.GrpImporte.Name = "GrpImporte"
        Me.GrpImporte.Location = New System.Drawing.Point(5, 5)
        Me.GrpImporte.Size = New System.Drawing.Size(600, 230)
        Me.GrpImporte.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpImporte.Text = "Importer / Exporter des listes CadNorm (*.cdm)"
        Me.TabPageMainOptions.Controls.Add(Me.GrpImporte)
        '
        'GrpFileXmlData
        '
        Me.GrpFileXmlData.Name = "GrpFileXmlData"
        Me.GrpFileXmlData.Location = New System.Drawing.Point(5, 240)
        Me.GrpFileXmlData.Size = New System.Drawing.Size(600, 60)
        Me.GrpFileXmlData.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpFileXmlData.Text = "Fichier de données XML"
        Me.TabPageMainOptions.Controls.Add(Me.GrpFileXmlData)
        '
        'LblImportePath
        '
        Me.LblImportePath.Name = "LblImportePath"
        Me.LblImportePath.Location = New System.Drawing.Point(8, 24)
        Me.LblImportePath.Size = New System.Drawing.Size(90, 21)
        Me.LblImportePath.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.LblImportePath.Text = "Dossier :"
        Me.GrpImporte.Controls.Add(Me.LblImportePath)
        '
        'ChpImportePath
        '
        Me.ChpImportePath.Name = "ChpImportePath"
        Me.ChpImportePath.Location = New System.Drawing.Point(100, 24)
        Me.ChpImportePath.Size = New System.Drawing.Size(440, 21)
        Me.ChpImportePath.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpImporte.Controls.Add(Me.ChpImportePath)
        '
        'BtnImportePath
        '
        Me.BtnImportePath.Name = "BtnImportePath"
        Me.BtnImportePath.Location = New System.Drawing.Point(545, 23)
        Me.BtnImportePath.Size = New System.Drawing.Size(45, 23)
        Me.BtnImportePath.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnImportePath.Text = "..."
        Me.GrpImporte.Controls.Add(Me.BtnImportePath)
        '
        'LblFileImporte
        '
        Me.LblFileImporte.Name = "LblFileImporte"
        Me.LblFileImporte.Location = New System.Drawing.Point(8, 52)
        Me.LblFileImporte.Size = New System.Drawing.Size(90, 21)
        Me.LblFileImporte.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.LblFileImporte.Text = "Fichier :"
        Me.GrpImporte.Controls.Add(Me.LblFileImporte)
        '
        'ChpImporteFile
        '
        Me.ChpImporteFile.Name = "ChpImporteFile"
        Me.ChpImporteFile.Location = New System.Drawing.Point(100, 52)
        Me.ChpImporteFile.Size = New System.Drawing.Size(440, 21)
        Me.ChpImporteFile.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpImporte.Controls.Add(Me.ChpImporteFile)
        '
        'BtnImporteFile
        '
        Me.BtnImporteFile.Name = "BtnImporteFile"
        Me.BtnImporteFile.Location = New System.Drawing.Point(545, 51)
        Me.BtnImporteFile.Size = New System.Drawing.Size(45, 23)
        Me.BtnImporteFile.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnImporteFile.Text = "..."
        Me.GrpImporte.Controls.Add(Me.BtnImporteFile)
        '
        'LblOptionImporte
        '
        Me.LblOptionImporte.Name = "LblOptionImporte"
        Me.LblOptionImporte.Location = New System.Drawing.Point(8, 82)
        Me.LblOptionImporte.Size = New System.Drawing.Size(90, 21)
        Me.LblOptionImporte.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.LblOptionImporte.Text = "Listes :"
        Me.GrpImporte.Controls.Add(Me.LblOptionImporte)
        '
        'OptImporte
        '
        Me.OptImporte.Name = "OptImporte"
        Me.OptImporte.Location = New System.Drawing.Point(100, 82)
        Me.OptImporte.Size = New System.Drawing.Size(300, 40)
        Me.OptImporte.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpImporte.Controls.Add(Me.OptImporte)
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 128)
        Me.UltraLabel1.Size = New System.Drawing.Size(90, 21)
        Me.UltraLabel1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.UltraLabel1.Text = "Mode :"
        Me.GrpImporte.Controls.Add(Me.UltraLabel1)
        '
        'OptImporteMode
        '
        Me.OptImporteMode.Name = "OptImporteMode"
        Me.OptImporteMode.Location = New System.Drawing.Point(100, 128)
        Me.OptImporteMode.Size = New System.Drawing.Size(300, 60)
        Me.OptImporteMode.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpImporte.Controls.Add(Me.OptImporteMode)
        '
        'BtnImporte
        '
        Me.BtnImporte.Name = "BtnImporte"
        Me.BtnImporte.Location = New System.Drawing.Point(380, 195)
        Me.BtnImporte.Size = New System.Drawing.Size(100, 26)
        Me.BtnImporte.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnImporte.Text = "Importer"
        Me.GrpImporte.Controls.Add(Me.BtnImporte)
        '
        'BtnExporte
        '
        Me.BtnExporte.Name = "BtnExporte"
        Me.BtnExporte.Location = New System.Drawing.Point(485, 195)
        Me.BtnExporte.Size = New System.Drawing.Size(100, 26)
        Me.BtnExporte.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnExporte.Text = "Exporter"
        Me.GrpImporte.Controls.Add(Me.BtnExporte)
        '
        'LblFileXmlData
        '
        Me.LblFileXmlData.Name = "LblFileXmlData"
        Me.LblFileXmlData.Location = New System.Drawing.Point(8, 26)
        Me.LblFileXmlData.Size = New System.Drawing.Size(90, 21)
        Me.LblFileXmlData.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.LblFileXmlData.Text = "Fichier :"
        Me.GrpFileXmlData.Controls.Add(Me.LblFileXmlData)
        '
        'ChpFileXmlData
        '
        Me.ChpFileXmlData.Name = "ChpFileXmlData"
        Me.ChpFileXmlData.Location = New System.Drawing.Point(100, 26)
        Me.ChpFileXmlData.Size = New System.Drawing.Size(440, 21)
        Me.ChpFileXmlData.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpFileXmlData.Controls.Add(Me.ChpFileXmlData)
        '
        'BtnFileXmlData
        '
        Me.BtnFileXmlData.Name = "BtnFileXmlData"
        Me.BtnFileXmlData.Location = New System.Drawing.Point(545, 25)
        Me.BtnFileXmlData.Size = New System.Drawing.Size(45, 23)
        Me.BtnFileXmlData.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnFileXmlData.Text = "..."
        Me.GrpFileXmlData.Controls.Add(Me.BtnFileXmlData)
        '
        'GrpPreference
        '
        Me.GrpPreference.Name = "GrpPreference"
        Me.GrpPreference.Location = New System.Drawing.Point(5, 5)
        Me.GrpPreference.Size = New System.Drawing.Size(600, 200)
        Me.GrpPreference.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpPreference.Text = "Préfixes des calques"
        Me.UltraTabPageControl4.Controls.Add(Me.GrpPreference)
        '
        'LblDefPrefix
        '
        Me.LblDefPrefix.Name = "LblDefPrefix"
        Me.LblDefPrefix.Location = New System.Drawing.Point(8, 26)
        Me.LblDefPrefix.Size = New System.Drawing.Size(180, 21)
        Me.LblDefPrefix.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.LblDefPrefix.Text = "Préfixe par défaut :"
        Me.GrpPreference.Controls.Add(Me.LblDefPrefix)
        '
        'ChpDefaultPreFixLayer
        '
        Me.ChpDefaultPreFixLayer.Name = "ChpDefaultPreFixLayer"
        Me.ChpDefaultPreFixLayer.Location = New System.Drawing.Point(190, 26)
        Me.ChpDefaultPreFixLayer.Size = New System.Drawing.Size(200, 21)
        Me.ChpDefaultPreFixLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpPreference.Controls.Add(Me.ChpDefaultPreFixLayer)
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 54)
        Me.UltraLabel2.Size = New System.Drawing.Size(180, 21)
        Me.UltraLabel2.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.UltraLabel2.Text = "Préfixe du dessin :"
        Me.GrpPreference.Controls.Add(Me.UltraLabel2)
        '
        'ChpDwgPrefixLayer
        '
        Me.ChpDwgPrefixLayer.Name = "ChpDwgPrefixLayer"
        Me.ChpDwgPrefixLayer.Location = New System.Drawing.Point(190, 54)
        Me.ChpDwgPrefixLayer.Size = New System.Drawing.Size(200, 21)
        Me.ChpDwgPrefixLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.GrpPreference.Controls.Add(Me.ChpDwgPrefixLayer)
        '
        'CkUsePrefixLayer
        '
        Me.CkUsePrefixLayer.Name = "CkUsePrefixLayer"
        Me.CkUsePrefixLayer.Location = New System.Drawing.Point(8, 84)
        Me.CkUsePrefixLayer.Size = New System.Drawing.Size(380, 22)
        Me.CkUsePrefixLayer.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CkUsePrefixLayer.Text = "Utiliser le préfixe pour les calques"
        Me.GrpPreference.Controls.Add(Me.CkUsePrefixLayer)
        '
        'CkUseCategoriePrefix
        '
        Me.CkUseCategoriePrefix.Name = "CkUseCategoriePrefix"
        Me.CkUseCategoriePrefix.Location = New System.Drawing.Point(8, 110)
        Me.CkUseCategoriePrefix.Size = New System.Drawing.Size(380, 22)
        Me.CkUseCategoriePrefix.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.CkUseCategoriePrefix.Text = "Ajouter la catégorie au nom des calques"
        Me.GrpPreference.Controls.Add(Me.CkUseCategoriePrefix)
        '
        'BtnAppliquePrefix
        '
        Me.BtnAppliquePrefix.Name = "BtnAppliquePrefix"
        Me.BtnAppliquePrefix.Location = New System.Drawing.Point(8, 150)
        Me.BtnAppliquePrefix.Size = New System.Drawing.Size(180, 28)
        Me.BtnAppliquePrefix.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquePrefix.Text = "Appliquer le préfixe"
        Me.GrpPreference.Controls.Add(Me.BtnAppliquePrefix)
        '
        'BtnSynchronise
        '
        Me.BtnSynchronise.Name = "BtnSynchronise"
        Me.BtnSynchronise.Location = New System.Drawing.Point(195, 150)
        Me.BtnSynchronise.Size = New System.Drawing.Size(195, 28)
        Me.BtnSynchronise.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.BtnSynchronise.Text = "Synchroniser les calques"
        Me.GrpPreference.Controls.Add(Me.BtnSynchronise)
        '
        'CFCadNorm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Controls.Add(Me.StatusBar)
        Me.MinimumSize = New System.Drawing.Size(1016, 718)
        Me.Name = "CFCadNorm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CadNormes - Configurateur de couches SIA"
        CType(Me.Ds_DwgCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_DbCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsDbAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsDbGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsDwgAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsDwgGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsDbCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsDbGroupeToAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsDwgGroupeToAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDbGroupeToAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDwgPrfGrpCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgPrfGrpCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDwgPrfGrpLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgPrfGrpLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDwgPrfGrpAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgPrfGrpAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDwgGroupeToAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabDb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDbPrefixCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkDbPrefixCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDbDefPrefixCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDbPrefixStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkDbPrefixLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDbDefPrefixLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDbPrefixAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkDbPrefixAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDbDefPrefixAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgDefPrefixLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkDwgPrefixCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDbPrefixCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkDbDefPrefixCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDbDefCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbFiltreCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpPreference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgPrefixLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkUsePrefixLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDefaultPreFixLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkUseCategoriePrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstDbGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstDwgGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckLocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckFreeze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ACIDwgColorList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDwgAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeLineEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLineWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDwgOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpTypeCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDwgPrefixCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgDefPrefixCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDwgPrefixStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkDwgPrefixLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDwgPrefixAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkDwgPrefixAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgDefPrefixAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptTypeCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDbAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpExporteToDwg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptExporteToDwg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabDwg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDbPrfGrpCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDbPrfGrpCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDbPrfGrpLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDbPrfGrpLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDbPrfGrpAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDbPrfGrpAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDbOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkUseDbPrefixGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkUseDwgPrefixGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DropDownAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpImporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptImporteMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptImporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpImporteFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpImportePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CeDbColorList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CeDwgColorList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnFilterDbRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ACIDbColorList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbDbCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbcLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpFileXmlData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpFileXmlData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
