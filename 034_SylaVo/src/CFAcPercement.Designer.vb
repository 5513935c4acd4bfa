Partial Class CFAcPercement
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur de 0 à 90 ( 0 Entièrement opaque (non transparent))", Infragistics.Win.ToolTipImage.[Default], "Transparence :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Transparence", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem25 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem26 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem27 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem28 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem29 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem30 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem31 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem32 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem33 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem34 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem35 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem36 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeurs par défaut", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Actualise les listes Calques/CadNorm", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer la Transparence aux références de blocs SSPERDYN_H et SSPERDYN_V", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur de 0 à 90 ( 0 Entièrement opaque (non transparent))", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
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
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcPercement))
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpOptType_H = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptTypeSIA_H = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpOptType_V = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptTypeSIA_V = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.TabPagePercement = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LkURL = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.TabType = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.GrpApparence = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpTransparencyCurrent = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.TrbTransparencyCurrent = New Infragistics.Win.UltraWinEditors.UltraTrackBar()
        Me.ChpPrefixRefSol = New GaldaNex.TextBoxPlus()
        Me.CbTMStyle = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChpRefSolText = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbGenre = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChpGenreDim = New GaldaNex.TextBoxPlus()
        Me.LblGenre = New Infragistics.Win.Misc.UltraLabel()
        Me.OptColor = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpRefSolValue = New GaldaNex.TextBoxPlus()
        Me.LblReference = New Infragistics.Win.Misc.UltraLabel()
        Me.OptSIA = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpOptPointBase = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpZ = New GaldaNex.TextBoxPlus()
        Me.LblZ = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpY = New GaldaNex.TextBoxPlus()
        Me.LblY = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpX = New GaldaNex.TextBoxPlus()
        Me.LblX = New Infragistics.Win.Misc.UltraLabel()
        Me.OptInsBase = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnPickPointBase = New Infragistics.Win.Misc.UltraButton()
        Me.GrpRectangle = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CbPbox = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptCombiné = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnPickHauteur = New Infragistics.Win.Misc.UltraButton()
        Me.ChpHauteur = New GaldaNex.TextBoxPlus()
        Me.LblHauteur = New Infragistics.Win.Misc.UltraLabel()
        Me.OptCE = New System.Windows.Forms.RadioButton()
        Me.OptMD = New System.Windows.Forms.RadioButton()
        Me.DrawPanel = New System.Windows.Forms.Panel()
        Me.OptBG = New System.Windows.Forms.RadioButton()
        Me.OptBD = New System.Windows.Forms.RadioButton()
        Me.OptHD = New System.Windows.Forms.RadioButton()
        Me.OptHG = New System.Windows.Forms.RadioButton()
        Me.BtnFenêtre = New Infragistics.Win.Misc.UltraButton()
        Me.OptMG = New System.Windows.Forms.RadioButton()
        Me.OptMB = New System.Windows.Forms.RadioButton()
        Me.OptMH = New System.Windows.Forms.RadioButton()
        Me.BtnPickLargeur = New Infragistics.Win.Misc.UltraButton()
        Me.ChpLargeur = New GaldaNex.TextBoxPlus()
        Me.LblLargeur = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnPickLongueur = New Infragistics.Win.Misc.UltraButton()
        Me.ChpLongueur = New GaldaNex.TextBoxPlus()
        Me.LblLongueur = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPanel = New Infragistics.Win.Misc.UltraLabel()
        Me.TabPageOptions = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpLayersList = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnLayersListDefaut = New Infragistics.Win.Misc.UltraButton()
        Me.BtnLayerListRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.GrpTransparency = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnSetTransparency = New Infragistics.Win.Misc.UltraButton()
        Me.TrbTransparencyDefault = New Infragistics.Win.UltraWinEditors.UltraTrackBar()
        Me.ChpTransparencyDefault = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.GrpOptLayers = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptSetColor = New System.Windows.Forms.CheckBox()
        Me.OptUseCadNorm = New System.Windows.Forms.CheckBox()
        Me.OptHVLayers = New System.Windows.Forms.CheckBox()
        Me.GrpLayers_V = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblColorCot_V = New System.Windows.Forms.Label()
        Me.LblColorEti_V = New System.Windows.Forms.Label()
        Me.LblColorPer_V = New System.Windows.Forms.Label()
        Me.LblLayerCot_V = New System.Windows.Forms.Label()
        Me.LstLayerCot_V = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblLayerEti_V = New System.Windows.Forms.Label()
        Me.LstLayerEti_V = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblLayerPer_V = New System.Windows.Forms.Label()
        Me.LstLayerPer_V = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.GrpDossier = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDirPercement = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpFilePercement = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblFilePercement = New System.Windows.Forms.Label()
        Me.BtnFilePercement = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDirPercement = New Infragistics.Win.Misc.UltraButton()
        Me.LblDirPercement = New System.Windows.Forms.Label()
        Me.GrpLayers_H = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblColorCot_H = New System.Windows.Forms.Label()
        Me.LblColorEti_H = New System.Windows.Forms.Label()
        Me.LblColorPer_H = New System.Windows.Forms.Label()
        Me.LblLayerCot_H = New System.Windows.Forms.Label()
        Me.LstLayerCot_H = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblLayerEti_H = New System.Windows.Forms.Label()
        Me.LstLayerEti_H = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptInsLayerEti = New System.Windows.Forms.CheckBox()
        Me.LblLayerPer_H = New System.Windows.Forms.Label()
        Me.LstLayerPer_H = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptInsLayerPer = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpOpt_Eti_V = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnMajEti_V = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquerEti_V = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOpenFile_Eti_V = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOpenFolder_Eti_V = New Infragistics.Win.Misc.UltraButton()
        Me.PbxDwg_Eti_V = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.ChpEtiquette_Eti_V = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnFileDialogue_Eti_V = New Infragistics.Win.Misc.UltraButton()
        Me.GrpOptInsertEti = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptInsEtiquette = New System.Windows.Forms.CheckBox()
        Me.GrpOpt_Eti_H = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnMajEti_H = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquerEti_H = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOpenFile_Eti_H = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOpenFolder_Eti_H = New Infragistics.Win.Misc.UltraButton()
        Me.PbxDwg_Eti_H = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.ChpEtiquette_Eti_H = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnFileDialogue_Eti_H = New Infragistics.Win.Misc.UltraButton()
        Me.GrpEtiDivers = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpEtiDoglegLength = New GaldaNex.TextBoxPlus()
        Me.LblEtiDoglegLength = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpEtiBreakSize = New GaldaNex.TextBoxPlus()
        Me.LblEtiBreakSize = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpEtiArrowSize = New GaldaNex.TextBoxPlus()
        Me.ChpEtiScale = New GaldaNex.TextBoxPlus()
        Me.LblEtiArrowSize = New Infragistics.Win.Misc.UltraLabel()
        Me.LblEtiScale = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ImgPBOX = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.TrbTransparency = New Infragistics.Win.UltraWinEditors.UltraTrackBar()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpOptType_H, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptType_H.SuspendLayout()
        CType(Me.OptTypeSIA_H, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.GrpOptType_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptType_V.SuspendLayout()
        CType(Me.OptTypeSIA_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePercement.SuspendLayout()
        CType(Me.TabType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabType.SuspendLayout()
        CType(Me.GrpApparence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpApparence.SuspendLayout()
        CType(Me.ChpTransparencyCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrbTransparencyCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbTMStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpRefSolText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbGenre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptSIA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptPointBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptPointBase.SuspendLayout()
        CType(Me.OptInsBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpRectangle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpRectangle.SuspendLayout()
        CType(Me.CbPbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptCombiné, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOptions.SuspendLayout()
        CType(Me.GrpLayersList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLayersList.SuspendLayout()
        CType(Me.GrpTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTransparency.SuspendLayout()
        CType(Me.TrbTransparencyDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpTransparencyDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptLayers.SuspendLayout()
        CType(Me.GrpLayers_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLayers_V.SuspendLayout()
        CType(Me.LstLayerCot_V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLayerEti_V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLayerPer_V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDossier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDossier.SuspendLayout()
        CType(Me.ChpDirPercement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFilePercement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpLayers_H, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLayers_H.SuspendLayout()
        CType(Me.LstLayerCot_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLayerEti_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLayerPer_H, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.GrpOpt_Eti_V, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOpt_Eti_V.SuspendLayout()
        CType(Me.ChpEtiquette_Eti_V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptInsertEti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptInsertEti.SuspendLayout()
        CType(Me.GrpOpt_Eti_H, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOpt_Eti_H.SuspendLayout()
        CType(Me.ChpEtiquette_Eti_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpEtiDivers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpEtiDivers.SuspendLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        CType(Me.TrbTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpOptType_H)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(230, 254)
        '
        'GrpOptType_H
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptType_H.ContentAreaAppearance = Appearance1
        Me.GrpOptType_H.Controls.Add(Me.OptTypeSIA_H)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpOptType_H.HeaderAppearance = Appearance2
        Me.GrpOptType_H.Location = New System.Drawing.Point(5, 5)
        Me.GrpOptType_H.Name = "GrpOptType_H"
        Me.GrpOptType_H.Size = New System.Drawing.Size(221, 242)
        Me.GrpOptType_H.TabIndex = 2
        Me.GrpOptType_H.Text = "Type dans ouvrage Horizontal"
        Me.GrpOptType_H.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptTypeSIA_H
        '
        Me.OptTypeSIA_H.BackColor = System.Drawing.Color.Transparent
        Me.OptTypeSIA_H.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptTypeSIA_H.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        ValueListItem1.DataValue = "OD"
        ValueListItem1.DisplayText = "Orifice Dalle (OD)"
        ValueListItem2.DataValue = "OS"
        ValueListItem2.DisplayText = "Orifice dans Sol (OS)"
        ValueListItem3.DataValue = "OF"
        ValueListItem3.DisplayText = "Orifice dans Fondation (OF)"
        ValueListItem4.DataValue = "ED"
        ValueListItem4.DisplayText = "Entaille Dalle (ED)"
        ValueListItem5.DataValue = "ES"
        ValueListItem5.DisplayText = "Entaille Sol (ES)"
        ValueListItem6.DataValue = "EF"
        ValueListItem6.DisplayText = "Entaille Fondation (EF)"
        ValueListItem7.DataValue = "TD"
        ValueListItem7.DisplayText = "Tube-manchon Dalle (TD)"
        ValueListItem8.DataValue = "TS"
        ValueListItem8.DisplayText = "Tube-manchon Sol (TS)"
        ValueListItem9.DataValue = "TF"
        ValueListItem9.DisplayText = "Tube-manchon Fondation (TF)"
        ValueListItem10.DataValue = "PBOX_H"
        ValueListItem10.DisplayText = "PBOX"
        Me.OptTypeSIA_H.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10})
        Me.OptTypeSIA_H.ItemSpacingVertical = 5
        Me.OptTypeSIA_H.Location = New System.Drawing.Point(10, 25)
        Me.OptTypeSIA_H.Name = "OptTypeSIA_H"
        Me.OptTypeSIA_H.Size = New System.Drawing.Size(206, 192)
        Me.OptTypeSIA_H.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.GrpOptType_V)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(230, 254)
        '
        'GrpOptType_V
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptType_V.ContentAreaAppearance = Appearance3
        Me.GrpOptType_V.Controls.Add(Me.OptTypeSIA_V)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpOptType_V.HeaderAppearance = Appearance4
        Me.GrpOptType_V.Location = New System.Drawing.Point(5, 5)
        Me.GrpOptType_V.Name = "GrpOptType_V"
        Me.GrpOptType_V.Size = New System.Drawing.Size(221, 242)
        Me.GrpOptType_V.TabIndex = 3
        Me.GrpOptType_V.Text = "Type dans ouvrage Vertical"
        Me.GrpOptType_V.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptTypeSIA_V
        '
        Me.OptTypeSIA_V.BackColor = System.Drawing.Color.Transparent
        Me.OptTypeSIA_V.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptTypeSIA_V.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        ValueListItem11.DataValue = "OP"
        ValueListItem11.DisplayText = "Orifice Parois (OP)"
        ValueListItem12.DataValue = "EP"
        ValueListItem12.DisplayText = "Entaille Parois (EP)"
        ValueListItem13.DataValue = "TP"
        ValueListItem13.DisplayText = "Tube-manchon Parois (TP)"
        ValueListItem14.DataValue = "PBOX_V"
        ValueListItem14.DisplayText = "PBOX"
        Me.OptTypeSIA_V.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14})
        Me.OptTypeSIA_V.ItemSpacingVertical = 5
        Me.OptTypeSIA_V.Location = New System.Drawing.Point(10, 25)
        Me.OptTypeSIA_V.Name = "OptTypeSIA_V"
        Me.OptTypeSIA_V.Size = New System.Drawing.Size(206, 78)
        Me.OptTypeSIA_V.TabIndex = 0
        '
        'TabPagePercement
        '
        Me.TabPagePercement.Controls.Add(Me.LkURL)
        Me.TabPagePercement.Controls.Add(Me.TabType)
        Me.TabPagePercement.Controls.Add(Me.GrpApparence)
        Me.TabPagePercement.Controls.Add(Me.GrpOptPointBase)
        Me.TabPagePercement.Controls.Add(Me.GrpRectangle)
        Me.TabPagePercement.Location = New System.Drawing.Point(-10000, -10000)
        Me.TabPagePercement.Name = "TabPagePercement"
        Me.TabPagePercement.Size = New System.Drawing.Size(656, 484)
        '
        'LkURL
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.LkURL.ActiveLinkAppearance = Appearance5
        Me.LkURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextVAlignAsString = "Middle"
        Me.LkURL.Appearance = Appearance6
        Me.LkURL.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.LkURL.LinkAppearance = Appearance7
        Me.LkURL.Location = New System.Drawing.Point(417, 291)
        Me.LkURL.Name = "LkURL"
        Me.LkURL.ShowTitleToolTips = False
        Me.LkURL.Size = New System.Drawing.Size(232, 21)
        Me.LkURL.TabIndex = 29
        Me.LkURL.TabStop = True
        Me.LkURL.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.URL
        Me.LkURL.Value = "http://www.pc-tech.ch/produits_p_box.php"
        '
        'TabType
        '
        Me.TabType.BackColorInternal = System.Drawing.Color.Transparent
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.TabType.ClientAreaAppearance = Appearance8
        Me.TabType.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TabType.Controls.Add(Me.UltraTabPageControl1)
        Me.TabType.Controls.Add(Me.UltraTabPageControl2)
        Me.TabType.Location = New System.Drawing.Point(417, 5)
        Me.TabType.Name = "TabType"
        Me.TabType.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TabType.Size = New System.Drawing.Size(234, 280)
        Me.TabType.TabIndex = 4
        UltraTab1.Key = "Horizontal"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Horizontal"
        UltraTab1.ToolTipText = "Percement dans un ouvrage Horizontal"
        UltraTab2.Key = "Vertical"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Vertical"
        UltraTab2.ToolTipText = "Percement dans un ouvrage Vertical"
        Me.TabType.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.TabType.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(230, 254)
        '
        'GrpApparence
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.GrpApparence.ContentAreaAppearance = Appearance9
        Me.GrpApparence.Controls.Add(Me.ChpTransparencyCurrent)
        Me.GrpApparence.Controls.Add(Me.TrbTransparencyCurrent)
        Me.GrpApparence.Controls.Add(Me.ChpPrefixRefSol)
        Me.GrpApparence.Controls.Add(Me.CbTMStyle)
        Me.GrpApparence.Controls.Add(Me.ChpRefSolText)
        Me.GrpApparence.Controls.Add(Me.CbGenre)
        Me.GrpApparence.Controls.Add(Me.ChpGenreDim)
        Me.GrpApparence.Controls.Add(Me.LblGenre)
        Me.GrpApparence.Controls.Add(Me.OptColor)
        Me.GrpApparence.Controls.Add(Me.ChpRefSolValue)
        Me.GrpApparence.Controls.Add(Me.LblReference)
        Me.GrpApparence.Controls.Add(Me.OptSIA)
        Appearance10.BackColor = System.Drawing.Color.Silver
        Appearance10.BackColor2 = System.Drawing.Color.Gray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpApparence.HeaderAppearance = Appearance10
        Me.GrpApparence.Location = New System.Drawing.Point(192, 318)
        Me.GrpApparence.Name = "GrpApparence"
        Me.GrpApparence.Size = New System.Drawing.Size(459, 160)
        Me.GrpApparence.TabIndex = 3
        Me.GrpApparence.Text = "Apparence"
        Me.GrpApparence.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpTransparencyCurrent
        '
        Me.ChpTransparencyCurrent.Location = New System.Drawing.Point(393, 28)
        Me.ChpTransparencyCurrent.MaxValue = 90
        Me.ChpTransparencyCurrent.MinValue = 0
        Me.ChpTransparencyCurrent.Name = "ChpTransparencyCurrent"
        Me.ChpTransparencyCurrent.NullText = "50"
        Me.ChpTransparencyCurrent.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpTransparencyCurrent.Size = New System.Drawing.Size(60, 21)
        Me.ChpTransparencyCurrent.TabIndex = 13
        UltraToolTipInfo1.ToolTipText = "Valeur de 0 à 90 ( 0 Entièrement opaque (non transparent))"
        UltraToolTipInfo1.ToolTipTitle = "Transparence :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpTransparencyCurrent, UltraToolTipInfo1)
        Me.ChpTransparencyCurrent.Value = 50
        '
        'TrbTransparencyCurrent
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.TrbTransparencyCurrent.Appearance = Appearance11
        Me.TrbTransparencyCurrent.BackColor = System.Drawing.Color.Transparent
        Me.TrbTransparencyCurrent.BackColorInternal = System.Drawing.Color.Transparent
        Me.TrbTransparencyCurrent.LargeChange = 10
        Me.TrbTransparencyCurrent.Location = New System.Drawing.Point(268, 26)
        Me.TrbTransparencyCurrent.MaxValue = 90
        Me.TrbTransparencyCurrent.Name = "TrbTransparencyCurrent"
        Me.TrbTransparencyCurrent.Size = New System.Drawing.Size(119, 23)
        Me.TrbTransparencyCurrent.TabIndex = 12
        Me.TrbTransparencyCurrent.TrackClickAction = Infragistics.Win.UltraWinEditors.TrackClickAction.MoveToMouse
        UltraToolTipInfo2.ToolTipText = "Transparence"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.TrbTransparencyCurrent, UltraToolTipInfo2)
        Me.TrbTransparencyCurrent.Value = 50
        Me.TrbTransparencyCurrent.ValueObject = CType(50, Object)
        Me.TrbTransparencyCurrent.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Office2007
        '
        'ChpPrefixRefSol
        '
        Me.ChpPrefixRefSol.BackColor = System.Drawing.SystemColors.Window
        Me.ChpPrefixRefSol.CustomNumFormat = ""
        Me.ChpPrefixRefSol.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpPrefixRefSol.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpPrefixRefSol.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpPrefixRefSol.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpPrefixRefSol.Location = New System.Drawing.Point(10, 83)
        Me.ChpPrefixRefSol.Name = "ChpPrefixRefSol"
        Me.ChpPrefixRefSol.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpPrefixRefSol.Size = New System.Drawing.Size(88, 20)
        Me.ChpPrefixRefSol.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpPrefixRefSol.TabIndex = 11
        Me.ChpPrefixRefSol.Text = "bs ="
        Me.ChpPrefixRefSol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpPrefixRefSol.TextHold = "bs ="
        Me.ChpPrefixRefSol.Value = "bs ="
        '
        'CbTMStyle
        '
        Me.CbTMStyle.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        ValueListItem15.DataValue = "Standard"
        ValueListItem15.DisplayText = "Standard"
        ValueListItem16.DataValue = "Solide"
        ValueListItem16.DisplayText = "Solide"
        ValueListItem17.DataValue = "Double"
        ValueListItem17.DisplayText = "Double Trait"
        Me.CbTMStyle.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem15, ValueListItem16, ValueListItem17})
        Me.CbTMStyle.LimitToList = True
        Me.CbTMStyle.Location = New System.Drawing.Point(171, 28)
        Me.CbTMStyle.Name = "CbTMStyle"
        Me.CbTMStyle.Nullable = False
        Me.CbTMStyle.NullText = "Standard"
        Me.CbTMStyle.Size = New System.Drawing.Size(91, 21)
        Me.CbTMStyle.TabIndex = 10
        Me.CbTMStyle.Text = "Standard"
        '
        'ChpRefSolText
        '
        ValueListItem18.DataValue = 2
        ValueListItem18.DisplayText = "cm sous Plafond"
        ValueListItem19.DataValue = 0
        ValueListItem19.DisplayText = "cm sur le sol Brut"
        ValueListItem20.DataValue = 1
        ValueListItem20.DisplayText = "cm sur sol Fini"
        Me.ChpRefSolText.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem18, ValueListItem19, ValueListItem20})
        Me.ChpRefSolText.Location = New System.Drawing.Point(162, 83)
        Me.ChpRefSolText.Name = "ChpRefSolText"
        Me.ChpRefSolText.Size = New System.Drawing.Size(190, 21)
        Me.ChpRefSolText.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.ChpRefSolText.TabIndex = 6
        '
        'CbGenre
        '
        ValueListItem21.DataValue = "C"
        ValueListItem21.DisplayText = "C"
        ValueListItem22.DataValue = "CH"
        ValueListItem22.DisplayText = "CH"
        ValueListItem23.DataValue = "CV"
        ValueListItem23.DisplayText = "CV"
        ValueListItem24.DataValue = "CS"
        ValueListItem24.DisplayText = "CS"
        ValueListItem25.DataValue = "CVS"
        ValueListItem25.DisplayText = "CVS"
        ValueListItem26.DataValue = "S"
        ValueListItem26.DisplayText = "S"
        ValueListItem27.DataValue = "SV"
        ValueListItem27.DisplayText = "SV"
        ValueListItem28.DataValue = "V"
        ValueListItem28.DisplayText = "V"
        Me.CbGenre.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem21, ValueListItem22, ValueListItem23, ValueListItem24, ValueListItem25, ValueListItem26, ValueListItem27, ValueListItem28})
        Me.CbGenre.Location = New System.Drawing.Point(10, 133)
        Me.CbGenre.Name = "CbGenre"
        Me.CbGenre.NullText = "C"
        Me.CbGenre.Size = New System.Drawing.Size(88, 21)
        Me.CbGenre.TabIndex = 8
        Me.CbGenre.Text = "C"
        '
        'ChpGenreDim
        '
        Me.ChpGenreDim.BackColor = System.Drawing.SystemColors.Window
        Me.ChpGenreDim.CustomNumFormat = ""
        Me.ChpGenreDim.EmptyValide = True
        Me.ChpGenreDim.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpGenreDim.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpGenreDim.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpGenreDim.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpGenreDim.Location = New System.Drawing.Point(99, 133)
        Me.ChpGenreDim.Name = "ChpGenreDim"
        Me.ChpGenreDim.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpGenreDim.Size = New System.Drawing.Size(354, 20)
        Me.ChpGenreDim.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpGenreDim.TabIndex = 9
        Me.ChpGenreDim.Value = Nothing
        '
        'LblGenre
        '
        Appearance12.TextHAlignAsString = "Center"
        Appearance12.TextVAlignAsString = "Middle"
        Me.LblGenre.Appearance = Appearance12
        Me.LblGenre.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblGenre.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.LblGenre.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.LblGenre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGenre.Location = New System.Drawing.Point(10, 109)
        Me.LblGenre.Name = "LblGenre"
        Me.LblGenre.Size = New System.Drawing.Size(443, 21)
        Me.LblGenre.TabIndex = 7
        Me.LblGenre.Text = "Genre de percement"
        '
        'OptColor
        '
        Me.OptColor.BackColor = System.Drawing.Color.Transparent
        Me.OptColor.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptColor.Location = New System.Drawing.Point(104, 27)
        Me.OptColor.Name = "OptColor"
        Me.OptColor.Size = New System.Drawing.Size(103, 22)
        Me.OptColor.TabIndex = 1
        Me.OptColor.TabStop = False
        Me.OptColor.Text = "Couleur"
        '
        'ChpRefSolValue
        '
        Me.ChpRefSolValue.BackColor = System.Drawing.SystemColors.Window
        Me.ChpRefSolValue.CustomNumFormat = "{0:0}"
        Me.ChpRefSolValue.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpRefSolValue.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpRefSolValue.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpRefSolValue.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpRefSolValue.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpRefSolValue.Location = New System.Drawing.Point(99, 83)
        Me.ChpRefSolValue.Name = "ChpRefSolValue"
        Me.ChpRefSolValue.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpRefSolValue.Size = New System.Drawing.Size(57, 20)
        Me.ChpRefSolValue.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpRefSolValue.TabIndex = 5
        Me.ChpRefSolValue.Text = "0"
        Me.ChpRefSolValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpRefSolValue.TextHold = "0"
        Me.ChpRefSolValue.Value = CType(0, Double)
        '
        'LblReference
        '
        Appearance13.TextHAlignAsString = "Center"
        Appearance13.TextVAlignAsString = "Middle"
        Me.LblReference.Appearance = Appearance13
        Me.LblReference.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblReference.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.LblReference.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.LblReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblReference.Location = New System.Drawing.Point(10, 59)
        Me.LblReference.Name = "LblReference"
        Me.LblReference.Size = New System.Drawing.Size(443, 21)
        Me.LblReference.TabIndex = 4
        Me.LblReference.Text = "Référence sur le sol"
        '
        'OptSIA
        '
        Me.OptSIA.BackColor = System.Drawing.Color.Transparent
        Me.OptSIA.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSIA.Location = New System.Drawing.Point(10, 27)
        Me.OptSIA.Name = "OptSIA"
        Me.OptSIA.Size = New System.Drawing.Size(88, 22)
        Me.OptSIA.TabIndex = 0
        Me.OptSIA.TabStop = False
        Me.OptSIA.Text = "SIA 410/1"
        '
        'GrpOptPointBase
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptPointBase.ContentAreaAppearance = Appearance14
        Me.GrpOptPointBase.Controls.Add(Me.ChpZ)
        Me.GrpOptPointBase.Controls.Add(Me.LblZ)
        Me.GrpOptPointBase.Controls.Add(Me.ChpY)
        Me.GrpOptPointBase.Controls.Add(Me.LblY)
        Me.GrpOptPointBase.Controls.Add(Me.ChpX)
        Me.GrpOptPointBase.Controls.Add(Me.LblX)
        Me.GrpOptPointBase.Controls.Add(Me.OptInsBase)
        Me.GrpOptPointBase.Controls.Add(Me.BtnPickPointBase)
        Appearance15.BackColor = System.Drawing.Color.Silver
        Appearance15.BackColor2 = System.Drawing.Color.Gray
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpOptPointBase.HeaderAppearance = Appearance15
        Me.GrpOptPointBase.Location = New System.Drawing.Point(5, 318)
        Me.GrpOptPointBase.Name = "GrpOptPointBase"
        Me.GrpOptPointBase.Size = New System.Drawing.Size(181, 160)
        Me.GrpOptPointBase.TabIndex = 2
        Me.GrpOptPointBase.Text = "Point de base"
        Me.GrpOptPointBase.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpZ
        '
        Me.ChpZ.BackColor = System.Drawing.SystemColors.Window
        Me.ChpZ.CustomNumFormat = ""
        Me.ChpZ.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpZ.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpZ.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpZ.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpZ.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpZ.Location = New System.Drawing.Point(25, 85)
        Me.ChpZ.Name = "ChpZ"
        Me.ChpZ.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpZ.Size = New System.Drawing.Size(119, 20)
        Me.ChpZ.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpZ.TabIndex = 6
        Me.ChpZ.Text = "0"
        Me.ChpZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpZ.TextHold = "0"
        Me.ChpZ.Value = CType(0, Double)
        '
        'LblZ
        '
        Appearance16.TextHAlignAsString = "Left"
        Appearance16.TextVAlignAsString = "Middle"
        Me.LblZ.Appearance = Appearance16
        Me.LblZ.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblZ.Location = New System.Drawing.Point(10, 82)
        Me.LblZ.Name = "LblZ"
        Me.LblZ.Size = New System.Drawing.Size(21, 21)
        Me.LblZ.TabIndex = 5
        Me.LblZ.Text = "Z"
        '
        'ChpY
        '
        Me.ChpY.BackColor = System.Drawing.SystemColors.Window
        Me.ChpY.CustomNumFormat = ""
        Me.ChpY.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpY.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpY.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpY.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpY.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpY.Location = New System.Drawing.Point(25, 59)
        Me.ChpY.Name = "ChpY"
        Me.ChpY.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpY.Size = New System.Drawing.Size(119, 20)
        Me.ChpY.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpY.TabIndex = 4
        Me.ChpY.Text = "0"
        Me.ChpY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpY.TextHold = "0"
        Me.ChpY.Value = CType(0, Double)
        '
        'LblY
        '
        Appearance17.TextHAlignAsString = "Left"
        Appearance17.TextVAlignAsString = "Middle"
        Me.LblY.Appearance = Appearance17
        Me.LblY.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblY.Location = New System.Drawing.Point(10, 56)
        Me.LblY.Name = "LblY"
        Me.LblY.Size = New System.Drawing.Size(21, 21)
        Me.LblY.TabIndex = 3
        Me.LblY.Text = "Y"
        '
        'ChpX
        '
        Me.ChpX.BackColor = System.Drawing.SystemColors.Window
        Me.ChpX.CustomNumFormat = ""
        Me.ChpX.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpX.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpX.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpX.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpX.Location = New System.Drawing.Point(25, 33)
        Me.ChpX.Name = "ChpX"
        Me.ChpX.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX.Size = New System.Drawing.Size(119, 20)
        Me.ChpX.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX.TabIndex = 1
        Me.ChpX.Text = "0"
        Me.ChpX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX.TextHold = "0"
        Me.ChpX.Value = CType(0, Double)
        '
        'LblX
        '
        Appearance18.TextHAlignAsString = "Left"
        Appearance18.TextVAlignAsString = "Middle"
        Me.LblX.Appearance = Appearance18
        Me.LblX.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblX.Location = New System.Drawing.Point(10, 30)
        Me.LblX.Name = "LblX"
        Me.LblX.Size = New System.Drawing.Size(21, 21)
        Me.LblX.TabIndex = 0
        Me.LblX.Text = "X"
        '
        'OptInsBase
        '
        Me.OptInsBase.BackColor = System.Drawing.Color.Transparent
        Me.OptInsBase.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptInsBase.Location = New System.Drawing.Point(10, 131)
        Me.OptInsBase.Name = "OptInsBase"
        Me.OptInsBase.Size = New System.Drawing.Size(156, 22)
        Me.OptInsBase.TabIndex = 7
        Me.OptInsBase.TabStop = False
        Me.OptInsBase.Text = "Spécifier à l'écran"
        '
        'BtnPickPointBase
        '
        Me.BtnPickPointBase.AcceptsFocus = False
        Appearance19.Image = CType(resources.GetObject("Appearance54.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickPointBase.Appearance = Appearance19
        Me.BtnPickPointBase.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnPickPointBase.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickPointBase.Location = New System.Drawing.Point(150, 31)
        Me.BtnPickPointBase.Name = "BtnPickPointBase"
        Me.BtnPickPointBase.Size = New System.Drawing.Size(22, 22)
        Me.BtnPickPointBase.TabIndex = 2
        Me.BtnPickPointBase.TabStop = False
        '
        'GrpRectangle
        '
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.GrpRectangle.Appearance = Appearance20
        Me.GrpRectangle.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Me.GrpRectangle.ContentAreaAppearance = Appearance21
        Me.GrpRectangle.Controls.Add(Me.CbPbox)
        Me.GrpRectangle.Controls.Add(Me.OptCombiné)
        Me.GrpRectangle.Controls.Add(Me.BtnPickHauteur)
        Me.GrpRectangle.Controls.Add(Me.ChpHauteur)
        Me.GrpRectangle.Controls.Add(Me.LblHauteur)
        Me.GrpRectangle.Controls.Add(Me.OptCE)
        Me.GrpRectangle.Controls.Add(Me.OptMD)
        Me.GrpRectangle.Controls.Add(Me.DrawPanel)
        Me.GrpRectangle.Controls.Add(Me.OptBG)
        Me.GrpRectangle.Controls.Add(Me.OptBD)
        Me.GrpRectangle.Controls.Add(Me.OptHD)
        Me.GrpRectangle.Controls.Add(Me.OptHG)
        Me.GrpRectangle.Controls.Add(Me.BtnFenêtre)
        Me.GrpRectangle.Controls.Add(Me.OptMG)
        Me.GrpRectangle.Controls.Add(Me.OptMB)
        Me.GrpRectangle.Controls.Add(Me.OptMH)
        Me.GrpRectangle.Controls.Add(Me.BtnPickLargeur)
        Me.GrpRectangle.Controls.Add(Me.ChpLargeur)
        Me.GrpRectangle.Controls.Add(Me.LblLargeur)
        Me.GrpRectangle.Controls.Add(Me.BtnPickLongueur)
        Me.GrpRectangle.Controls.Add(Me.ChpLongueur)
        Me.GrpRectangle.Controls.Add(Me.LblLongueur)
        Me.GrpRectangle.Controls.Add(Me.LblPanel)
        Appearance22.BackColor = System.Drawing.Color.Silver
        Appearance22.BackColor2 = System.Drawing.Color.Gray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpRectangle.HeaderAppearance = Appearance22
        Me.GrpRectangle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GrpRectangle.Location = New System.Drawing.Point(5, 5)
        Me.GrpRectangle.Name = "GrpRectangle"
        Me.GrpRectangle.Size = New System.Drawing.Size(406, 307)
        Me.GrpRectangle.TabIndex = 0
        Me.GrpRectangle.Text = "Dimensions / Points d'insertion"
        Me.GrpRectangle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CbPbox
        '
        Me.CbPbox.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbPbox.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        ValueListItem29.DataValue = 56
        ValueListItem29.DisplayText = "56mm"
        ValueListItem30.DataValue = CType(63, Short)
        ValueListItem30.DisplayText = "63mm"
        ValueListItem31.DataValue = 75
        ValueListItem31.DisplayText = "75mm"
        ValueListItem32.DataValue = 90
        ValueListItem32.DisplayText = "90mm"
        ValueListItem33.DataValue = 110
        ValueListItem33.DisplayText = "110mm"
        ValueListItem34.DataValue = 125
        ValueListItem34.DisplayText = "125mm"
        ValueListItem35.DataValue = 160
        ValueListItem35.DisplayText = "160mm"
        ValueListItem36.DataValue = 200
        ValueListItem36.DisplayText = "200mm"
        Me.CbPbox.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem29, ValueListItem30, ValueListItem31, ValueListItem32, ValueListItem33, ValueListItem34, ValueListItem35, ValueListItem36})
        Me.CbPbox.LimitToList = True
        Me.CbPbox.Location = New System.Drawing.Point(230, 78)
        Me.CbPbox.Name = "CbPbox"
        Me.CbPbox.Nullable = False
        Me.CbPbox.NullText = "56mm"
        Me.CbPbox.Size = New System.Drawing.Size(160, 21)
        Me.CbPbox.TabIndex = 34
        Me.CbPbox.Text = "56mm"
        '
        'OptCombiné
        '
        Me.OptCombiné.BackColor = System.Drawing.Color.Transparent
        Me.OptCombiné.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptCombiné.Location = New System.Drawing.Point(230, 274)
        Me.OptCombiné.Name = "OptCombiné"
        Me.OptCombiné.Size = New System.Drawing.Size(160, 17)
        Me.OptCombiné.TabIndex = 33
        Me.OptCombiné.Text = "Combiné"
        '
        'BtnPickHauteur
        '
        Me.BtnPickHauteur.AcceptsFocus = False
        Appearance23.Image = CType(resources.GetObject("Appearance58.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickHauteur.Appearance = Appearance23
        Me.BtnPickHauteur.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnPickHauteur.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickHauteur.Location = New System.Drawing.Point(368, 52)
        Me.BtnPickHauteur.Name = "BtnPickHauteur"
        Me.BtnPickHauteur.Size = New System.Drawing.Size(22, 22)
        Me.BtnPickHauteur.TabIndex = 5
        Me.BtnPickHauteur.TabStop = False
        '
        'ChpHauteur
        '
        Me.ChpHauteur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpHauteur.CustomNumFormat = ""
        Me.ChpHauteur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpHauteur.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpHauteur.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpHauteur.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpHauteur.Location = New System.Drawing.Point(230, 52)
        Me.ChpHauteur.Name = "ChpHauteur"
        Me.ChpHauteur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.Size = New System.Drawing.Size(132, 20)
        Me.ChpHauteur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpHauteur.TabIndex = 4
        Me.ChpHauteur.Text = "0"
        Me.ChpHauteur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpHauteur.TextHold = "0"
        Me.ChpHauteur.Value = CType(0, Double)
        '
        'LblHauteur
        '
        Appearance24.TextHAlignAsString = "Center"
        Appearance24.TextVAlignAsString = "Middle"
        Me.LblHauteur.Appearance = Appearance24
        Me.LblHauteur.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblHauteur.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        Me.LblHauteur.Location = New System.Drawing.Point(230, 28)
        Me.LblHauteur.Name = "LblHauteur"
        Me.LblHauteur.Size = New System.Drawing.Size(160, 18)
        Me.LblHauteur.TabIndex = 3
        Me.LblHauteur.Text = "Hauteur"
        '
        'OptCE
        '
        Me.OptCE.AutoSize = True
        Me.OptCE.BackColor = System.Drawing.Color.Transparent
        Me.OptCE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptCE.Location = New System.Drawing.Point(111, 181)
        Me.OptCE.Name = "OptCE"
        Me.OptCE.Size = New System.Drawing.Size(14, 13)
        Me.OptCE.TabIndex = 20
        Me.OptCE.UseVisualStyleBackColor = False
        '
        'OptMD
        '
        Me.OptMD.AutoSize = True
        Me.OptMD.BackColor = System.Drawing.Color.Transparent
        Me.OptMD.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptMD.Location = New System.Drawing.Point(208, 181)
        Me.OptMD.Name = "OptMD"
        Me.OptMD.Size = New System.Drawing.Size(14, 13)
        Me.OptMD.TabIndex = 15
        Me.OptMD.UseVisualStyleBackColor = False
        '
        'DrawPanel
        '
        Me.DrawPanel.BackColor = System.Drawing.Color.White
        Me.DrawPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DrawPanel.Location = New System.Drawing.Point(30, 99)
        Me.DrawPanel.Name = "DrawPanel"
        Me.DrawPanel.Size = New System.Drawing.Size(170, 170)
        Me.DrawPanel.TabIndex = 12
        '
        'OptBG
        '
        Me.OptBG.AutoSize = True
        Me.OptBG.BackColor = System.Drawing.Color.Transparent
        Me.OptBG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptBG.Location = New System.Drawing.Point(10, 278)
        Me.OptBG.Name = "OptBG"
        Me.OptBG.Size = New System.Drawing.Size(14, 13)
        Me.OptBG.TabIndex = 18
        Me.OptBG.UseVisualStyleBackColor = False
        '
        'OptBD
        '
        Me.OptBD.AutoSize = True
        Me.OptBD.BackColor = System.Drawing.Color.Transparent
        Me.OptBD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptBD.Location = New System.Drawing.Point(208, 278)
        Me.OptBD.Name = "OptBD"
        Me.OptBD.Size = New System.Drawing.Size(14, 13)
        Me.OptBD.TabIndex = 16
        Me.OptBD.UseVisualStyleBackColor = False
        '
        'OptHD
        '
        Me.OptHD.AutoSize = True
        Me.OptHD.BackColor = System.Drawing.Color.Transparent
        Me.OptHD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptHD.Location = New System.Drawing.Point(208, 80)
        Me.OptHD.Name = "OptHD"
        Me.OptHD.Size = New System.Drawing.Size(14, 13)
        Me.OptHD.TabIndex = 14
        Me.OptHD.UseVisualStyleBackColor = False
        '
        'OptHG
        '
        Me.OptHG.AutoSize = True
        Me.OptHG.BackColor = System.Drawing.Color.Transparent
        Me.OptHG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptHG.Location = New System.Drawing.Point(10, 80)
        Me.OptHG.Name = "OptHG"
        Me.OptHG.Size = New System.Drawing.Size(14, 13)
        Me.OptHG.TabIndex = 10
        Me.OptHG.UseVisualStyleBackColor = False
        '
        'BtnFenêtre
        '
        Me.BtnFenêtre.AcceptsFocus = False
        Appearance25.Image = CType(resources.GetObject("Appearance60.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnFenêtre.Appearance = Appearance25
        Me.BtnFenêtre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnFenêtre.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnFenêtre.Location = New System.Drawing.Point(230, 202)
        Me.BtnFenêtre.Name = "BtnFenêtre"
        Me.BtnFenêtre.Size = New System.Drawing.Size(160, 29)
        Me.BtnFenêtre.TabIndex = 9
        Me.BtnFenêtre.TabStop = False
        Me.BtnFenêtre.Text = "Fenêtre"
        '
        'OptMG
        '
        Me.OptMG.AutoSize = True
        Me.OptMG.BackColor = System.Drawing.Color.Transparent
        Me.OptMG.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptMG.Location = New System.Drawing.Point(10, 181)
        Me.OptMG.Name = "OptMG"
        Me.OptMG.Size = New System.Drawing.Size(14, 13)
        Me.OptMG.TabIndex = 19
        Me.OptMG.UseVisualStyleBackColor = False
        '
        'OptMB
        '
        Me.OptMB.AutoSize = True
        Me.OptMB.BackColor = System.Drawing.Color.Transparent
        Me.OptMB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptMB.Location = New System.Drawing.Point(110, 278)
        Me.OptMB.Name = "OptMB"
        Me.OptMB.Size = New System.Drawing.Size(14, 13)
        Me.OptMB.TabIndex = 17
        Me.OptMB.UseVisualStyleBackColor = False
        '
        'OptMH
        '
        Me.OptMH.AutoSize = True
        Me.OptMH.BackColor = System.Drawing.Color.Transparent
        Me.OptMH.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptMH.Location = New System.Drawing.Point(110, 80)
        Me.OptMH.Name = "OptMH"
        Me.OptMH.Size = New System.Drawing.Size(14, 13)
        Me.OptMH.TabIndex = 13
        Me.OptMH.UseVisualStyleBackColor = False
        '
        'BtnPickLargeur
        '
        Me.BtnPickLargeur.AcceptsFocus = False
        Appearance26.Image = CType(resources.GetObject("Appearance61.Image"), Object)
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickLargeur.Appearance = Appearance26
        Me.BtnPickLargeur.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnPickLargeur.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickLargeur.Location = New System.Drawing.Point(368, 174)
        Me.BtnPickLargeur.Name = "BtnPickLargeur"
        Me.BtnPickLargeur.Size = New System.Drawing.Size(22, 22)
        Me.BtnPickLargeur.TabIndex = 8
        Me.BtnPickLargeur.TabStop = False
        '
        'ChpLargeur
        '
        Me.ChpLargeur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpLargeur.CustomNumFormat = ""
        Me.ChpLargeur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLargeur.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpLargeur.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpLargeur.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpLargeur.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpLargeur.Location = New System.Drawing.Point(230, 176)
        Me.ChpLargeur.Name = "ChpLargeur"
        Me.ChpLargeur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpLargeur.Size = New System.Drawing.Size(132, 20)
        Me.ChpLargeur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLargeur.TabIndex = 7
        Me.ChpLargeur.Text = "0"
        Me.ChpLargeur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLargeur.TextHold = "0"
        Me.ChpLargeur.Value = CType(0, Double)
        '
        'LblLargeur
        '
        Appearance27.TextHAlignAsString = "Center"
        Appearance27.TextVAlignAsString = "Middle"
        Me.LblLargeur.Appearance = Appearance27
        Me.LblLargeur.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLargeur.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        Me.LblLargeur.Location = New System.Drawing.Point(230, 152)
        Me.LblLargeur.Name = "LblLargeur"
        Me.LblLargeur.Size = New System.Drawing.Size(160, 18)
        Me.LblLargeur.TabIndex = 6
        Me.LblLargeur.Text = "Largeur"
        '
        'BtnPickLongueur
        '
        Me.BtnPickLongueur.AcceptsFocus = False
        Appearance28.Image = CType(resources.GetObject("Appearance63.Image"), Object)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickLongueur.Appearance = Appearance28
        Me.BtnPickLongueur.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnPickLongueur.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickLongueur.Location = New System.Drawing.Point(193, 52)
        Me.BtnPickLongueur.Name = "BtnPickLongueur"
        Me.BtnPickLongueur.Size = New System.Drawing.Size(22, 22)
        Me.BtnPickLongueur.TabIndex = 2
        Me.BtnPickLongueur.TabStop = False
        '
        'ChpLongueur
        '
        Me.ChpLongueur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpLongueur.CustomNumFormat = ""
        Me.ChpLongueur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLongueur.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpLongueur.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpLongueur.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpLongueur.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpLongueur.Location = New System.Drawing.Point(14, 52)
        Me.ChpLongueur.Name = "ChpLongueur"
        Me.ChpLongueur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpLongueur.Size = New System.Drawing.Size(173, 20)
        Me.ChpLongueur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLongueur.TabIndex = 1
        Me.ChpLongueur.Text = "0"
        Me.ChpLongueur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLongueur.TextHold = "0"
        Me.ChpLongueur.Value = CType(0, Double)
        '
        'LblLongueur
        '
        Appearance29.TextHAlignAsString = "Center"
        Appearance29.TextVAlignAsString = "Middle"
        Me.LblLongueur.Appearance = Appearance29
        Me.LblLongueur.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLongueur.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        Me.LblLongueur.Location = New System.Drawing.Point(14, 28)
        Me.LblLongueur.Name = "LblLongueur"
        Me.LblLongueur.Size = New System.Drawing.Size(201, 18)
        Me.LblLongueur.TabIndex = 0
        Me.LblLongueur.Text = "Longueur"
        '
        'LblPanel
        '
        Me.LblPanel.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPanel.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Etched
        Me.LblPanel.Location = New System.Drawing.Point(15, 85)
        Me.LblPanel.Name = "LblPanel"
        Me.LblPanel.Size = New System.Drawing.Size(200, 200)
        Me.LblPanel.TabIndex = 11
        '
        'TabPageOptions
        '
        Me.TabPageOptions.Controls.Add(Me.GrpLayersList)
        Me.TabPageOptions.Controls.Add(Me.GrpTransparency)
        Me.TabPageOptions.Controls.Add(Me.GrpOptLayers)
        Me.TabPageOptions.Controls.Add(Me.GrpLayers_V)
        Me.TabPageOptions.Controls.Add(Me.GrpDossier)
        Me.TabPageOptions.Controls.Add(Me.GrpLayers_H)
        Me.TabPageOptions.Location = New System.Drawing.Point(2, 24)
        Me.TabPageOptions.Name = "TabPageOptions"
        Me.TabPageOptions.Size = New System.Drawing.Size(656, 484)
        '
        'GrpLayersList
        '
        Appearance30.BackColor = System.Drawing.Color.Transparent
        Me.GrpLayersList.Appearance = Appearance30
        Me.GrpLayersList.BackColorInternal = System.Drawing.Color.Transparent
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpLayersList.ContentAreaAppearance = Appearance31
        Me.GrpLayersList.Controls.Add(Me.BtnLayersListDefaut)
        Me.GrpLayersList.Controls.Add(Me.BtnLayerListRefresh)
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance32.BackColor2 = System.Drawing.Color.Red
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.GrpLayersList.HeaderAppearance = Appearance32
        Me.GrpLayersList.Location = New System.Drawing.Point(502, 158)
        Me.GrpLayersList.Name = "GrpLayersList"
        Me.GrpLayersList.Size = New System.Drawing.Size(147, 103)
        Me.GrpLayersList.TabIndex = 7
        Me.GrpLayersList.Text = "Options Liste"
        Me.GrpLayersList.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'BtnLayersListDefaut
        '
        Me.BtnLayersListDefaut.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnLayersListDefaut.Location = New System.Drawing.Point(12, 69)
        Me.BtnLayersListDefaut.Name = "BtnLayersListDefaut"
        Me.BtnLayersListDefaut.Size = New System.Drawing.Size(127, 26)
        Me.BtnLayersListDefaut.TabIndex = 4
        Me.BtnLayersListDefaut.Text = "&Défaut"
        UltraToolTipInfo3.ToolTipText = "Valeurs par défaut"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnLayersListDefaut, UltraToolTipInfo3)
        '
        'BtnLayerListRefresh
        '
        Me.BtnLayerListRefresh.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnLayerListRefresh.Location = New System.Drawing.Point(12, 25)
        Me.BtnLayerListRefresh.Name = "BtnLayerListRefresh"
        Me.BtnLayerListRefresh.Size = New System.Drawing.Size(127, 26)
        Me.BtnLayerListRefresh.TabIndex = 3
        Me.BtnLayerListRefresh.Text = "&Actualise"
        UltraToolTipInfo4.ToolTipText = "Actualise les listes Calques/CadNorm"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnLayerListRefresh, UltraToolTipInfo4)
        '
        'GrpTransparency
        '
        Me.GrpTransparency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.Transparent
        Me.GrpTransparency.Appearance = Appearance33
        Me.GrpTransparency.BackColorInternal = System.Drawing.Color.Transparent
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Me.GrpTransparency.ContentAreaAppearance = Appearance34
        Me.GrpTransparency.Controls.Add(Me.BtnSetTransparency)
        Me.GrpTransparency.Controls.Add(Me.TrbTransparencyDefault)
        Me.GrpTransparency.Controls.Add(Me.ChpTransparencyDefault)
        Appearance35.BackColor = System.Drawing.Color.Silver
        Appearance35.BackColor2 = System.Drawing.Color.Gray
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpTransparency.HeaderAppearance = Appearance35
        Me.GrpTransparency.Location = New System.Drawing.Point(5, 95)
        Me.GrpTransparency.Name = "GrpTransparency"
        Me.GrpTransparency.Size = New System.Drawing.Size(645, 57)
        Me.GrpTransparency.TabIndex = 6
        Me.GrpTransparency.Text = "Transparence par défaut de la couleur de remplissage"
        Me.GrpTransparency.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'BtnSetTransparency
        '
        Me.BtnSetTransparency.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnSetTransparency.Location = New System.Drawing.Point(541, 22)
        Me.BtnSetTransparency.Name = "BtnSetTransparency"
        Me.BtnSetTransparency.Size = New System.Drawing.Size(96, 26)
        Me.BtnSetTransparency.TabIndex = 2
        Me.BtnSetTransparency.Text = "&Appliquer"
        UltraToolTipInfo5.ToolTipText = "Appliquer la Transparence aux références de blocs SSPERDYN_H et SSPERDYN_V"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnSetTransparency, UltraToolTipInfo5)
        '
        'TrbTransparencyDefault
        '
        Me.TrbTransparencyDefault.Location = New System.Drawing.Point(5, 25)
        Me.TrbTransparencyDefault.MaxValue = 90
        Me.TrbTransparencyDefault.Name = "TrbTransparencyDefault"
        Me.TrbTransparencyDefault.Size = New System.Drawing.Size(186, 23)
        Me.TrbTransparencyDefault.TabIndex = 1
        Me.TrbTransparencyDefault.TrackClickAction = Infragistics.Win.UltraWinEditors.TrackClickAction.MoveToMouse
        Me.TrbTransparencyDefault.Value = 50
        Me.TrbTransparencyDefault.ValueObject = CType(50, Object)
        Me.TrbTransparencyDefault.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Office2007
        '
        'ChpTransparencyDefault
        '
        Me.ChpTransparencyDefault.Location = New System.Drawing.Point(197, 27)
        Me.ChpTransparencyDefault.MaxValue = 90
        Me.ChpTransparencyDefault.MinValue = 0
        Me.ChpTransparencyDefault.Name = "ChpTransparencyDefault"
        Me.ChpTransparencyDefault.NullText = "50"
        Me.ChpTransparencyDefault.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpTransparencyDefault.Size = New System.Drawing.Size(60, 21)
        Me.ChpTransparencyDefault.TabIndex = 0
        UltraToolTipInfo6.ToolTipText = "Valeur de 0 à 90 ( 0 Entièrement opaque (non transparent))"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpTransparencyDefault, UltraToolTipInfo6)
        Me.ChpTransparencyDefault.Value = 50
        '
        'GrpOptLayers
        '
        Appearance36.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptLayers.Appearance = Appearance36
        Me.GrpOptLayers.BackColorInternal = System.Drawing.Color.Transparent
        Appearance37.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptLayers.ContentAreaAppearance = Appearance37
        Me.GrpOptLayers.Controls.Add(Me.OptSetColor)
        Me.GrpOptLayers.Controls.Add(Me.OptUseCadNorm)
        Me.GrpOptLayers.Controls.Add(Me.OptHVLayers)
        Appearance38.BackColor = System.Drawing.Color.Silver
        Appearance38.BackColor2 = System.Drawing.Color.Gray
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpOptLayers.HeaderAppearance = Appearance38
        Me.GrpOptLayers.Location = New System.Drawing.Point(5, 158)
        Me.GrpOptLayers.Name = "GrpOptLayers"
        Me.GrpOptLayers.Size = New System.Drawing.Size(491, 103)
        Me.GrpOptLayers.TabIndex = 4
        Me.GrpOptLayers.Text = "Options Calques"
        Me.GrpOptLayers.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptSetColor
        '
        Me.OptSetColor.Location = New System.Drawing.Point(8, 75)
        Me.OptSetColor.Name = "OptSetColor"
        Me.OptSetColor.Size = New System.Drawing.Size(339, 20)
        Me.OptSetColor.TabIndex = 11
        Me.OptSetColor.Text = "Si le Calque existe -->  appliquer la Couleur"
        '
        'OptUseCadNorm
        '
        Me.OptUseCadNorm.Location = New System.Drawing.Point(8, 49)
        Me.OptUseCadNorm.Name = "OptUseCadNorm"
        Me.OptUseCadNorm.Size = New System.Drawing.Size(339, 20)
        Me.OptUseCadNorm.TabIndex = 27
        Me.OptUseCadNorm.Text = "Utiliser l'Alias de CadNorm"
        '
        'OptHVLayers
        '
        Me.OptHVLayers.Location = New System.Drawing.Point(8, 25)
        Me.OptHVLayers.Name = "OptHVLayers"
        Me.OptHVLayers.Size = New System.Drawing.Size(339, 20)
        Me.OptHVLayers.TabIndex = 12
        Me.OptHVLayers.Text = "Sépare les Calques des percements Horizontaux et verticaux"
        '
        'GrpLayers_V
        '
        Appearance39.BackColor = System.Drawing.Color.Transparent
        Me.GrpLayers_V.Appearance = Appearance39
        Me.GrpLayers_V.BackColorInternal = System.Drawing.Color.Transparent
        Appearance40.BackColor = System.Drawing.Color.Transparent
        Me.GrpLayers_V.ContentAreaAppearance = Appearance40
        Me.GrpLayers_V.Controls.Add(Me.LblColorCot_V)
        Me.GrpLayers_V.Controls.Add(Me.LblColorEti_V)
        Me.GrpLayers_V.Controls.Add(Me.LblColorPer_V)
        Me.GrpLayers_V.Controls.Add(Me.LblLayerCot_V)
        Me.GrpLayers_V.Controls.Add(Me.LstLayerCot_V)
        Me.GrpLayers_V.Controls.Add(Me.LblLayerEti_V)
        Me.GrpLayers_V.Controls.Add(Me.LstLayerEti_V)
        Me.GrpLayers_V.Controls.Add(Me.LblLayerPer_V)
        Me.GrpLayers_V.Controls.Add(Me.LstLayerPer_V)
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpLayers_V.HeaderAppearance = Appearance41
        Me.GrpLayers_V.Location = New System.Drawing.Point(5, 372)
        Me.GrpLayers_V.Name = "GrpLayers_V"
        Me.GrpLayers_V.Size = New System.Drawing.Size(645, 103)
        Me.GrpLayers_V.TabIndex = 3
        Me.GrpLayers_V.Text = "Calques Percements Verticaux"
        Me.GrpLayers_V.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2000
        '
        'LblColorCot_V
        '
        Me.LblColorCot_V.BackColor = System.Drawing.Color.White
        Me.LblColorCot_V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblColorCot_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorCot_V.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblColorCot_V.Location = New System.Drawing.Point(497, 72)
        Me.LblColorCot_V.Name = "LblColorCot_V"
        Me.LblColorCot_V.Size = New System.Drawing.Size(20, 20)
        Me.LblColorCot_V.TabIndex = 10
        '
        'LblColorEti_V
        '
        Me.LblColorEti_V.BackColor = System.Drawing.Color.White
        Me.LblColorEti_V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblColorEti_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorEti_V.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblColorEti_V.Location = New System.Drawing.Point(497, 48)
        Me.LblColorEti_V.Name = "LblColorEti_V"
        Me.LblColorEti_V.Size = New System.Drawing.Size(20, 20)
        Me.LblColorEti_V.TabIndex = 6
        '
        'LblColorPer_V
        '
        Me.LblColorPer_V.BackColor = System.Drawing.Color.White
        Me.LblColorPer_V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblColorPer_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPer_V.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblColorPer_V.Location = New System.Drawing.Point(497, 24)
        Me.LblColorPer_V.Name = "LblColorPer_V"
        Me.LblColorPer_V.Size = New System.Drawing.Size(20, 20)
        Me.LblColorPer_V.TabIndex = 2
        '
        'LblLayerCot_V
        '
        Me.LblLayerCot_V.BackColor = System.Drawing.Color.Transparent
        Me.LblLayerCot_V.Location = New System.Drawing.Point(8, 76)
        Me.LblLayerCot_V.Name = "LblLayerCot_V"
        Me.LblLayerCot_V.Size = New System.Drawing.Size(84, 16)
        Me.LblLayerCot_V.TabIndex = 8
        Me.LblLayerCot_V.Text = "Cotes"
        Me.LblLayerCot_V.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstLayerCot_V
        '
        Me.LstLayerCot_V.Location = New System.Drawing.Point(96, 72)
        Me.LstLayerCot_V.MaxDropDownItems = 20
        Me.LstLayerCot_V.Name = "LstLayerCot_V"
        Me.LstLayerCot_V.Size = New System.Drawing.Size(395, 21)
        Me.LstLayerCot_V.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.LstLayerCot_V.TabIndex = 9
        Me.LstLayerCot_V.Text = "SSPERCEMENT_V_COTE"
        '
        'LblLayerEti_V
        '
        Me.LblLayerEti_V.BackColor = System.Drawing.Color.Transparent
        Me.LblLayerEti_V.Location = New System.Drawing.Point(8, 52)
        Me.LblLayerEti_V.Name = "LblLayerEti_V"
        Me.LblLayerEti_V.Size = New System.Drawing.Size(84, 16)
        Me.LblLayerEti_V.TabIndex = 4
        Me.LblLayerEti_V.Text = "Etiquette"
        Me.LblLayerEti_V.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstLayerEti_V
        '
        Me.LstLayerEti_V.Location = New System.Drawing.Point(96, 48)
        Me.LstLayerEti_V.MaxDropDownItems = 20
        Me.LstLayerEti_V.Name = "LstLayerEti_V"
        Me.LstLayerEti_V.Size = New System.Drawing.Size(395, 21)
        Me.LstLayerEti_V.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.LstLayerEti_V.TabIndex = 5
        Me.LstLayerEti_V.Text = "SSPERCEMENT_V_ETIQUETTE"
        '
        'LblLayerPer_V
        '
        Me.LblLayerPer_V.BackColor = System.Drawing.Color.Transparent
        Me.LblLayerPer_V.Location = New System.Drawing.Point(8, 28)
        Me.LblLayerPer_V.Name = "LblLayerPer_V"
        Me.LblLayerPer_V.Size = New System.Drawing.Size(84, 16)
        Me.LblLayerPer_V.TabIndex = 0
        Me.LblLayerPer_V.Text = "Percement"
        Me.LblLayerPer_V.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstLayerPer_V
        '
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Me.LstLayerPer_V.Appearance = Appearance42
        Me.LstLayerPer_V.BackColor = System.Drawing.SystemColors.Window
        Me.LstLayerPer_V.Location = New System.Drawing.Point(96, 24)
        Me.LstLayerPer_V.MaxDropDownItems = 20
        Me.LstLayerPer_V.Name = "LstLayerPer_V"
        Me.LstLayerPer_V.Size = New System.Drawing.Size(395, 21)
        Me.LstLayerPer_V.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.LstLayerPer_V.TabIndex = 1
        Me.LstLayerPer_V.Text = "SSPERCEMENT_V"
        '
        'GrpDossier
        '
        Me.GrpDossier.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.Transparent
        Me.GrpDossier.Appearance = Appearance43
        Me.GrpDossier.BackColorInternal = System.Drawing.Color.Transparent
        Appearance44.BackColor = System.Drawing.Color.Transparent
        Me.GrpDossier.ContentAreaAppearance = Appearance44
        Me.GrpDossier.Controls.Add(Me.ChpDirPercement)
        Me.GrpDossier.Controls.Add(Me.ChpFilePercement)
        Me.GrpDossier.Controls.Add(Me.LblFilePercement)
        Me.GrpDossier.Controls.Add(Me.BtnFilePercement)
        Me.GrpDossier.Controls.Add(Me.BtnDirPercement)
        Me.GrpDossier.Controls.Add(Me.LblDirPercement)
        Appearance45.BackColor = System.Drawing.Color.Silver
        Appearance45.BackColor2 = System.Drawing.Color.Gray
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpDossier.HeaderAppearance = Appearance45
        Me.GrpDossier.Location = New System.Drawing.Point(5, 5)
        Me.GrpDossier.Name = "GrpDossier"
        Me.GrpDossier.Size = New System.Drawing.Size(645, 84)
        Me.GrpDossier.TabIndex = 0
        Me.GrpDossier.Text = "Dossier / Fichier "
        Me.GrpDossier.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpDirPercement
        '
        Me.ChpDirPercement.Location = New System.Drawing.Point(153, 27)
        Me.ChpDirPercement.Name = "ChpDirPercement"
        Me.ChpDirPercement.ReadOnly = True
        Me.ChpDirPercement.Size = New System.Drawing.Size(452, 21)
        Me.ChpDirPercement.TabIndex = 36
        '
        'ChpFilePercement
        '
        Me.ChpFilePercement.Location = New System.Drawing.Point(153, 52)
        Me.ChpFilePercement.Name = "ChpFilePercement"
        Me.ChpFilePercement.ReadOnly = True
        Me.ChpFilePercement.Size = New System.Drawing.Size(452, 21)
        Me.ChpFilePercement.TabIndex = 35
        '
        'LblFilePercement
        '
        Me.LblFilePercement.BackColor = System.Drawing.Color.Transparent
        Me.LblFilePercement.Location = New System.Drawing.Point(5, 55)
        Me.LblFilePercement.Name = "LblFilePercement"
        Me.LblFilePercement.Size = New System.Drawing.Size(142, 18)
        Me.LblFilePercement.TabIndex = 34
        Me.LblFilePercement.Text = "Fichier Percement HV"
        Me.LblFilePercement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFilePercement
        '
        Me.BtnFilePercement.AcceptsFocus = False
        Appearance46.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance46.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance46.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnFilePercement.Appearance = Appearance46
        Me.BtnFilePercement.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnFilePercement.Location = New System.Drawing.Point(609, 52)
        Me.BtnFilePercement.Name = "BtnFilePercement"
        Me.BtnFilePercement.ShowFocusRect = False
        Me.BtnFilePercement.Size = New System.Drawing.Size(27, 21)
        Me.BtnFilePercement.TabIndex = 33
        '
        'BtnDirPercement
        '
        Me.BtnDirPercement.AcceptsFocus = False
        Me.BtnDirPercement.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        Appearance47.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance47.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirPercement.Appearance = Appearance47
        Me.BtnDirPercement.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDirPercement.Location = New System.Drawing.Point(609, 27)
        Me.BtnDirPercement.Name = "BtnDirPercement"
        Me.BtnDirPercement.ShowFocusRect = False
        Me.BtnDirPercement.ShowOutline = False
        Me.BtnDirPercement.Size = New System.Drawing.Size(27, 21)
        Me.BtnDirPercement.TabIndex = 2
        Me.BtnDirPercement.TabStop = False
        '
        'LblDirPercement
        '
        Me.LblDirPercement.BackColor = System.Drawing.Color.Transparent
        Me.LblDirPercement.Location = New System.Drawing.Point(5, 27)
        Me.LblDirPercement.Name = "LblDirPercement"
        Me.LblDirPercement.Size = New System.Drawing.Size(142, 18)
        Me.LblDirPercement.TabIndex = 0
        Me.LblDirPercement.Text = "Dossier Percement"
        Me.LblDirPercement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpLayers_H
        '
        Appearance48.BackColor = System.Drawing.Color.Transparent
        Me.GrpLayers_H.Appearance = Appearance48
        Me.GrpLayers_H.BackColorInternal = System.Drawing.Color.Transparent
        Appearance49.BackColor = System.Drawing.Color.Transparent
        Me.GrpLayers_H.ContentAreaAppearance = Appearance49
        Me.GrpLayers_H.Controls.Add(Me.LblColorCot_H)
        Me.GrpLayers_H.Controls.Add(Me.LblColorEti_H)
        Me.GrpLayers_H.Controls.Add(Me.LblColorPer_H)
        Me.GrpLayers_H.Controls.Add(Me.LblLayerCot_H)
        Me.GrpLayers_H.Controls.Add(Me.LstLayerCot_H)
        Me.GrpLayers_H.Controls.Add(Me.LblLayerEti_H)
        Me.GrpLayers_H.Controls.Add(Me.LstLayerEti_H)
        Me.GrpLayers_H.Controls.Add(Me.OptInsLayerEti)
        Me.GrpLayers_H.Controls.Add(Me.LblLayerPer_H)
        Me.GrpLayers_H.Controls.Add(Me.LstLayerPer_H)
        Me.GrpLayers_H.Controls.Add(Me.OptInsLayerPer)
        Appearance50.BackColor = System.Drawing.Color.Yellow
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpLayers_H.HeaderAppearance = Appearance50
        Me.GrpLayers_H.Location = New System.Drawing.Point(5, 264)
        Me.GrpLayers_H.Name = "GrpLayers_H"
        Me.GrpLayers_H.Size = New System.Drawing.Size(645, 102)
        Me.GrpLayers_H.TabIndex = 1
        Me.GrpLayers_H.Text = "Calques Percements Horizontaux"
        Me.GrpLayers_H.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2000
        '
        'LblColorCot_H
        '
        Me.LblColorCot_H.BackColor = System.Drawing.Color.White
        Me.LblColorCot_H.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblColorCot_H.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorCot_H.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblColorCot_H.Location = New System.Drawing.Point(497, 72)
        Me.LblColorCot_H.Name = "LblColorCot_H"
        Me.LblColorCot_H.Size = New System.Drawing.Size(20, 20)
        Me.LblColorCot_H.TabIndex = 10
        '
        'LblColorEti_H
        '
        Me.LblColorEti_H.BackColor = System.Drawing.Color.White
        Me.LblColorEti_H.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblColorEti_H.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorEti_H.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblColorEti_H.Location = New System.Drawing.Point(497, 48)
        Me.LblColorEti_H.Name = "LblColorEti_H"
        Me.LblColorEti_H.Size = New System.Drawing.Size(20, 20)
        Me.LblColorEti_H.TabIndex = 6
        '
        'LblColorPer_H
        '
        Me.LblColorPer_H.BackColor = System.Drawing.Color.White
        Me.LblColorPer_H.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblColorPer_H.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPer_H.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblColorPer_H.Location = New System.Drawing.Point(497, 24)
        Me.LblColorPer_H.Name = "LblColorPer_H"
        Me.LblColorPer_H.Size = New System.Drawing.Size(20, 20)
        Me.LblColorPer_H.TabIndex = 2
        '
        'LblLayerCot_H
        '
        Me.LblLayerCot_H.BackColor = System.Drawing.Color.Transparent
        Me.LblLayerCot_H.Location = New System.Drawing.Point(8, 76)
        Me.LblLayerCot_H.Name = "LblLayerCot_H"
        Me.LblLayerCot_H.Size = New System.Drawing.Size(84, 16)
        Me.LblLayerCot_H.TabIndex = 8
        Me.LblLayerCot_H.Text = "Cotes"
        Me.LblLayerCot_H.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstLayerCot_H
        '
        Me.LstLayerCot_H.Location = New System.Drawing.Point(96, 72)
        Me.LstLayerCot_H.MaxDropDownItems = 20
        Me.LstLayerCot_H.Name = "LstLayerCot_H"
        Me.LstLayerCot_H.Size = New System.Drawing.Size(395, 21)
        Me.LstLayerCot_H.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.LstLayerCot_H.TabIndex = 9
        Me.LstLayerCot_H.Text = "SSPERCEMENT_H_COTE"
        '
        'LblLayerEti_H
        '
        Me.LblLayerEti_H.BackColor = System.Drawing.Color.Transparent
        Me.LblLayerEti_H.Location = New System.Drawing.Point(8, 52)
        Me.LblLayerEti_H.Name = "LblLayerEti_H"
        Me.LblLayerEti_H.Size = New System.Drawing.Size(84, 16)
        Me.LblLayerEti_H.TabIndex = 4
        Me.LblLayerEti_H.Text = "Etiquette"
        Me.LblLayerEti_H.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstLayerEti_H
        '
        Me.LstLayerEti_H.Location = New System.Drawing.Point(96, 48)
        Me.LstLayerEti_H.MaxDropDownItems = 20
        Me.LstLayerEti_H.Name = "LstLayerEti_H"
        Me.LstLayerEti_H.Size = New System.Drawing.Size(395, 21)
        Me.LstLayerEti_H.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.LstLayerEti_H.TabIndex = 5
        Me.LstLayerEti_H.Text = "SSPERCEMENT_H_ETIQUETTE"
        '
        'OptInsLayerEti
        '
        Me.OptInsLayerEti.Location = New System.Drawing.Point(521, 48)
        Me.OptInsLayerEti.Name = "OptInsLayerEti"
        Me.OptInsLayerEti.Size = New System.Drawing.Size(116, 20)
        Me.OptInsLayerEti.TabIndex = 7
        Me.OptInsLayerEti.Text = "Dans ce calque"
        '
        'LblLayerPer_H
        '
        Me.LblLayerPer_H.BackColor = System.Drawing.Color.Transparent
        Me.LblLayerPer_H.Location = New System.Drawing.Point(8, 28)
        Me.LblLayerPer_H.Name = "LblLayerPer_H"
        Me.LblLayerPer_H.Size = New System.Drawing.Size(84, 16)
        Me.LblLayerPer_H.TabIndex = 0
        Me.LblLayerPer_H.Text = "Percement"
        Me.LblLayerPer_H.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstLayerPer_H
        '
        Appearance51.BackColor = System.Drawing.SystemColors.Window
        Me.LstLayerPer_H.Appearance = Appearance51
        Me.LstLayerPer_H.BackColor = System.Drawing.SystemColors.Window
        Me.LstLayerPer_H.Location = New System.Drawing.Point(96, 24)
        Me.LstLayerPer_H.MaxDropDownItems = 20
        Me.LstLayerPer_H.Name = "LstLayerPer_H"
        Me.LstLayerPer_H.Size = New System.Drawing.Size(395, 21)
        Me.LstLayerPer_H.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.LstLayerPer_H.TabIndex = 1
        Me.LstLayerPer_H.Text = "SSPERCEMENT_H"
        '
        'OptInsLayerPer
        '
        Me.OptInsLayerPer.Location = New System.Drawing.Point(521, 24)
        Me.OptInsLayerPer.Name = "OptInsLayerPer"
        Me.OptInsLayerPer.Size = New System.Drawing.Size(116, 20)
        Me.OptInsLayerPer.TabIndex = 3
        Me.OptInsLayerPer.Text = "Dans ce calque"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.GrpOpt_Eti_V)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpOptInsertEti)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpOpt_Eti_H)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpEtiDivers)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(656, 484)
        '
        'GrpOpt_Eti_V
        '
        Me.GrpOpt_Eti_V.BackColorInternal = System.Drawing.Color.Transparent
        Appearance52.BackColor = System.Drawing.Color.Transparent
        Me.GrpOpt_Eti_V.ContentAreaAppearance = Appearance52
        Me.GrpOpt_Eti_V.Controls.Add(Me.BtnMajEti_V)
        Me.GrpOpt_Eti_V.Controls.Add(Me.BtnAppliquerEti_V)
        Me.GrpOpt_Eti_V.Controls.Add(Me.BtnOpenFile_Eti_V)
        Me.GrpOpt_Eti_V.Controls.Add(Me.BtnOpenFolder_Eti_V)
        Me.GrpOpt_Eti_V.Controls.Add(Me.PbxDwg_Eti_V)
        Me.GrpOpt_Eti_V.Controls.Add(Me.ChpEtiquette_Eti_V)
        Me.GrpOpt_Eti_V.Controls.Add(Me.BtnFileDialogue_Eti_V)
        Appearance53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance53.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpOpt_Eti_V.HeaderAppearance = Appearance53
        Me.GrpOpt_Eti_V.Location = New System.Drawing.Point(6, 204)
        Me.GrpOpt_Eti_V.Name = "GrpOpt_Eti_V"
        Me.GrpOpt_Eti_V.Size = New System.Drawing.Size(645, 137)
        Me.GrpOpt_Eti_V.TabIndex = 7
        Me.GrpOpt_Eti_V.Text = "Etiquette des percements Verticaux"
        Me.GrpOpt_Eti_V.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2000
        '
        'BtnMajEti_V
        '
        Me.BtnMajEti_V.AcceptsFocus = False
        Me.BtnMajEti_V.Location = New System.Drawing.Point(9, 104)
        Me.BtnMajEti_V.Name = "BtnMajEti_V"
        Me.BtnMajEti_V.Size = New System.Drawing.Size(401, 25)
        Me.BtnMajEti_V.TabIndex = 10
        Me.BtnMajEti_V.Text = "Mettre à jour les étiquettes"
        Me.ToolTip.SetToolTip(Me.BtnMajEti_V, "Mettre à jour les étiquettes et appliquer le style...")
        '
        'BtnAppliquerEti_V
        '
        Me.BtnAppliquerEti_V.AcceptsFocus = False
        Me.BtnAppliquerEti_V.Enabled = False
        Me.BtnAppliquerEti_V.Location = New System.Drawing.Point(280, 51)
        Me.BtnAppliquerEti_V.Name = "BtnAppliquerEti_V"
        Me.BtnAppliquerEti_V.Size = New System.Drawing.Size(130, 25)
        Me.BtnAppliquerEti_V.TabIndex = 9
        Me.BtnAppliquerEti_V.Text = "Appliquer"
        Me.ToolTip.SetToolTip(Me.BtnAppliquerEti_V, "Appliquer le style d'étiquette...")
        Me.BtnAppliquerEti_V.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'BtnOpenFile_Eti_V
        '
        Me.BtnOpenFile_Eti_V.AcceptsFocus = False
        Me.BtnOpenFile_Eti_V.Location = New System.Drawing.Point(144, 51)
        Me.BtnOpenFile_Eti_V.Name = "BtnOpenFile_Eti_V"
        Me.BtnOpenFile_Eti_V.Size = New System.Drawing.Size(130, 25)
        Me.BtnOpenFile_Eti_V.TabIndex = 7
        Me.BtnOpenFile_Eti_V.Text = "Ouvrir le fichier"
        Me.ToolTip.SetToolTip(Me.BtnOpenFile_Eti_V, "Ouvrir le dwg de l'étiquette")
        Me.BtnOpenFile_Eti_V.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'BtnOpenFolder_Eti_V
        '
        Me.BtnOpenFolder_Eti_V.AcceptsFocus = False
        Me.BtnOpenFolder_Eti_V.Location = New System.Drawing.Point(8, 51)
        Me.BtnOpenFolder_Eti_V.Name = "BtnOpenFolder_Eti_V"
        Me.BtnOpenFolder_Eti_V.Size = New System.Drawing.Size(130, 25)
        Me.BtnOpenFolder_Eti_V.TabIndex = 6
        Me.BtnOpenFolder_Eti_V.Text = "Ouvrir l'emplacement"
        Me.ToolTip.SetToolTip(Me.BtnOpenFolder_Eti_V, "Ouvrir l'emplacement de l'étiquette")
        Me.BtnOpenFolder_Eti_V.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'PbxDwg_Eti_V
        '
        Me.PbxDwg_Eti_V.BackColor = System.Drawing.Color.White
        Me.PbxDwg_Eti_V.BackColorInternal = System.Drawing.Color.White
        Me.PbxDwg_Eti_V.BorderShadowColor = System.Drawing.Color.Empty
        Me.PbxDwg_Eti_V.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.PbxDwg_Eti_V.Location = New System.Drawing.Point(445, 24)
        Me.PbxDwg_Eti_V.Name = "PbxDwg_Eti_V"
        Me.PbxDwg_Eti_V.Size = New System.Drawing.Size(192, 105)
        Me.PbxDwg_Eti_V.TabIndex = 5
        '
        'ChpEtiquette_Eti_V
        '
        Me.ChpEtiquette_Eti_V.Location = New System.Drawing.Point(8, 24)
        Me.ChpEtiquette_Eti_V.Name = "ChpEtiquette_Eti_V"
        Me.ChpEtiquette_Eti_V.ReadOnly = True
        Me.ChpEtiquette_Eti_V.Size = New System.Drawing.Size(401, 21)
        Me.ChpEtiquette_Eti_V.TabIndex = 0
        '
        'BtnFileDialogue_Eti_V
        '
        Me.BtnFileDialogue_Eti_V.AcceptsFocus = False
        Appearance54.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        Appearance54.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance54.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnFileDialogue_Eti_V.Appearance = Appearance54
        Me.BtnFileDialogue_Eti_V.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnFileDialogue_Eti_V.Location = New System.Drawing.Point(415, 24)
        Me.BtnFileDialogue_Eti_V.Name = "BtnFileDialogue_Eti_V"
        Me.BtnFileDialogue_Eti_V.ShowFocusRect = False
        Me.BtnFileDialogue_Eti_V.Size = New System.Drawing.Size(24, 20)
        Me.BtnFileDialogue_Eti_V.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.BtnFileDialogue_Eti_V, "Rechercher l'étiquette")
        '
        'GrpOptInsertEti
        '
        Appearance55.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptInsertEti.ContentAreaAppearance = Appearance55
        Me.GrpOptInsertEti.Controls.Add(Me.OptInsEtiquette)
        Me.GrpOptInsertEti.Location = New System.Drawing.Point(7, 3)
        Me.GrpOptInsertEti.Name = "GrpOptInsertEti"
        Me.GrpOptInsertEti.Size = New System.Drawing.Size(644, 56)
        Me.GrpOptInsertEti.TabIndex = 6
        Me.GrpOptInsertEti.Text = "Option d'insertion de l'étiquette"
        Me.GrpOptInsertEti.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2000
        '
        'OptInsEtiquette
        '
        Me.OptInsEtiquette.Location = New System.Drawing.Point(8, 25)
        Me.OptInsEtiquette.Name = "OptInsEtiquette"
        Me.OptInsEtiquette.Size = New System.Drawing.Size(631, 20)
        Me.OptInsEtiquette.TabIndex = 12
        Me.OptInsEtiquette.Text = "Etiquette à l'insertion du Percement"
        '
        'GrpOpt_Eti_H
        '
        Me.GrpOpt_Eti_H.BackColorInternal = System.Drawing.Color.Transparent
        Appearance56.BackColor = System.Drawing.Color.Transparent
        Me.GrpOpt_Eti_H.ContentAreaAppearance = Appearance56
        Me.GrpOpt_Eti_H.Controls.Add(Me.BtnMajEti_H)
        Me.GrpOpt_Eti_H.Controls.Add(Me.BtnAppliquerEti_H)
        Me.GrpOpt_Eti_H.Controls.Add(Me.BtnOpenFile_Eti_H)
        Me.GrpOpt_Eti_H.Controls.Add(Me.BtnOpenFolder_Eti_H)
        Me.GrpOpt_Eti_H.Controls.Add(Me.PbxDwg_Eti_H)
        Me.GrpOpt_Eti_H.Controls.Add(Me.ChpEtiquette_Eti_H)
        Me.GrpOpt_Eti_H.Controls.Add(Me.BtnFileDialogue_Eti_H)
        Appearance57.BackColor = System.Drawing.Color.Yellow
        Appearance57.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpOpt_Eti_H.HeaderAppearance = Appearance57
        Me.GrpOpt_Eti_H.Location = New System.Drawing.Point(6, 63)
        Me.GrpOpt_Eti_H.Name = "GrpOpt_Eti_H"
        Me.GrpOpt_Eti_H.Size = New System.Drawing.Size(645, 137)
        Me.GrpOpt_Eti_H.TabIndex = 5
        Me.GrpOpt_Eti_H.Text = "Etiquette des percements Horizontaux"
        Me.GrpOpt_Eti_H.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2000
        '
        'BtnMajEti_H
        '
        Me.BtnMajEti_H.AcceptsFocus = False
        Me.BtnMajEti_H.Location = New System.Drawing.Point(9, 104)
        Me.BtnMajEti_H.Name = "BtnMajEti_H"
        Me.BtnMajEti_H.Size = New System.Drawing.Size(401, 25)
        Me.BtnMajEti_H.TabIndex = 9
        Me.BtnMajEti_H.Text = "Mettre à jour les étiquettes"
        Me.ToolTip.SetToolTip(Me.BtnMajEti_H, "Mettre à jour les étiquettes et appliquer le style...")
        '
        'BtnAppliquerEti_H
        '
        Me.BtnAppliquerEti_H.AcceptsFocus = False
        Me.BtnAppliquerEti_H.Enabled = False
        Me.BtnAppliquerEti_H.Location = New System.Drawing.Point(280, 51)
        Me.BtnAppliquerEti_H.Name = "BtnAppliquerEti_H"
        Me.BtnAppliquerEti_H.Size = New System.Drawing.Size(130, 25)
        Me.BtnAppliquerEti_H.TabIndex = 8
        Me.BtnAppliquerEti_H.Text = "Appliquer"
        Me.ToolTip.SetToolTip(Me.BtnAppliquerEti_H, "Appliquer le style d'étiquette...")
        Me.BtnAppliquerEti_H.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'BtnOpenFile_Eti_H
        '
        Me.BtnOpenFile_Eti_H.AcceptsFocus = False
        Me.BtnOpenFile_Eti_H.Location = New System.Drawing.Point(144, 51)
        Me.BtnOpenFile_Eti_H.Name = "BtnOpenFile_Eti_H"
        Me.BtnOpenFile_Eti_H.Size = New System.Drawing.Size(130, 25)
        Me.BtnOpenFile_Eti_H.TabIndex = 7
        Me.BtnOpenFile_Eti_H.Text = "Ouvrir le fichier"
        Me.ToolTip.SetToolTip(Me.BtnOpenFile_Eti_H, "Ouvrir le dwg de l'étiquette")
        Me.BtnOpenFile_Eti_H.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'BtnOpenFolder_Eti_H
        '
        Me.BtnOpenFolder_Eti_H.AcceptsFocus = False
        Me.BtnOpenFolder_Eti_H.Location = New System.Drawing.Point(8, 51)
        Me.BtnOpenFolder_Eti_H.Name = "BtnOpenFolder_Eti_H"
        Me.BtnOpenFolder_Eti_H.Size = New System.Drawing.Size(130, 25)
        Me.BtnOpenFolder_Eti_H.TabIndex = 6
        Me.BtnOpenFolder_Eti_H.Text = "Ouvrir l'emplacement"
        Me.ToolTip.SetToolTip(Me.BtnOpenFolder_Eti_H, "Ouvrir l'emplacement de l'étiquette")
        Me.BtnOpenFolder_Eti_H.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'PbxDwg_Eti_H
        '
        Me.PbxDwg_Eti_H.BackColor = System.Drawing.Color.White
        Me.PbxDwg_Eti_H.BackColorInternal = System.Drawing.Color.White
        Me.PbxDwg_Eti_H.BorderShadowColor = System.Drawing.Color.Empty
        Me.PbxDwg_Eti_H.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.PbxDwg_Eti_H.Location = New System.Drawing.Point(445, 24)
        Me.PbxDwg_Eti_H.Name = "PbxDwg_Eti_H"
        Me.PbxDwg_Eti_H.Size = New System.Drawing.Size(192, 105)
        Me.PbxDwg_Eti_H.TabIndex = 5
        '
        'ChpEtiquette_Eti_H
        '
        Me.ChpEtiquette_Eti_H.Location = New System.Drawing.Point(8, 24)
        Me.ChpEtiquette_Eti_H.Name = "ChpEtiquette_Eti_H"
        Me.ChpEtiquette_Eti_H.ReadOnly = True
        Me.ChpEtiquette_Eti_H.Size = New System.Drawing.Size(401, 21)
        Me.ChpEtiquette_Eti_H.TabIndex = 0
        '
        'BtnFileDialogue_Eti_H
        '
        Me.BtnFileDialogue_Eti_H.AcceptsFocus = False
        Appearance58.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        Appearance58.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance58.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnFileDialogue_Eti_H.Appearance = Appearance58
        Me.BtnFileDialogue_Eti_H.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnFileDialogue_Eti_H.Location = New System.Drawing.Point(415, 24)
        Me.BtnFileDialogue_Eti_H.Name = "BtnFileDialogue_Eti_H"
        Me.BtnFileDialogue_Eti_H.ShowFocusRect = False
        Me.BtnFileDialogue_Eti_H.Size = New System.Drawing.Size(24, 20)
        Me.BtnFileDialogue_Eti_H.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.BtnFileDialogue_Eti_H, "Rechercher l'étiquette")
        '
        'GrpEtiDivers
        '
        Appearance59.BackColor = System.Drawing.Color.Transparent
        Me.GrpEtiDivers.Appearance = Appearance59
        Me.GrpEtiDivers.BackColorInternal = System.Drawing.Color.Transparent
        Appearance60.BackColor = System.Drawing.Color.Transparent
        Me.GrpEtiDivers.ContentAreaAppearance = Appearance60
        Me.GrpEtiDivers.Controls.Add(Me.ChpEtiDoglegLength)
        Me.GrpEtiDivers.Controls.Add(Me.LblEtiDoglegLength)
        Me.GrpEtiDivers.Controls.Add(Me.ChpEtiBreakSize)
        Me.GrpEtiDivers.Controls.Add(Me.LblEtiBreakSize)
        Me.GrpEtiDivers.Controls.Add(Me.ChpEtiArrowSize)
        Me.GrpEtiDivers.Controls.Add(Me.ChpEtiScale)
        Me.GrpEtiDivers.Controls.Add(Me.LblEtiArrowSize)
        Me.GrpEtiDivers.Controls.Add(Me.LblEtiScale)
        Appearance61.BackColor = System.Drawing.Color.Silver
        Appearance61.BackColor2 = System.Drawing.Color.Gray
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpEtiDivers.HeaderAppearance = Appearance61
        Me.GrpEtiDivers.Location = New System.Drawing.Point(6, 344)
        Me.GrpEtiDivers.Name = "GrpEtiDivers"
        Me.GrpEtiDivers.Size = New System.Drawing.Size(645, 137)
        Me.GrpEtiDivers.TabIndex = 4
        Me.GrpEtiDivers.Text = "Divers"
        Me.GrpEtiDivers.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpEtiDoglegLength
        '
        Me.ChpEtiDoglegLength.BackColor = System.Drawing.SystemColors.Window
        Me.ChpEtiDoglegLength.CustomNumFormat = "{0:0.00}"
        Me.ChpEtiDoglegLength.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpEtiDoglegLength.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpEtiDoglegLength.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpEtiDoglegLength.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpEtiDoglegLength.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpEtiDoglegLength.Location = New System.Drawing.Point(200, 108)
        Me.ChpEtiDoglegLength.Name = "ChpEtiDoglegLength"
        Me.ChpEtiDoglegLength.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpEtiDoglegLength.Size = New System.Drawing.Size(60, 20)
        Me.ChpEtiDoglegLength.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpEtiDoglegLength.TabIndex = 22
        Me.ChpEtiDoglegLength.Text = "50.00"
        Me.ChpEtiDoglegLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpEtiDoglegLength.TextHold = "50.00"
        Me.ChpEtiDoglegLength.Value = CType(50, Double)
        '
        'LblEtiDoglegLength
        '
        Appearance62.TextHAlignAsString = "Left"
        Appearance62.TextVAlignAsString = "Middle"
        Me.LblEtiDoglegLength.Appearance = Appearance62
        Me.LblEtiDoglegLength.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblEtiDoglegLength.Location = New System.Drawing.Point(8, 107)
        Me.LblEtiDoglegLength.Name = "LblEtiDoglegLength"
        Me.LblEtiDoglegLength.Size = New System.Drawing.Size(186, 21)
        Me.LblEtiDoglegLength.TabIndex = 21
        Me.LblEtiDoglegLength.Text = "Longueur de la ligne de guidage"
        '
        'ChpEtiBreakSize
        '
        Me.ChpEtiBreakSize.BackColor = System.Drawing.SystemColors.Window
        Me.ChpEtiBreakSize.CustomNumFormat = "{0:0.00}"
        Me.ChpEtiBreakSize.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpEtiBreakSize.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpEtiBreakSize.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpEtiBreakSize.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpEtiBreakSize.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpEtiBreakSize.Location = New System.Drawing.Point(200, 82)
        Me.ChpEtiBreakSize.Name = "ChpEtiBreakSize"
        Me.ChpEtiBreakSize.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpEtiBreakSize.Size = New System.Drawing.Size(60, 20)
        Me.ChpEtiBreakSize.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpEtiBreakSize.TabIndex = 20
        Me.ChpEtiBreakSize.Text = "20.00"
        Me.ChpEtiBreakSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpEtiBreakSize.TextHold = "20.00"
        Me.ChpEtiBreakSize.Value = CType(20, Double)
        '
        'LblEtiBreakSize
        '
        Appearance63.TextHAlignAsString = "Left"
        Appearance63.TextVAlignAsString = "Middle"
        Me.LblEtiBreakSize.Appearance = Appearance63
        Me.LblEtiBreakSize.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblEtiBreakSize.Location = New System.Drawing.Point(8, 81)
        Me.LblEtiBreakSize.Name = "LblEtiBreakSize"
        Me.LblEtiBreakSize.Size = New System.Drawing.Size(186, 21)
        Me.LblEtiBreakSize.TabIndex = 19
        Me.LblEtiBreakSize.Text = "Coupure de la ligne de repère"
        '
        'ChpEtiArrowSize
        '
        Me.ChpEtiArrowSize.BackColor = System.Drawing.SystemColors.Window
        Me.ChpEtiArrowSize.CustomNumFormat = "{0:0.00}"
        Me.ChpEtiArrowSize.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpEtiArrowSize.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpEtiArrowSize.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpEtiArrowSize.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpEtiArrowSize.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpEtiArrowSize.Location = New System.Drawing.Point(200, 56)
        Me.ChpEtiArrowSize.Name = "ChpEtiArrowSize"
        Me.ChpEtiArrowSize.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpEtiArrowSize.Size = New System.Drawing.Size(60, 20)
        Me.ChpEtiArrowSize.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpEtiArrowSize.TabIndex = 16
        Me.ChpEtiArrowSize.Text = "40.00"
        Me.ChpEtiArrowSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpEtiArrowSize.TextHold = "40.00"
        Me.ChpEtiArrowSize.Value = CType(40, Double)
        '
        'ChpEtiScale
        '
        Me.ChpEtiScale.BackColor = System.Drawing.SystemColors.Window
        Me.ChpEtiScale.CustomNumFormat = "{0:0.00}"
        Me.ChpEtiScale.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpEtiScale.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpEtiScale.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpEtiScale.Format = GaldaNex.TextBoxPlus.FormatType.cmAff
        Me.ChpEtiScale.FormatNumType = GaldaNex.TextBoxPlus.NumType.Real
        Me.ChpEtiScale.Location = New System.Drawing.Point(200, 30)
        Me.ChpEtiScale.Name = "ChpEtiScale"
        Me.ChpEtiScale.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpEtiScale.Size = New System.Drawing.Size(60, 20)
        Me.ChpEtiScale.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpEtiScale.TabIndex = 14
        Me.ChpEtiScale.Text = "1.00"
        Me.ChpEtiScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpEtiScale.TextHold = "1.00"
        Me.ChpEtiScale.Value = CType(1, Double)
        '
        'LblEtiArrowSize
        '
        Appearance64.TextHAlignAsString = "Left"
        Appearance64.TextVAlignAsString = "Middle"
        Me.LblEtiArrowSize.Appearance = Appearance64
        Me.LblEtiArrowSize.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblEtiArrowSize.Location = New System.Drawing.Point(8, 55)
        Me.LblEtiArrowSize.Name = "LblEtiArrowSize"
        Me.LblEtiArrowSize.Size = New System.Drawing.Size(186, 21)
        Me.LblEtiArrowSize.TabIndex = 15
        Me.LblEtiArrowSize.Text = "Taille de la flèche"
        '
        'LblEtiScale
        '
        Appearance65.TextHAlignAsString = "Left"
        Appearance65.TextVAlignAsString = "Middle"
        Me.LblEtiScale.Appearance = Appearance65
        Me.LblEtiScale.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblEtiScale.Location = New System.Drawing.Point(8, 29)
        Me.LblEtiScale.Name = "LblEtiScale"
        Me.LblEtiScale.Size = New System.Drawing.Size(186, 21)
        Me.LblEtiScale.TabIndex = 13
        Me.LblEtiScale.Text = "Echelle d'insertion de l'étiquette"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 520)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 2
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(569, 520)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAppliquer.Location = New System.Drawing.Point(467, 520)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 1
        Me.BtnAppliquer.Text = "&Appliquer"
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.TabPagePercement)
        Me.Tab.Controls.Add(Me.TabPageOptions)
        Me.Tab.Controls.Add(Me.UltraTabPageControl3)
        Me.Tab.Location = New System.Drawing.Point(5, 5)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(660, 510)
        Me.Tab.TabIndex = 3
        UltraTab3.Key = "Percement"
        UltraTab3.TabPage = Me.TabPagePercement
        UltraTab3.Text = "Percement"
        UltraTab4.Key = "TbOptLayers"
        UltraTab4.TabPage = Me.TabPageOptions
        UltraTab4.Text = "Options dossier, calques, transparence..."
        UltraTab5.Key = "TbOptEti"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Options Etiquette / Divers"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab4, UltraTab5})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(656, 484)
        '
        'ImgPBOX
        '
        Me.ImgPBOX.ImageStream = CType(resources.GetObject("ImgPBOX.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgPBOX.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgPBOX.Images.SetKeyName(0, "SSCVSPBox56.bmp")
        Me.ImgPBOX.Images.SetKeyName(1, "SSCVSPBox63.bmp")
        Me.ImgPBOX.Images.SetKeyName(2, "SSCVSPBox75.bmp")
        Me.ImgPBOX.Images.SetKeyName(3, "SSCVSPBox90.bmp")
        Me.ImgPBOX.Images.SetKeyName(4, "SSCVSPBox110.bmp")
        Me.ImgPBOX.Images.SetKeyName(5, "SSCVSPBox125.bmp")
        Me.ImgPBOX.Images.SetKeyName(6, "SSCVSPBox160.bmp")
        Me.ImgPBOX.Images.SetKeyName(7, "SSCVSPBox200.bmp")
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'TrbTransparency
        '
        Appearance66.BackColor = System.Drawing.Color.Transparent
        Me.TrbTransparency.Appearance = Appearance66
        Me.TrbTransparency.BackColor = System.Drawing.Color.Transparent
        Me.TrbTransparency.BackColorInternal = System.Drawing.Color.Transparent
        Me.TrbTransparency.Location = New System.Drawing.Point(225, 26)
        Me.TrbTransparency.MaxValue = 90
        Me.TrbTransparency.Name = "TrbTransparency"
        Me.TrbTransparency.Size = New System.Drawing.Size(162, 23)
        Me.TrbTransparency.TabIndex = 12
        Me.TrbTransparency.TrackClickAction = Infragistics.Win.UltraWinEditors.TrackClickAction.MoveToMouse
        Me.TrbTransparency.Value = 50
        Me.TrbTransparency.ValueObject = CType(50, Object)
        Me.TrbTransparency.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Office2007
        '
        'CFAcPercement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(670, 556)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcPercement"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Création de Percements"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GrpOptType_H, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptType_H.ResumeLayout(False)
        CType(Me.OptTypeSIA_H, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.GrpOptType_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptType_V.ResumeLayout(False)
        CType(Me.OptTypeSIA_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePercement.ResumeLayout(False)
        CType(Me.TabType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabType.ResumeLayout(False)
        CType(Me.GrpApparence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpApparence.ResumeLayout(False)
        Me.GrpApparence.PerformLayout()
        CType(Me.ChpTransparencyCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrbTransparencyCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbTMStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpRefSolText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbGenre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptSIA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptPointBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptPointBase.ResumeLayout(False)
        Me.GrpOptPointBase.PerformLayout()
        CType(Me.OptInsBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpRectangle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpRectangle.ResumeLayout(False)
        Me.GrpRectangle.PerformLayout()
        CType(Me.CbPbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptCombiné, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOptions.ResumeLayout(False)
        CType(Me.GrpLayersList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLayersList.ResumeLayout(False)
        CType(Me.GrpTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTransparency.ResumeLayout(False)
        Me.GrpTransparency.PerformLayout()
        CType(Me.TrbTransparencyDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpTransparencyDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptLayers.ResumeLayout(False)
        CType(Me.GrpLayers_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLayers_V.ResumeLayout(False)
        Me.GrpLayers_V.PerformLayout()
        CType(Me.LstLayerCot_V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLayerEti_V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLayerPer_V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDossier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDossier.ResumeLayout(False)
        Me.GrpDossier.PerformLayout()
        CType(Me.ChpDirPercement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpFilePercement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpLayers_H, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLayers_H.ResumeLayout(False)
        Me.GrpLayers_H.PerformLayout()
        CType(Me.LstLayerCot_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLayerEti_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLayerPer_H, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.GrpOpt_Eti_V, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOpt_Eti_V.ResumeLayout(False)
        Me.GrpOpt_Eti_V.PerformLayout()
        CType(Me.ChpEtiquette_Eti_V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptInsertEti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptInsertEti.ResumeLayout(False)
        CType(Me.GrpOpt_Eti_H, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOpt_Eti_H.ResumeLayout(False)
        Me.GrpOpt_Eti_H.PerformLayout()
        CType(Me.ChpEtiquette_Eti_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpEtiDivers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpEtiDivers.ResumeLayout(False)
        Me.GrpEtiDivers.PerformLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        CType(Me.TrbTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
