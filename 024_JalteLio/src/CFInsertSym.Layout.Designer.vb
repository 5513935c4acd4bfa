Partial Public Class CFInsertSym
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
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle crée les contrôles déclarés dans les autres parties de la classe, les place et les lie
    'aux sources de données; les gestionnaires (Handles) s'y attachent par les champs WithEvents.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFInsertSym))
        Dim Blank As System.Drawing.Image = CType(resources.GetObject("Blank"), System.Drawing.Image)
        Dim EditorButtonFolder As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Folder")
        Dim EditorButtonExplorer As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Explorer")
        Dim EditorButtonInsItem As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("InsItemRefresh")
        Dim EditorButtonDesignation As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Filtre")
        Dim EditorButtonFiltre1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Raz")
        Dim EditorButtonFiltre2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Raz")
        Dim EditorButtonFiltre3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Raz")
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel7 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MainToolBar")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnActualise")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnOpen")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelAll")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelInverse")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelNothing")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnFltDwg")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnFltNo")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnMnu")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnMnl")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnLin")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnInfos")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnActualise")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnOpen")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelAll")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelInverse")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelNothing")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnFltDwg")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnFltNo")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnMnu")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnMnl")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnLin")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BtnInfos")
        Me.CbInsItemName = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnOpenDwg = New Infragistics.Win.Misc.UltraButton()
        Me.BtnInsertSym = New Infragistics.Win.Misc.UltraButton()
        Me.BtnRazFiltre = New Infragistics.Win.Misc.UltraButton()
        Me.BtnReference = New Infragistics.Win.Misc.UltraButton()
        Me.LblDésignation = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ExpGrpOptFiltre = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.BtnAdvanceFiltre = New Infragistics.Win.Misc.UltraButton()
        Me.ChpFiltre3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpFiltre2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpFiltre1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblFiltre = New System.Windows.Forms.Label()
        Me.OptGetRef = New System.Windows.Forms.CheckBox()
        Me.BtnActualise = New Infragistics.Win.Misc.UltraButton()
        Me.BtnVT = New Infragistics.Win.Misc.UltraButton()
        Me.BtnVD = New Infragistics.Win.Misc.UltraButton()
        Me.BtnVC = New Infragistics.Win.Misc.UltraButton()
        Me.BtnVA = New Infragistics.Win.Misc.UltraButton()
        Me.CkInsToLayer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpDirMateriel = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblCFC = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnSS_T = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSS_O = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSS_E = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSS_V = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSS_C = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSS_S = New Infragistics.Win.Misc.UltraButton()
        Me.GridTypeSymbole = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.GridType = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CkCtrlDatas = New System.Windows.Forms.CheckBox()
        Me.LstMateriel = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.lblSample1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.ImgThumbail = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.DwgPreview = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.GrpSelectDir = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnOpenFolderPath = New Infragistics.Win.Misc.UltraButton()
        Me.LstFolderPath = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptFolderPathSELREVEL = New System.Windows.Forms.CheckBox()
        Me.LblFolderPath = New System.Windows.Forms.Label()
        Me.LvwFiles = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.CFInsertSym_Fill_Panel = New System.Windows.Forms.Panel()
        Me.ImglToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.ImglAcad = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolbarManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._CFInsertSym_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._CFInsertSym_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._CFInsertSym_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._CFInsertSym_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.PreviewStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl2_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.ExpGrpOptInsert = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.OptRedefinir = New System.Windows.Forms.CheckBox()
        Me.CkDynamic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CtxOptBlocDynamic = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnSouder = New Infragistics.Win.Misc.UltraButton()
        Me.BtnReplace = New Infragistics.Win.Misc.UltraButton()
        Me.PbRename = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.BtnStopRename = New Infragistics.Win.Misc.UltraButton()
        Me.Ds_Pinsert = New TelreNex.DsPinsert()
        Me.BdsMateriel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsType = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsTypeSymbole = New System.Windows.Forms.BindingSource(Me.components)
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpOptDivers = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkHideNoSymbole = New System.Windows.Forms.CheckBox()
        Me.GrpOptInsert = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkEnabledPositionZ = New System.Windows.Forms.CheckBox()
        Me.CtxExplorerWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxExplorerSELREVEL = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxMenuMateriel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxMatNouv = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxMatMod = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxMatSup = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxMatActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxMatInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxMenuType = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxTypeNouv = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxTypeMod = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxTypeSup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxTypeActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxTypeInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxMenuTypeSymbole = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxTypeSymboleNouv = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxTypeSymboleMod = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxTypeSymboleSup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxTypeSymboleActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxTypeSymboleInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxMenuListFiles = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxLstFilesActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxLstFilesOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxLstFilesInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImglSymbole = New System.Windows.Forms.ImageList(Me.components)
        Me.ImglVues = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.ImglReference = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.ImageList_11x11 = New System.Windows.Forms.ImageList(Me.components)
        Me.CtxFilterRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxRenommer = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSupprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnClose = New Infragistics.Win.Misc.UltraButton()
        Me.GridFiles = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.BdsMaterielToOptions = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsTypeToOptions = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsTypeSymboleToOptions = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsListInsertToOptions = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsListInsert = New System.Windows.Forms.BindingSource(Me.components)
        Me.CtxReference = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxAllRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxNoRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxAsRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnSave = New Infragistics.Win.Misc.UltraButton()
        Me.ChpNewString = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpHldString = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpFiltre = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LinkLabel = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.LblUrl = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnCtrlDatas = New Infragistics.Win.Misc.UltraButton()
        Me.GrpDatas = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkInsItemUse = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpInsLayerName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Ds_CadNorm = New TelreNex.DsAcCadNorm()
        Me.BdsCadNormAlias = New System.Windows.Forms.BindingSource(Me.components)
        Me.CtxCacheDir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxOptInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxContrôle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxCtrlOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxMenuMateriel.SuspendLayout()
        Me.CtxMenuType.SuspendLayout()
        Me.CtxMenuTypeSymbole.SuspendLayout()
        Me.CtxMenuListFiles.SuspendLayout()
        CType(Me.Ds_Pinsert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_CadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolbarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.CFInsertSym_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ds_Pinsert
        '
        Me.Ds_Pinsert.DataSetName = "DsPinsert"
        Me.Ds_Pinsert.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Ds_CadNorm
        '
        Me.Ds_CadNorm.DataSetName = "DsAcCadNorm"
        Me.Ds_CadNorm.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BdsMateriel
        '
        Me.BdsMateriel.DataMember = "pIns_Materiel"
        Me.BdsMateriel.DataSource = Me.Ds_Pinsert
        '
        'BdsType
        '
        Me.BdsType.DataMember = "pIns_MaterielToType"
        Me.BdsType.DataSource = Me.BdsMateriel
        '
        'BdsTypeSymbole
        '
        Me.BdsTypeSymbole.DataMember = "pIns_TypeToTypeSymbole"
        Me.BdsTypeSymbole.DataSource = Me.BdsType
        '
        'BdsMaterielToOptions
        '
        Me.BdsMaterielToOptions.DataMember = "pIns_MaterielToOptions"
        Me.BdsMaterielToOptions.DataSource = Me.BdsMateriel
        '
        'BdsTypeToOptions
        '
        Me.BdsTypeToOptions.DataMember = "pIns_TypeToOptions"
        Me.BdsTypeToOptions.DataSource = Me.BdsType
        '
        'BdsTypeSymboleToOptions
        '
        Me.BdsTypeSymboleToOptions.DataMember = "pIns_TypeSymboleToOptions"
        Me.BdsTypeSymboleToOptions.DataSource = Me.BdsTypeSymbole
        '
        'BdsListInsert
        '
        Me.BdsListInsert.DataMember = "pIns_ListInsert"
        Me.BdsListInsert.DataSource = Me.Ds_Pinsert
        '
        'BdsListInsertToOptions
        '
        Me.BdsListInsertToOptions.DataMember = "ListInsertToOptions"
        Me.BdsListInsertToOptions.DataSource = Me.BdsListInsert
        '
        'BdsCadNormAlias
        '
        Me.BdsCadNormAlias.DataMember = "CadNorm_Alias"
        Me.BdsCadNormAlias.DataSource = Me.Ds_CadNorm
        '
        'ImglSymbole (images 2, 5, 8, 11, 14 and 17 mark the CFC buttons, 19 a symbol with references)
        '
        Me.ImglSymbole.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImglSymbole.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImglSymbole.Images.AddRange(New System.Drawing.Image() {Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank})
        '
        'ImglVues (idle images 1, 3, 5 and 7 of the view buttons)
        '
        Me.ImglVues.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImglVues.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImglVues.Images.AddRange(New System.Drawing.Image() {Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank})
        '
        'ImglToolBar
        '
        Me.ImglToolBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImglToolBar.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImglToolBar.Images.Add("Open", Blank)
        Me.ImglToolBar.Images.Add("MultiOpen", Blank)
        '
        'ImglAcad, ImglReference, ImageList_11x11
        '
        Me.ImglAcad.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImglReference.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList_11x11.ImageSize = New System.Drawing.Size(11, 11)
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'CtxMatInfo, CtxTypeInfo, CtxTypeSymboleInfo, CtxCacheDir
        '
        Me.CtxMatInfo.CheckOnClick = False
        Me.CtxTypeInfo.Checked = True
        Me.CtxTypeSymboleInfo.Checked = True
        '
        'StatusBar
        '
        UltraStatusPanel1.Key = "Status"
        UltraStatusPanel1.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        UltraStatusPanel2.Key = "ProgressBar"
        UltraStatusPanel2.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Progress
        UltraStatusPanel2.Width = 100
        UltraStatusPanel3.Key = "Updated"
        UltraStatusPanel3.ToolTipText = "Enregistrements modifiés"
        UltraStatusPanel3.Width = 40
        UltraStatusPanel4.Key = "Deleted"
        UltraStatusPanel4.ToolTipText = "Enregistrements supprimés"
        UltraStatusPanel4.Width = 40
        UltraStatusPanel5.Key = "Added"
        UltraStatusPanel5.ToolTipText = "Enregistrements ajoutés"
        UltraStatusPanel5.Width = 40
        UltraStatusPanel6.Key = "BindingLed"
        UltraStatusPanel6.Width = 16
        UltraStatusPanel7.Key = "Affichage"
        UltraStatusPanel7.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.StateButton
        UltraStatusPanel7.Text = "Normal"
        UltraStatusPanel7.Width = 70
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6, UltraStatusPanel7})
        Me.StatusBar.Location = New System.Drawing.Point(0, 676)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(684, 24)
        Me.StatusBar.TabIndex = 2
        '
        'ToolbarManager
        '
        Me.ToolbarManager.DesignerFlags = 1
        Me.ToolbarManager.DockWithinContainer = Me
        Me.ToolbarManager.ImageListSmall = Me.ImglToolBar
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11})
        UltraToolbar1.Text = "Dossiers"
        Me.ToolbarManager.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        ButtonTool12.SharedPropsInternal.Caption = "Actualise"
        ButtonTool13.SharedPropsInternal.Caption = "Ouvrir"
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance.Image = Blank
        ButtonTool14.SharedPropsInternal.Caption = "Tout sélectionner"
        ButtonTool15.SharedPropsInternal.Caption = "Inverser la sélection"
        ButtonTool16.SharedPropsInternal.Caption = "Désélectionner"
        ButtonTool17.SharedPropsInternal.Caption = "*.dwg"
        ButtonTool18.SharedPropsInternal.Caption = "*.*"
        ButtonTool19.SharedPropsInternal.Caption = "*.cuix"
        ButtonTool20.SharedPropsInternal.Caption = "*.mnl"
        ButtonTool21.SharedPropsInternal.Caption = "*.lin"
        ButtonTool22.SharedPropsInternal.Caption = "Infos"
        Me.ToolbarManager.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20, ButtonTool21, ButtonTool22})
        Me.ToolbarManager.Visible = False
        '
        '_CFInsertSym_Toolbars_Dock_Area_Left
        '
        Me._CFInsertSym_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._CFInsertSym_Toolbars_Dock_Area_Left.Name = "_CFInsertSym_Toolbars_Dock_Area_Left"
        Me._CFInsertSym_Toolbars_Dock_Area_Left.ToolbarsManager = Me.ToolbarManager
        '
        '_CFInsertSym_Toolbars_Dock_Area_Right
        '
        Me._CFInsertSym_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._CFInsertSym_Toolbars_Dock_Area_Right.Name = "_CFInsertSym_Toolbars_Dock_Area_Right"
        Me._CFInsertSym_Toolbars_Dock_Area_Right.ToolbarsManager = Me.ToolbarManager
        '
        '_CFInsertSym_Toolbars_Dock_Area_Top
        '
        Me._CFInsertSym_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._CFInsertSym_Toolbars_Dock_Area_Top.Name = "_CFInsertSym_Toolbars_Dock_Area_Top"
        Me._CFInsertSym_Toolbars_Dock_Area_Top.ToolbarsManager = Me.ToolbarManager
        '
        '_CFInsertSym_Toolbars_Dock_Area_Bottom
        '
        Me._CFInsertSym_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._CFInsertSym_Toolbars_Dock_Area_Bottom.Name = "_CFInsertSym_Toolbars_Dock_Area_Bottom"
        Me._CFInsertSym_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.ToolbarManager
        '
        'CtxMenuMateriel
        '
        Me.CtxMenuMateriel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxMatNouv, Me.CtxMatMod, Me.CtxMatSup, Me.ToolStripSeparator1, Me.CtxMatActualise, Me.ToolStripSeparator2, Me.CtxMatInfo, Me.CtxCacheDir, Me.ToolStripSeparator9, Me.CtxContrôle})
        Me.CtxMenuMateriel.Name = "CtxMenuMateriel"
        Me.CtxMenuMateriel.Size = New System.Drawing.Size(260, 224)
        '
        'CtxMatNouv
        '
        Me.CtxMatNouv.Name = "CtxMatNouv"
        Me.CtxMatNouv.Size = New System.Drawing.Size(256, 22)
        Me.CtxMatNouv.Text = "Nouveau Matériel"
        '
        'CtxMatMod
        '
        Me.CtxMatMod.Name = "CtxMatMod"
        Me.CtxMatMod.Size = New System.Drawing.Size(256, 22)
        Me.CtxMatMod.Text = "Modifie"
        '
        'CtxMatSup
        '
        Me.CtxMatSup.Name = "CtxMatSup"
        Me.CtxMatSup.Size = New System.Drawing.Size(256, 22)
        Me.CtxMatSup.Text = "Supprimer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(256, 6)
        '
        'CtxMatActualise
        '
        Me.CtxMatActualise.Name = "CtxMatActualise"
        Me.CtxMatActualise.Size = New System.Drawing.Size(256, 22)
        Me.CtxMatActualise.Text = "Actualise"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(256, 6)
        '
        'CtxMatInfo
        '
        Me.CtxMatInfo.Name = "CtxMatInfo"
        Me.CtxMatInfo.Size = New System.Drawing.Size(256, 22)
        Me.CtxMatInfo.Text = "Info-bulles"
        '
        'CtxCacheDir
        '
        Me.CtxCacheDir.Name = "CtxCacheDir"
        Me.CtxCacheDir.Size = New System.Drawing.Size(256, 22)
        Me.CtxCacheDir.Text = "Masquer les dossiers vides"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(256, 6)
        '
        'CtxContrôle
        '
        Me.CtxContrôle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxCtrlOptions})
        Me.CtxContrôle.Name = "CtxContrôle"
        Me.CtxContrôle.Size = New System.Drawing.Size(256, 22)
        Me.CtxContrôle.Text = "Contrôle"
        '
        'CtxCtrlOptions
        '
        Me.CtxCtrlOptions.Name = "CtxCtrlOptions"
        Me.CtxCtrlOptions.Size = New System.Drawing.Size(256, 22)
        Me.CtxCtrlOptions.Text = "Contrôle des options d'insertion"
        '
        'CtxMenuType
        '
        Me.CtxMenuType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxTypeNouv, Me.CtxTypeMod, Me.CtxTypeSup, Me.ToolStripSeparator3, Me.CtxTypeActualise, Me.ToolStripSeparator4, Me.CtxTypeInfo})
        Me.CtxMenuType.Name = "CtxMenuType"
        Me.CtxMenuType.Size = New System.Drawing.Size(260, 158)
        '
        'CtxTypeNouv
        '
        Me.CtxTypeNouv.Name = "CtxTypeNouv"
        Me.CtxTypeNouv.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeNouv.Text = "Nouveau Type"
        '
        'CtxTypeMod
        '
        Me.CtxTypeMod.Name = "CtxTypeMod"
        Me.CtxTypeMod.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeMod.Text = "Modifie"
        '
        'CtxTypeSup
        '
        Me.CtxTypeSup.Name = "CtxTypeSup"
        Me.CtxTypeSup.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeSup.Text = "Supprimer"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(256, 6)
        '
        'CtxTypeActualise
        '
        Me.CtxTypeActualise.Name = "CtxTypeActualise"
        Me.CtxTypeActualise.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeActualise.Text = "Actualise"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(256, 6)
        '
        'CtxTypeInfo
        '
        Me.CtxTypeInfo.Name = "CtxTypeInfo"
        Me.CtxTypeInfo.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeInfo.Text = "Info-bulles"
        '
        'CtxMenuTypeSymbole
        '
        Me.CtxMenuTypeSymbole.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxTypeSymboleNouv, Me.CtxTypeSymboleMod, Me.CtxTypeSymboleSup, Me.ToolStripSeparator5, Me.CtxTypeSymboleActualise, Me.ToolStripSeparator6, Me.CtxTypeSymboleInfo})
        Me.CtxMenuTypeSymbole.Name = "CtxMenuTypeSymbole"
        Me.CtxMenuTypeSymbole.Size = New System.Drawing.Size(260, 158)
        '
        'CtxTypeSymboleNouv
        '
        Me.CtxTypeSymboleNouv.Name = "CtxTypeSymboleNouv"
        Me.CtxTypeSymboleNouv.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeSymboleNouv.Text = "Nouveau Type Symbole"
        '
        'CtxTypeSymboleMod
        '
        Me.CtxTypeSymboleMod.Name = "CtxTypeSymboleMod"
        Me.CtxTypeSymboleMod.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeSymboleMod.Text = "Modifie"
        '
        'CtxTypeSymboleSup
        '
        Me.CtxTypeSymboleSup.Name = "CtxTypeSymboleSup"
        Me.CtxTypeSymboleSup.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeSymboleSup.Text = "Supprimer"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(256, 6)
        '
        'CtxTypeSymboleActualise
        '
        Me.CtxTypeSymboleActualise.Name = "CtxTypeSymboleActualise"
        Me.CtxTypeSymboleActualise.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeSymboleActualise.Text = "Actualise"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(256, 6)
        '
        'CtxTypeSymboleInfo
        '
        Me.CtxTypeSymboleInfo.Name = "CtxTypeSymboleInfo"
        Me.CtxTypeSymboleInfo.Size = New System.Drawing.Size(256, 22)
        Me.CtxTypeSymboleInfo.Text = "Info-bulles"
        '
        'CtxMenuListFiles
        '
        Me.CtxMenuListFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxLstFilesActualise, Me.ToolStripSeparator7, Me.CtxLstFilesOpen, Me.CtxLstFilesInsert, Me.ToolStripSeparator8, Me.CtxOptInsert, Me.CtxOptBlocDynamic, Me.CtxReference, Me.CtxFilterRef, Me.ToolStripSeparator10, Me.CtxRenommer, Me.CtxSupprimer, Me.ToolStripSeparator11, Me.CtxExplorerWindows, Me.CtxExplorerSELREVEL})
        Me.CtxMenuListFiles.Name = "CtxMenuListFiles"
        Me.CtxMenuListFiles.Size = New System.Drawing.Size(260, 334)
        '
        'CtxLstFilesActualise
        '
        Me.CtxLstFilesActualise.Name = "CtxLstFilesActualise"
        Me.CtxLstFilesActualise.Size = New System.Drawing.Size(256, 22)
        Me.CtxLstFilesActualise.Text = "Actualise"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(256, 6)
        '
        'CtxLstFilesOpen
        '
        Me.CtxLstFilesOpen.Name = "CtxLstFilesOpen"
        Me.CtxLstFilesOpen.Size = New System.Drawing.Size(256, 22)
        Me.CtxLstFilesOpen.Text = "Ouvrir le symbole sélectionné"
        '
        'CtxLstFilesInsert
        '
        Me.CtxLstFilesInsert.Name = "CtxLstFilesInsert"
        Me.CtxLstFilesInsert.Size = New System.Drawing.Size(256, 22)
        Me.CtxLstFilesInsert.Text = "Insèrer"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(256, 6)
        '
        'CtxOptInsert
        '
        Me.CtxOptInsert.Name = "CtxOptInsert"
        Me.CtxOptInsert.Size = New System.Drawing.Size(256, 22)
        Me.CtxOptInsert.Text = "Options d'insertion"
        '
        'CtxOptBlocDynamic
        '
        Me.CtxOptBlocDynamic.Name = "CtxOptBlocDynamic"
        Me.CtxOptBlocDynamic.Size = New System.Drawing.Size(256, 22)
        Me.CtxOptBlocDynamic.Text = "Bloc dynamique"
        '
        'CtxReference
        '
        Me.CtxReference.Name = "CtxReference"
        Me.CtxReference.Size = New System.Drawing.Size(256, 22)
        Me.CtxReference.Text = "Référence de Symbole"
        '
        'CtxFilterRef
        '
        Me.CtxFilterRef.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxAllRef, Me.CtxNoRef, Me.CtxAsRef})
        Me.CtxFilterRef.Name = "CtxFilterRef"
        Me.CtxFilterRef.Size = New System.Drawing.Size(256, 22)
        Me.CtxFilterRef.Text = "Filtre Références"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(256, 6)
        '
        'CtxRenommer
        '
        Me.CtxRenommer.Name = "CtxRenommer"
        Me.CtxRenommer.Size = New System.Drawing.Size(256, 22)
        Me.CtxRenommer.Text = "Renommer"
        '
        'CtxSupprimer
        '
        Me.CtxSupprimer.Name = "CtxSupprimer"
        Me.CtxSupprimer.Size = New System.Drawing.Size(256, 22)
        Me.CtxSupprimer.Text = "Supprimer"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(256, 6)
        '
        'CtxExplorerWindows
        '
        Me.CtxExplorerWindows.Name = "CtxExplorerWindows"
        Me.CtxExplorerWindows.Size = New System.Drawing.Size(256, 22)
        Me.CtxExplorerWindows.Text = "Dossier > Explorer Windows"
        '
        'CtxExplorerSELREVEL
        '
        Me.CtxExplorerSELREVEL.Name = "CtxExplorerSELREVEL"
        Me.CtxExplorerSELREVEL.Size = New System.Drawing.Size(256, 22)
        Me.CtxExplorerSELREVEL.Text = "Dossier > Explorer SELREVEL"
        '
        'CtxAllRef
        '
        Me.CtxAllRef.Name = "CtxAllRef"
        Me.CtxAllRef.Size = New System.Drawing.Size(256, 22)
        Me.CtxAllRef.Text = "Tous les symboles"
        '
        'CtxNoRef
        '
        Me.CtxNoRef.Name = "CtxNoRef"
        Me.CtxNoRef.Size = New System.Drawing.Size(256, 22)
        Me.CtxNoRef.Text = "Symboles sans référence"
        '
        'CtxAsRef
        '
        Me.CtxAsRef.Name = "CtxAsRef"
        Me.CtxAsRef.Size = New System.Drawing.Size(256, 22)
        Me.CtxAsRef.Text = "Symboles avec référence"
        '
        'LblCFC
        '
        Me.LblCFC.Location = New System.Drawing.Point(6, 6)
        Me.LblCFC.Name = "LblCFC"
        Me.LblCFC.Size = New System.Drawing.Size(110, 24)
        Me.LblCFC.TabIndex = 0
        Me.LblCFC.Text = "SANITAIRE"
        '
        'BtnSS_S
        '
        Me.BtnSS_S.Tag = "SS_S"
        Me.BtnSS_S.Location = New System.Drawing.Point(120, 4)
        Me.BtnSS_S.Name = "BtnSS_S"
        Me.BtnSS_S.Size = New System.Drawing.Size(88, 26)
        Me.BtnSS_S.TabIndex = 1
        Me.BtnSS_S.Text = "Sanitaire"
        '
        'BtnSS_C
        '
        Me.BtnSS_C.Tag = "SS_C"
        Me.BtnSS_C.Location = New System.Drawing.Point(210, 4)
        Me.BtnSS_C.Name = "BtnSS_C"
        Me.BtnSS_C.Size = New System.Drawing.Size(88, 26)
        Me.BtnSS_C.TabIndex = 2
        Me.BtnSS_C.Text = "Chauffage"
        '
        'BtnSS_V
        '
        Me.BtnSS_V.Tag = "SS_V"
        Me.BtnSS_V.Location = New System.Drawing.Point(300, 4)
        Me.BtnSS_V.Name = "BtnSS_V"
        Me.BtnSS_V.Size = New System.Drawing.Size(88, 26)
        Me.BtnSS_V.TabIndex = 3
        Me.BtnSS_V.Text = "Ventilation"
        '
        'BtnSS_E
        '
        Me.BtnSS_E.Tag = "SS_E"
        Me.BtnSS_E.Location = New System.Drawing.Point(390, 4)
        Me.BtnSS_E.Name = "BtnSS_E"
        Me.BtnSS_E.Size = New System.Drawing.Size(88, 26)
        Me.BtnSS_E.TabIndex = 4
        Me.BtnSS_E.Text = "Electricité"
        '
        'BtnSS_O
        '
        Me.BtnSS_O.Tag = "SS_O"
        Me.BtnSS_O.Location = New System.Drawing.Point(480, 4)
        Me.BtnSS_O.Name = "BtnSS_O"
        Me.BtnSS_O.Size = New System.Drawing.Size(88, 26)
        Me.BtnSS_O.TabIndex = 5
        Me.BtnSS_O.Text = "Divers"
        '
        'BtnSS_T
        '
        Me.BtnSS_T.Tag = "*"
        Me.BtnSS_T.Location = New System.Drawing.Point(570, 4)
        Me.BtnSS_T.Name = "BtnSS_T"
        Me.BtnSS_T.Size = New System.Drawing.Size(88, 26)
        Me.BtnSS_T.TabIndex = 6
        Me.BtnSS_T.Text = "Tous"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 38)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(70, 20)
        Me.UltraLabel1.TabIndex = 7
        Me.UltraLabel1.Text = "Matériel :"
        '
        'LstMateriel
        '
        Me.LstMateriel.DataSource = Me.BdsMateriel
        Me.LstMateriel.DisplayMember = "Materiel"
        Me.LstMateriel.ValueMember = "Materiel"
        Me.LstMateriel.ContextMenuStrip = Me.CtxMenuMateriel
        Me.LstMateriel.Location = New System.Drawing.Point(80, 36)
        Me.LstMateriel.Name = "LstMateriel"
        Me.LstMateriel.Size = New System.Drawing.Size(220, 22)
        Me.LstMateriel.TabIndex = 8
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(306, 38)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(56, 20)
        Me.UltraLabel3.TabIndex = 9
        Me.UltraLabel3.Text = "Dossier :"
        '
        'ChpDirMateriel
        '
        Me.ChpDirMateriel.ButtonsRight.AddRange(New Infragistics.Win.UltraWinEditors.EditorButtonBase() {EditorButtonFolder, EditorButtonExplorer})
        Me.ChpDirMateriel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BdsMateriel, "FolderPath", True))
        Me.ChpDirMateriel.Location = New System.Drawing.Point(366, 36)
        Me.ChpDirMateriel.Name = "ChpDirMateriel"
        Me.ChpDirMateriel.Size = New System.Drawing.Size(300, 22)
        Me.ChpDirMateriel.TabIndex = 10
        '
        'LblUrl
        '
        Me.LblUrl.Location = New System.Drawing.Point(6, 62)
        Me.LblUrl.Name = "LblUrl"
        Me.LblUrl.Size = New System.Drawing.Size(70, 20)
        Me.LblUrl.TabIndex = 11
        Me.LblUrl.Text = "Lien :"
        '
        'LinkLabel
        '
        Me.LinkLabel.Location = New System.Drawing.Point(80, 62)
        Me.LinkLabel.Name = "LinkLabel"
        Me.LinkLabel.Size = New System.Drawing.Size(586, 20)
        Me.LinkLabel.TabIndex = 12
        '
        'GridType
        '
        Me.GridType.DataSource = Me.BdsType
        Me.GridType.ContextMenuStrip = Me.CtxMenuType
        Me.GridType.Location = New System.Drawing.Point(6, 86)
        Me.GridType.Name = "GridType"
        Me.GridType.Size = New System.Drawing.Size(200, 170)
        Me.GridType.TabIndex = 13
        '
        'GridTypeSymbole
        '
        Me.GridTypeSymbole.DataSource = Me.BdsTypeSymbole
        Me.GridTypeSymbole.ContextMenuStrip = Me.CtxMenuTypeSymbole
        Me.GridTypeSymbole.Location = New System.Drawing.Point(210, 86)
        Me.GridTypeSymbole.Name = "GridTypeSymbole"
        Me.GridTypeSymbole.Size = New System.Drawing.Size(290, 170)
        Me.GridTypeSymbole.TabIndex = 14
        '
        'lblSample1
        '
        Me.lblSample1.Location = New System.Drawing.Point(506, 86)
        Me.lblSample1.Name = "lblSample1"
        Me.lblSample1.Size = New System.Drawing.Size(160, 20)
        Me.lblSample1.TabIndex = 15
        Me.lblSample1.Text = "Aperçu"
        '
        'ImgThumbail
        '
        Me.ImgThumbail.Location = New System.Drawing.Point(506, 108)
        Me.ImgThumbail.Name = "ImgThumbail"
        Me.ImgThumbail.Size = New System.Drawing.Size(160, 118)
        Me.ImgThumbail.TabIndex = 16
        '
        'BtnVA
        '
        Me.BtnVA.Tag = CInt(MelviBex.TypeView.Front)
        Me.BtnVA.Location = New System.Drawing.Point(506, 230)
        Me.BtnVA.Name = "BtnVA"
        Me.BtnVA.Size = New System.Drawing.Size(38, 26)
        Me.BtnVA.TabIndex = 17
        Me.BtnVA.Text = "A"
        '
        'BtnVC
        '
        Me.BtnVC.Tag = CInt(MelviBex.TypeView.Side)
        Me.BtnVC.Location = New System.Drawing.Point(546, 230)
        Me.BtnVC.Name = "BtnVC"
        Me.BtnVC.Size = New System.Drawing.Size(38, 26)
        Me.BtnVC.TabIndex = 18
        Me.BtnVC.Text = "C"
        '
        'BtnVD
        '
        Me.BtnVD.Tag = CInt(MelviBex.TypeView.Top)
        Me.BtnVD.Location = New System.Drawing.Point(586, 230)
        Me.BtnVD.Name = "BtnVD"
        Me.BtnVD.Size = New System.Drawing.Size(38, 26)
        Me.BtnVD.TabIndex = 19
        Me.BtnVD.Text = "D"
        '
        'BtnVT
        '
        Me.BtnVT.Tag = CInt(MelviBex.TypeView.All)
        Me.BtnVT.Location = New System.Drawing.Point(626, 230)
        Me.BtnVT.Name = "BtnVT"
        Me.BtnVT.Size = New System.Drawing.Size(40, 26)
        Me.BtnVT.TabIndex = 20
        Me.BtnVT.Text = "T"
        '
        'ExpGrpOptFiltre
        '
        Me.ExpGrpOptFiltre.Location = New System.Drawing.Point(6, 260)
        Me.ExpGrpOptFiltre.Name = "ExpGrpOptFiltre"
        Me.ExpGrpOptFiltre.Size = New System.Drawing.Size(660, 100)
        Me.ExpGrpOptFiltre.TabIndex = 21
        Me.ExpGrpOptFiltre.Text = "Filtres"
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 19)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(654, 78)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        '
        'LblFiltre
        '
        Me.LblFiltre.Location = New System.Drawing.Point(4, 6)
        Me.LblFiltre.Name = "LblFiltre"
        Me.LblFiltre.Size = New System.Drawing.Size(60, 20)
        Me.LblFiltre.TabIndex = 0
        Me.LblFiltre.Text = "Filtre 1 :"
        '
        'ChpFiltre1
        '
        Me.ChpFiltre1.ButtonsRight.Add(EditorButtonFiltre1)
        Me.ChpFiltre1.Location = New System.Drawing.Point(66, 4)
        Me.ChpFiltre1.Name = "ChpFiltre1"
        Me.ChpFiltre1.Size = New System.Drawing.Size(160, 22)
        Me.ChpFiltre1.TabIndex = 1
        Me.ChpFiltre1.Text = "*"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(232, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Filtre 2 :"
        '
        'ChpFiltre2
        '
        Me.ChpFiltre2.ButtonsRight.Add(EditorButtonFiltre2)
        Me.ChpFiltre2.Location = New System.Drawing.Point(294, 4)
        Me.ChpFiltre2.Name = "ChpFiltre2"
        Me.ChpFiltre2.Size = New System.Drawing.Size(160, 22)
        Me.ChpFiltre2.TabIndex = 3
        Me.ChpFiltre2.Text = "*"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(460, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Filtre 3 :"
        '
        'ChpFiltre3
        '
        Me.ChpFiltre3.ButtonsRight.Add(EditorButtonFiltre3)
        Me.ChpFiltre3.Location = New System.Drawing.Point(522, 4)
        Me.ChpFiltre3.Name = "ChpFiltre3"
        Me.ChpFiltre3.Size = New System.Drawing.Size(128, 22)
        Me.ChpFiltre3.TabIndex = 5
        Me.ChpFiltre3.Text = "*"
        '
        'OptGetRef
        '
        Me.OptGetRef.Checked = True
        Me.OptGetRef.Location = New System.Drawing.Point(4, 36)
        Me.OptGetRef.Name = "OptGetRef"
        Me.OptGetRef.Size = New System.Drawing.Size(180, 22)
        Me.OptGetRef.TabIndex = 6
        Me.OptGetRef.Text = "Références chantier"
        '
        'BtnAdvanceFiltre
        '
        Me.BtnAdvanceFiltre.Location = New System.Drawing.Point(300, 34)
        Me.BtnAdvanceFiltre.Name = "BtnAdvanceFiltre"
        Me.BtnAdvanceFiltre.Size = New System.Drawing.Size(170, 26)
        Me.BtnAdvanceFiltre.TabIndex = 7
        Me.BtnAdvanceFiltre.Text = "Filtre avancé..."
        '
        'BtnRazFiltre
        '
        Me.BtnRazFiltre.Location = New System.Drawing.Point(480, 34)
        Me.BtnRazFiltre.Name = "BtnRazFiltre"
        Me.BtnRazFiltre.Size = New System.Drawing.Size(170, 26)
        Me.BtnRazFiltre.TabIndex = 8
        Me.BtnRazFiltre.Text = "Effacer les filtres"
        '
        'ExpGrpOptInsert
        '
        Me.ExpGrpOptInsert.Location = New System.Drawing.Point(6, 364)
        Me.ExpGrpOptInsert.Name = "ExpGrpOptInsert"
        Me.ExpGrpOptInsert.Size = New System.Drawing.Size(660, 100)
        Me.ExpGrpOptInsert.TabIndex = 22
        Me.ExpGrpOptInsert.Text = "Options d'insertion"
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(3, 19)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(654, 78)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        '
        'CkInsToLayer
        '
        Me.CkInsToLayer.Location = New System.Drawing.Point(4, 4)
        Me.CkInsToLayer.Name = "CkInsToLayer"
        Me.CkInsToLayer.Size = New System.Drawing.Size(140, 22)
        Me.CkInsToLayer.TabIndex = 0
        Me.CkInsToLayer.Text = "Insérer sur calque"
        '
        'CkInsItemUse
        '
        Me.CkInsItemUse.Location = New System.Drawing.Point(150, 4)
        Me.CkInsItemUse.Name = "CkInsItemUse"
        Me.CkInsItemUse.Size = New System.Drawing.Size(100, 22)
        Me.CkInsItemUse.TabIndex = 1
        Me.CkInsItemUse.Text = "Alias CadNorm"
        '
        'CbInsItemName
        '
        Me.CbInsItemName.ButtonsRight.Add(EditorButtonInsItem)
        Me.CbInsItemName.Location = New System.Drawing.Point(256, 4)
        Me.CbInsItemName.Name = "CbInsItemName"
        Me.CbInsItemName.Size = New System.Drawing.Size(200, 22)
        Me.CbInsItemName.TabIndex = 2
        '
        'ChpInsLayerName
        '
        Me.ChpInsLayerName.ReadOnly = True
        Me.ChpInsLayerName.Location = New System.Drawing.Point(462, 4)
        Me.ChpInsLayerName.Name = "ChpInsLayerName"
        Me.ChpInsLayerName.Size = New System.Drawing.Size(188, 22)
        Me.ChpInsLayerName.TabIndex = 3
        '
        'OptRedefinir
        '
        Me.OptRedefinir.Location = New System.Drawing.Point(4, 34)
        Me.OptRedefinir.Name = "OptRedefinir"
        Me.OptRedefinir.Size = New System.Drawing.Size(180, 22)
        Me.OptRedefinir.TabIndex = 4
        Me.OptRedefinir.Text = "Redéfinir le bloc"
        '
        'CkDynamic
        '
        Me.CkDynamic.Location = New System.Drawing.Point(190, 34)
        Me.CkDynamic.Name = "CkDynamic"
        Me.CkDynamic.Size = New System.Drawing.Size(120, 22)
        Me.CkDynamic.TabIndex = 5
        Me.CkDynamic.Text = "Bloc dynamique"
        '
        'GridFiles
        '
        Me.GridFiles.DataSource = Me.BdsListInsert
        Me.GridFiles.ContextMenuStrip = Me.CtxMenuListFiles
        Me.GridFiles.AllowDrop = True
        Me.GridFiles.Location = New System.Drawing.Point(6, 468)
        Me.GridFiles.Name = "GridFiles"
        Me.GridFiles.Size = New System.Drawing.Size(420, 150)
        Me.GridFiles.TabIndex = 23
        '
        'LblDésignation
        '
        Me.LblDésignation.Multiline = True
        Me.LblDésignation.ReadOnly = True
        Me.LblDésignation.ButtonsRight.Add(EditorButtonDesignation)
        Me.LblDésignation.Location = New System.Drawing.Point(430, 468)
        Me.LblDésignation.Name = "LblDésignation"
        Me.LblDésignation.Size = New System.Drawing.Size(236, 80)
        Me.LblDésignation.TabIndex = 24
        '
        'BtnInsertSym
        '
        Me.BtnInsertSym.Location = New System.Drawing.Point(430, 552)
        Me.BtnInsertSym.Name = "BtnInsertSym"
        Me.BtnInsertSym.Size = New System.Drawing.Size(76, 26)
        Me.BtnInsertSym.TabIndex = 25
        Me.BtnInsertSym.Text = "Insérer"
        '
        'BtnSouder
        '
        Me.BtnSouder.Location = New System.Drawing.Point(510, 552)
        Me.BtnSouder.Name = "BtnSouder"
        Me.BtnSouder.Size = New System.Drawing.Size(76, 26)
        Me.BtnSouder.TabIndex = 26
        Me.BtnSouder.Text = "Souder"
        '
        'BtnOpenDwg
        '
        Me.BtnOpenDwg.Location = New System.Drawing.Point(590, 552)
        Me.BtnOpenDwg.Name = "BtnOpenDwg"
        Me.BtnOpenDwg.Size = New System.Drawing.Size(76, 26)
        Me.BtnOpenDwg.TabIndex = 27
        Me.BtnOpenDwg.Text = "Ouvrir"
        '
        'BtnReference
        '
        Me.BtnReference.Location = New System.Drawing.Point(430, 582)
        Me.BtnReference.Name = "BtnReference"
        Me.BtnReference.Size = New System.Drawing.Size(76, 26)
        Me.BtnReference.TabIndex = 28
        Me.BtnReference.Text = "Références"
        '
        'BtnActualise
        '
        Me.BtnActualise.Location = New System.Drawing.Point(510, 582)
        Me.BtnActualise.Name = "BtnActualise"
        Me.BtnActualise.Size = New System.Drawing.Size(76, 26)
        Me.BtnActualise.TabIndex = 29
        Me.BtnActualise.Text = "Actualise"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(590, 582)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(76, 26)
        Me.BtnSave.TabIndex = 30
        Me.BtnSave.Text = "Enregistrer"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(590, 612)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(76, 26)
        Me.BtnClose.TabIndex = 31
        Me.BtnClose.Text = "Fermer"
        '
        'GrpSelectDir
        '
        Me.GrpSelectDir.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpSelectDir.Location = New System.Drawing.Point(0, 0)
        Me.GrpSelectDir.Name = "GrpSelectDir"
        Me.GrpSelectDir.Size = New System.Drawing.Size(672, 60)
        Me.GrpSelectDir.TabIndex = 0
        Me.GrpSelectDir.Text = "Dossier"
        '
        'LblFolderPath
        '
        Me.LblFolderPath.Location = New System.Drawing.Point(6, 22)
        Me.LblFolderPath.Name = "LblFolderPath"
        Me.LblFolderPath.Size = New System.Drawing.Size(60, 20)
        Me.LblFolderPath.TabIndex = 0
        Me.LblFolderPath.Text = "Chemin :"
        '
        'LstFolderPath
        '
        Me.LstFolderPath.Location = New System.Drawing.Point(70, 20)
        Me.LstFolderPath.Name = "LstFolderPath"
        Me.LstFolderPath.Size = New System.Drawing.Size(420, 22)
        Me.LstFolderPath.TabIndex = 1
        '
        'BtnOpenFolderPath
        '
        Me.BtnOpenFolderPath.Location = New System.Drawing.Point(494, 18)
        Me.BtnOpenFolderPath.Name = "BtnOpenFolderPath"
        Me.BtnOpenFolderPath.Size = New System.Drawing.Size(30, 26)
        Me.BtnOpenFolderPath.TabIndex = 2
        Me.BtnOpenFolderPath.Text = "..."
        '
        'OptFolderPathSELREVEL
        '
        Me.OptFolderPathSELREVEL.Location = New System.Drawing.Point(530, 20)
        Me.OptFolderPathSELREVEL.Name = "OptFolderPathSELREVEL"
        Me.OptFolderPathSELREVEL.Size = New System.Drawing.Size(136, 22)
        Me.OptFolderPathSELREVEL.TabIndex = 3
        Me.OptFolderPathSELREVEL.Text = "Dossier SELREVEL"
        '
        'UltraTabPageControl2_Fill_Panel
        '
        Me.UltraTabPageControl2_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabPageControl2_Fill_Panel.Location = New System.Drawing.Point(0, 60)
        Me.UltraTabPageControl2_Fill_Panel.Name = "UltraTabPageControl2_Fill_Panel"
        Me.UltraTabPageControl2_Fill_Panel.Size = New System.Drawing.Size(672, 560)
        Me.UltraTabPageControl2_Fill_Panel.TabIndex = 1
        '
        'ChpFiltre
        '
        Me.ChpFiltre.Location = New System.Drawing.Point(6, 4)
        Me.ChpFiltre.Name = "ChpFiltre"
        Me.ChpFiltre.Size = New System.Drawing.Size(160, 22)
        Me.ChpFiltre.TabIndex = 0
        Me.ChpFiltre.Text = "*.dwg"
        Me.ChpFiltre.Tag = "*.dwg"
        '
        'LvwFiles
        '
        Me.LvwFiles.MainColumn.Text = "Nom"
        Me.LvwFiles.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Taille"), New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Type"), New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Modifié"), New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Version")})
        Me.LvwFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LvwFiles.Location = New System.Drawing.Point(6, 30)
        Me.LvwFiles.Name = "LvwFiles"
        Me.LvwFiles.Size = New System.Drawing.Size(460, 420)
        Me.LvwFiles.TabIndex = 1
        '
        'DwgPreview
        '
        Me.DwgPreview.Location = New System.Drawing.Point(472, 30)
        Me.DwgPreview.Name = "DwgPreview"
        Me.DwgPreview.Size = New System.Drawing.Size(194, 194)
        Me.DwgPreview.TabIndex = 2
        '
        'PreviewStatus
        '
        Me.PreviewStatus.Location = New System.Drawing.Point(472, 228)
        Me.PreviewStatus.Name = "PreviewStatus"
        Me.PreviewStatus.Size = New System.Drawing.Size(194, 20)
        Me.PreviewStatus.TabIndex = 3
        '
        'ChpHldString
        '
        Me.ChpHldString.Location = New System.Drawing.Point(472, 260)
        Me.ChpHldString.Name = "ChpHldString"
        Me.ChpHldString.Size = New System.Drawing.Size(194, 22)
        Me.ChpHldString.TabIndex = 4
        '
        'ChpNewString
        '
        Me.ChpNewString.Location = New System.Drawing.Point(472, 286)
        Me.ChpNewString.Name = "ChpNewString"
        Me.ChpNewString.Size = New System.Drawing.Size(194, 22)
        Me.ChpNewString.TabIndex = 5
        '
        'BtnReplace
        '
        Me.BtnReplace.Enabled = False
        Me.BtnReplace.Location = New System.Drawing.Point(472, 312)
        Me.BtnReplace.Name = "BtnReplace"
        Me.BtnReplace.Size = New System.Drawing.Size(94, 26)
        Me.BtnReplace.TabIndex = 6
        Me.BtnReplace.Text = "Remplacer"
        '
        'BtnStopRename
        '
        Me.BtnStopRename.Location = New System.Drawing.Point(572, 312)
        Me.BtnStopRename.Name = "BtnStopRename"
        Me.BtnStopRename.Size = New System.Drawing.Size(94, 26)
        Me.BtnStopRename.TabIndex = 7
        Me.BtnStopRename.Text = "Arrêter"
        '
        'PbRename
        '
        Me.PbRename.Location = New System.Drawing.Point(472, 342)
        Me.PbRename.Name = "PbRename"
        Me.PbRename.Size = New System.Drawing.Size(194, 20)
        Me.PbRename.TabIndex = 8
        '
        'GrpOptDivers
        '
        Me.GrpOptDivers.Location = New System.Drawing.Point(6, 6)
        Me.GrpOptDivers.Name = "GrpOptDivers"
        Me.GrpOptDivers.Size = New System.Drawing.Size(660, 80)
        Me.GrpOptDivers.TabIndex = 0
        Me.GrpOptDivers.Text = "Divers"
        '
        'CkHideNoSymbole
        '
        Me.CkHideNoSymbole.Location = New System.Drawing.Point(10, 22)
        Me.CkHideNoSymbole.Name = "CkHideNoSymbole"
        Me.CkHideNoSymbole.Size = New System.Drawing.Size(320, 22)
        Me.CkHideNoSymbole.TabIndex = 0
        Me.CkHideNoSymbole.Text = "Masquer les matériels sans symboles"
        '
        'CkCtrlDatas
        '
        Me.CkCtrlDatas.Location = New System.Drawing.Point(10, 48)
        Me.CkCtrlDatas.Name = "CkCtrlDatas"
        Me.CkCtrlDatas.Size = New System.Drawing.Size(320, 22)
        Me.CkCtrlDatas.TabIndex = 1
        Me.CkCtrlDatas.Text = "Contrôler les données au chargement"
        '
        'GrpOptInsert
        '
        Me.GrpOptInsert.Location = New System.Drawing.Point(6, 92)
        Me.GrpOptInsert.Name = "GrpOptInsert"
        Me.GrpOptInsert.Size = New System.Drawing.Size(660, 56)
        Me.GrpOptInsert.TabIndex = 1
        Me.GrpOptInsert.Text = "Insertion"
        '
        'CkEnabledPositionZ
        '
        Me.CkEnabledPositionZ.Location = New System.Drawing.Point(10, 22)
        Me.CkEnabledPositionZ.Name = "CkEnabledPositionZ"
        Me.CkEnabledPositionZ.Size = New System.Drawing.Size(320, 22)
        Me.CkEnabledPositionZ.TabIndex = 0
        Me.CkEnabledPositionZ.Text = "Position Z active"
        '
        'GrpDatas
        '
        Me.GrpDatas.Location = New System.Drawing.Point(6, 154)
        Me.GrpDatas.Name = "GrpDatas"
        Me.GrpDatas.Size = New System.Drawing.Size(660, 56)
        Me.GrpDatas.TabIndex = 2
        Me.GrpDatas.Text = "Données"
        '
        'BtnCtrlDatas
        '
        Me.BtnCtrlDatas.Location = New System.Drawing.Point(10, 20)
        Me.BtnCtrlDatas.Name = "BtnCtrlDatas"
        Me.BtnCtrlDatas.Size = New System.Drawing.Size(200, 26)
        Me.BtnCtrlDatas.TabIndex = 0
        Me.BtnCtrlDatas.Text = "Contrôler les données"
        Me.UltraTabPageControl1.Controls.Add(Me.LblCFC)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSS_S)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSS_C)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSS_V)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSS_E)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSS_O)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSS_T)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl1.Controls.Add(Me.LstMateriel)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpDirMateriel)
        Me.UltraTabPageControl1.Controls.Add(Me.LblUrl)
        Me.UltraTabPageControl1.Controls.Add(Me.LinkLabel)
        Me.UltraTabPageControl1.Controls.Add(Me.GridType)
        Me.UltraTabPageControl1.Controls.Add(Me.GridTypeSymbole)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSample1)
        Me.UltraTabPageControl1.Controls.Add(Me.ImgThumbail)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnVA)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnVC)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnVD)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnVT)
        Me.UltraTabPageControl1.Controls.Add(Me.ExpGrpOptFiltre)
        Me.UltraTabPageControl1.Controls.Add(Me.ExpGrpOptInsert)
        Me.UltraTabPageControl1.Controls.Add(Me.GridFiles)
        Me.UltraTabPageControl1.Controls.Add(Me.LblDésignation)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnInsertSym)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSouder)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnOpenDwg)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnReference)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnActualise)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSave)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnClose)
        Me.ExpGrpOptFiltre.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.LblFiltre)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.ChpFiltre1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.ChpFiltre2)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label2)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.ChpFiltre3)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.OptGetRef)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.BtnAdvanceFiltre)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.BtnRazFiltre)
        Me.ExpGrpOptInsert.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.CkInsToLayer)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.CkInsItemUse)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.CbInsItemName)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpInsLayerName)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.OptRedefinir)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.CkDynamic)
        Me.UltraTabPageControl2.Controls.Add(Me.GrpSelectDir)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraTabPageControl2_Fill_Panel)
        Me.GrpSelectDir.Controls.Add(Me.LblFolderPath)
        Me.GrpSelectDir.Controls.Add(Me.LstFolderPath)
        Me.GrpSelectDir.Controls.Add(Me.BtnOpenFolderPath)
        Me.GrpSelectDir.Controls.Add(Me.OptFolderPathSELREVEL)
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.ChpFiltre)
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.LvwFiles)
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.DwgPreview)
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.PreviewStatus)
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.ChpHldString)
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.ChpNewString)
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.BtnReplace)
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.BtnStopRename)
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.PbRename)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpOptDivers)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpOptInsert)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpDatas)
        Me.GrpOptDivers.Controls.Add(Me.CkHideNoSymbole)
        Me.GrpOptDivers.Controls.Add(Me.CkCtrlDatas)
        Me.GrpOptInsert.Controls.Add(Me.CkEnabledPositionZ)
        Me.GrpDatas.Controls.Add(Me.BtnCtrlDatas)
        '
        'UltraTabPageControl1 (Symboles)
        '
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(676, 646)
        '
        'UltraTabPageControl2 (Dossiers)
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(676, 646)
        '
        'UltraTabPageControl3 (Options)
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(676, 646)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(676, 646)
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Controls.Add(Me.UltraTabPageControl3)
        Me.Tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab.Location = New System.Drawing.Point(0, 0)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(680, 672)
        Me.Tab.TabIndex = 0
        UltraTab1.Key = "Symboles"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Symboles"
        UltraTab2.Key = "Dossiers"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Dossiers"
        UltraTab3.Key = "Options"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Options"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        '
        'CFInsertSym_Fill_Panel
        '
        Me.CFInsertSym_Fill_Panel.Controls.Add(Me.Tab)
        Me.CFInsertSym_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CFInsertSym_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.CFInsertSym_Fill_Panel.Name = "CFInsertSym_Fill_Panel"
        Me.CFInsertSym_Fill_Panel.Size = New System.Drawing.Size(684, 676)
        Me.CFInsertSym_Fill_Panel.TabIndex = 0
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'CFInsertSym
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 700)
        Me.Controls.Add(Me.CFInsertSym_Fill_Panel)
        Me.Controls.Add(Me._CFInsertSym_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._CFInsertSym_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._CFInsertSym_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._CFInsertSym_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me.StatusBar)
        Me.MinimumSize = New System.Drawing.Size(700, 740)
        Me.Name = "CFInsertSym"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestionnaire de Symboles"
        Me.CtxMenuMateriel.ResumeLayout(False)
        Me.CtxMenuType.ResumeLayout(False)
        Me.CtxMenuTypeSymbole.ResumeLayout(False)
        Me.CtxMenuListFiles.ResumeLayout(False)
        CType(Me.Ds_Pinsert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_CadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolbarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.Tab.ResumeLayout(False)
        Me.CFInsertSym_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
