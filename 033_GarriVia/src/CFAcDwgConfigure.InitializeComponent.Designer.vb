Partial Class CFAcDwgConfigure
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcDwgConfigure))
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Insbase (0,0,0)", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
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
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler ", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs de la configuration courante au dessin", Infragistics.Win.ToolTipImage.[Default], "Actions :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sauve le nom du Fichier de configuation par défaut dans le registre", Infragistics.Win.ToolTipImage.[Default], "Actions :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enregistre la configuration courante dans le Fichier de configuration par défaut", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Restaure une configuration depuis le Fichier de configuration par défaut", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpDialogues = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblFILEDIA = New Infragistics.Win.Misc.UltraLabel()
        Me.LblCMDDIA = New Infragistics.Win.Misc.UltraLabel()
        Me.LblATTDIA = New Infragistics.Win.Misc.UltraLabel()
        Me.CbFILEDIA = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbCMDDIA = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbATTDIA = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpGrille = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpLIMMAXY = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpLIMMAXX = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblLIMMAX = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpLIMMINY = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpLIMMINX = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblLIMMIN = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpSNAPUNITY = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpSNAPUNITX = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblSNAPUNIT = New Infragistics.Win.Misc.UltraLabel()
        Me.LblY1 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpGRIDUNITY = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblX1 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpGRIDUNITX = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblGRIDUNIT = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpUnits = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblAUPREC = New Infragistics.Win.Misc.UltraLabel()
        Me.LblLUPREC = New Infragistics.Win.Misc.UltraLabel()
        Me.LblAUNITS = New Infragistics.Win.Misc.UltraLabel()
        Me.LblLUNITS = New Infragistics.Win.Misc.UltraLabel()
        Me.LblCoords = New Infragistics.Win.Misc.UltraLabel()
        Me.CbAUPREC = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbLUPREC = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbAUNITS = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbLUNITS = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbCOORDS = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpLayers = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptLayers = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraComboEditor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ImageList_Nodal = New System.Windows.Forms.ImageList(Me.components)
        Me.LblLayers = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpNodal = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblPDSIZEUNIT = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpPDSIZE = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.OptPDSIZE = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.LblPDSIZE = New Infragistics.Win.Misc.UltraLabel()
        Me.CbPDMODE = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblPDMODE = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpTypeLine = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpLTSCALE = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblLTSCALE = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpInsbase = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnClearInsBase = New Infragistics.Win.Misc.UltraButton()
        Me.LblZ = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpINSBASEZ = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpINSBASEY = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpINSBASEX = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblINSBASE = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpEffets = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptVertical = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptReflet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptReverse = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpTextAngleOblique = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblAngleOblique = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpTextExpension = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblExpension = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpPolice = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpTextSize = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblHauteurTexte = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPoliceStyle = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPoliceName = New Infragistics.Win.Misc.UltraLabel()
        Me.LblStyleName = New Infragistics.Win.Misc.UltraLabel()
        Me.CbPoliceStyle = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbPoliceNames = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ImageList_Fonts = New System.Windows.Forms.ImageList(Me.components)
        Me.CbTextStyles = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.GrpVarTexte = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpTEXTQLTY = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblTEXTQLTY = New Infragistics.Win.Misc.UltraLabel()
        Me.LblMIRRTEXT = New Infragistics.Win.Misc.UltraLabel()
        Me.LblQTEXTMODE = New Infragistics.Win.Misc.UltraLabel()
        Me.LblTEXTFILL = New Infragistics.Win.Misc.UltraLabel()
        Me.CbMIRRTEXT = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbQTEXTMODE = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbTEXTFILL = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.LblRemarques = New Infragistics.Win.Misc.UltraLabel()
        Me.LblRemaques = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpFileXML = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnDefCfg = New Infragistics.Win.Misc.UltraButton()
        Me.LblFicDefaut = New System.Windows.Forms.Label()
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.BtnSave = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDefault = New Infragistics.Win.Misc.UltraButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpDialogues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDialogues.SuspendLayout()
        CType(Me.CbFILEDIA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbCMDDIA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbATTDIA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.GrpGrille, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpGrille.SuspendLayout()
        CType(Me.ChpLIMMAXY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLIMMAXX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLIMMINY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLIMMINX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpSNAPUNITY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpSNAPUNITX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpGRIDUNITY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpGRIDUNITX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpUnits.SuspendLayout()
        CType(Me.CbAUPREC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLUPREC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbAUNITS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLUNITS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbCOORDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.GrpLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLayers.SuspendLayout()
        CType(Me.OptLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpNodal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpNodal.SuspendLayout()
        CType(Me.ChpPDSIZE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptPDSIZE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbPDMODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpTypeLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTypeLine.SuspendLayout()
        CType(Me.ChpLTSCALE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpInsbase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpInsbase.SuspendLayout()
        CType(Me.ChpINSBASEZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpINSBASEY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpINSBASEX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.GrpEffets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpEffets.SuspendLayout()
        CType(Me.OptVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptReflet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptReverse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpTextAngleOblique, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpTextExpension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpPolice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpPolice.SuspendLayout()
        CType(Me.ChpTextSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbPoliceStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbPoliceNames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbTextStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpVarTexte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpVarTexte.SuspendLayout()
        CType(Me.ChpTEXTQLTY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbMIRRTEXT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbQTEXTMODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbTEXTFILL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptions.SuspendLayout()
        CType(Me.ChpFileXML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpDialogues)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(571, 404)
        '
        'GrpDialogues
        '
        Me.GrpDialogues.CaptionAlignment = CType(1, Infragistics.Win.Misc.GroupBoxCaptionAlignment)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpDialogues.ContentAreaAppearance = Appearance1
        Me.GrpDialogues.Controls.Add(Me.LblFILEDIA)
        Me.GrpDialogues.Controls.Add(Me.LblCMDDIA)
        Me.GrpDialogues.Controls.Add(Me.LblATTDIA)
        Me.GrpDialogues.Controls.Add(Me.CbFILEDIA)
        Me.GrpDialogues.Controls.Add(Me.CbCMDDIA)
        Me.GrpDialogues.Controls.Add(Me.CbATTDIA)
        Appearance2.BackColor = System.Drawing.Color.Silver
        Appearance2.BackColor2 = System.Drawing.Color.Gray
        Appearance2.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpDialogues.HeaderAppearance = Appearance2
        Me.GrpDialogues.Location = New System.Drawing.Point(10, 10)
        Me.GrpDialogues.Name = "GrpDialogues"
        Me.GrpDialogues.Size = New System.Drawing.Size(550, 120)
        Me.GrpDialogues.TabIndex = 4
        Me.GrpDialogues.Text = "Dialogues"
        Me.GrpDialogues.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'LblFILEDIA
        '
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblFILEDIA.Appearance = Appearance3
        Me.LblFILEDIA.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblFILEDIA.Location = New System.Drawing.Point(10, 84)
        Me.LblFILEDIA.Name = "LblFILEDIA"
        Me.LblFILEDIA.Size = New System.Drawing.Size(120, 21)
        Me.LblFILEDIA.TabIndex = 18
        Me.LblFILEDIA.Text = "FILEDIA"
        '
        'LblCMDDIA
        '
        Appearance4.TextVAlignAsString = "Middle"
        Me.LblCMDDIA.Appearance = Appearance4
        Me.LblCMDDIA.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCMDDIA.Location = New System.Drawing.Point(10, 57)
        Me.LblCMDDIA.Name = "LblCMDDIA"
        Me.LblCMDDIA.Size = New System.Drawing.Size(120, 21)
        Me.LblCMDDIA.TabIndex = 17
        Me.LblCMDDIA.Text = "CMDDIA"
        '
        'LblATTDIA
        '
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblATTDIA.Appearance = Appearance5
        Me.LblATTDIA.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblATTDIA.Location = New System.Drawing.Point(10, 30)
        Me.LblATTDIA.Name = "LblATTDIA"
        Me.LblATTDIA.Size = New System.Drawing.Size(120, 21)
        Me.LblATTDIA.TabIndex = 16
        Me.LblATTDIA.Text = "ATTDIA"
        '
        'CbFILEDIA
        '
        Me.CbFILEDIA.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbFILEDIA.Location = New System.Drawing.Point(136, 84)
        Me.CbFILEDIA.Name = "CbFILEDIA"
        Me.CbFILEDIA.Size = New System.Drawing.Size(398, 21)
        Me.CbFILEDIA.TabIndex = 4
        '
        'CbCMDDIA
        '
        Me.CbCMDDIA.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbCMDDIA.Location = New System.Drawing.Point(136, 57)
        Me.CbCMDDIA.Name = "CbCMDDIA"
        Me.CbCMDDIA.Size = New System.Drawing.Size(398, 21)
        Me.CbCMDDIA.TabIndex = 3
        '
        'CbATTDIA
        '
        Me.CbATTDIA.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbATTDIA.Location = New System.Drawing.Point(136, 30)
        Me.CbATTDIA.Name = "CbATTDIA"
        Me.CbATTDIA.Size = New System.Drawing.Size(398, 21)
        Me.CbATTDIA.TabIndex = 2
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.GrpGrille)
        Me.UltraTabPageControl2.Controls.Add(Me.GrpUnits)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(571, 404)
        '
        'GrpGrille
        '
        Me.GrpGrille.CaptionAlignment = CType(1, Infragistics.Win.Misc.GroupBoxCaptionAlignment)
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.GrpGrille.ContentAreaAppearance = Appearance6
        Me.GrpGrille.Controls.Add(Me.UltraLabel7)
        Me.GrpGrille.Controls.Add(Me.ChpLIMMAXY)
        Me.GrpGrille.Controls.Add(Me.UltraLabel8)
        Me.GrpGrille.Controls.Add(Me.ChpLIMMAXX)
        Me.GrpGrille.Controls.Add(Me.LblLIMMAX)
        Me.GrpGrille.Controls.Add(Me.UltraLabel4)
        Me.GrpGrille.Controls.Add(Me.ChpLIMMINY)
        Me.GrpGrille.Controls.Add(Me.UltraLabel5)
        Me.GrpGrille.Controls.Add(Me.ChpLIMMINX)
        Me.GrpGrille.Controls.Add(Me.LblLIMMIN)
        Me.GrpGrille.Controls.Add(Me.UltraLabel1)
        Me.GrpGrille.Controls.Add(Me.ChpSNAPUNITY)
        Me.GrpGrille.Controls.Add(Me.UltraLabel2)
        Me.GrpGrille.Controls.Add(Me.ChpSNAPUNITX)
        Me.GrpGrille.Controls.Add(Me.LblSNAPUNIT)
        Me.GrpGrille.Controls.Add(Me.LblY1)
        Me.GrpGrille.Controls.Add(Me.ChpGRIDUNITY)
        Me.GrpGrille.Controls.Add(Me.LblX1)
        Me.GrpGrille.Controls.Add(Me.ChpGRIDUNITX)
        Me.GrpGrille.Controls.Add(Me.LblGRIDUNIT)
        Appearance7.BackColor = System.Drawing.Color.Silver
        Appearance7.BackColor2 = System.Drawing.Color.Gray
        Appearance7.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpGrille.HeaderAppearance = Appearance7
        Me.GrpGrille.Location = New System.Drawing.Point(10, 132)
        Me.GrpGrille.Name = "GrpGrille"
        Me.GrpGrille.Size = New System.Drawing.Size(550, 140)
        Me.GrpGrille.TabIndex = 5
        Me.GrpGrille.Text = "Grille / Résolution"
        Me.GrpGrille.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraLabel7
        '
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance8
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(416, 111)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(21, 21)
        Me.UltraLabel7.TabIndex = 31
        Me.UltraLabel7.Text = "Y"
        '
        'ChpLIMMAXY
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.ChpLIMMAXY.Appearance = Appearance9
        Me.ChpLIMMAXY.Location = New System.Drawing.Point(290, 111)
        Me.ChpLIMMAXY.Name = "ChpLIMMAXY"
        Me.ChpLIMMAXY.Size = New System.Drawing.Size(120, 21)
        Me.ChpLIMMAXY.TabIndex = 30
        Me.ChpLIMMAXY.Text = "0.00"
        '
        'UltraLabel8
        '
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance10
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(262, 111)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(21, 21)
        Me.UltraLabel8.TabIndex = 29
        Me.UltraLabel8.Text = "X"
        '
        'ChpLIMMAXX
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.ChpLIMMAXX.Appearance = Appearance11
        Me.ChpLIMMAXX.Location = New System.Drawing.Point(136, 111)
        Me.ChpLIMMAXX.Name = "ChpLIMMAXX"
        Me.ChpLIMMAXX.Size = New System.Drawing.Size(120, 21)
        Me.ChpLIMMAXX.TabIndex = 28
        Me.ChpLIMMAXX.Text = "0.00"
        '
        'LblLIMMAX
        '
        Appearance12.TextVAlignAsString = "Middle"
        Me.LblLIMMAX.Appearance = Appearance12
        Me.LblLIMMAX.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLIMMAX.Location = New System.Drawing.Point(10, 111)
        Me.LblLIMMAX.Name = "LblLIMMAX"
        Me.LblLIMMAX.Size = New System.Drawing.Size(120, 21)
        Me.LblLIMMAX.TabIndex = 27
        Me.LblLIMMAX.Text = "LIMMAX"
        '
        'UltraLabel4
        '
        Appearance13.TextHAlignAsString = "Center"
        Appearance13.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance13
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(416, 84)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(21, 21)
        Me.UltraLabel4.TabIndex = 26
        Me.UltraLabel4.Text = "Y"
        '
        'ChpLIMMINY
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.ChpLIMMINY.Appearance = Appearance14
        Me.ChpLIMMINY.Location = New System.Drawing.Point(290, 84)
        Me.ChpLIMMINY.Name = "ChpLIMMINY"
        Me.ChpLIMMINY.Size = New System.Drawing.Size(120, 21)
        Me.ChpLIMMINY.TabIndex = 25
        Me.ChpLIMMINY.Text = "0.00"
        '
        'UltraLabel5
        '
        Appearance15.TextHAlignAsString = "Center"
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance15
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(262, 84)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(21, 21)
        Me.UltraLabel5.TabIndex = 24
        Me.UltraLabel5.Text = "X"
        '
        'ChpLIMMINX
        '
        Appearance16.TextHAlignAsString = "Right"
        Me.ChpLIMMINX.Appearance = Appearance16
        Me.ChpLIMMINX.Location = New System.Drawing.Point(136, 84)
        Me.ChpLIMMINX.Name = "ChpLIMMINX"
        Me.ChpLIMMINX.Size = New System.Drawing.Size(120, 21)
        Me.ChpLIMMINX.TabIndex = 23
        Me.ChpLIMMINX.Text = "0.00"
        '
        'LblLIMMIN
        '
        Appearance17.TextVAlignAsString = "Middle"
        Me.LblLIMMIN.Appearance = Appearance17
        Me.LblLIMMIN.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLIMMIN.Location = New System.Drawing.Point(10, 84)
        Me.LblLIMMIN.Name = "LblLIMMIN"
        Me.LblLIMMIN.Size = New System.Drawing.Size(120, 21)
        Me.LblLIMMIN.TabIndex = 22
        Me.LblLIMMIN.Text = "LIMMIN"
        '
        'UltraLabel1
        '
        Appearance18.TextHAlignAsString = "Center"
        Appearance18.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance18
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(416, 57)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(21, 21)
        Me.UltraLabel1.TabIndex = 21
        Me.UltraLabel1.Text = "Y"
        '
        'ChpSNAPUNITY
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.ChpSNAPUNITY.Appearance = Appearance19
        Me.ChpSNAPUNITY.Location = New System.Drawing.Point(290, 57)
        Me.ChpSNAPUNITY.Name = "ChpSNAPUNITY"
        Me.ChpSNAPUNITY.Size = New System.Drawing.Size(120, 21)
        Me.ChpSNAPUNITY.TabIndex = 20
        Me.ChpSNAPUNITY.Text = "0.00"
        '
        'UltraLabel2
        '
        Appearance20.TextHAlignAsString = "Center"
        Appearance20.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance20
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(262, 57)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(21, 21)
        Me.UltraLabel2.TabIndex = 19
        Me.UltraLabel2.Text = "X"
        '
        'ChpSNAPUNITX
        '
        Appearance21.TextHAlignAsString = "Right"
        Me.ChpSNAPUNITX.Appearance = Appearance21
        Me.ChpSNAPUNITX.Location = New System.Drawing.Point(136, 57)
        Me.ChpSNAPUNITX.Name = "ChpSNAPUNITX"
        Me.ChpSNAPUNITX.Size = New System.Drawing.Size(120, 21)
        Me.ChpSNAPUNITX.TabIndex = 18
        Me.ChpSNAPUNITX.Text = "0.00"
        '
        'LblSNAPUNIT
        '
        Appearance22.TextVAlignAsString = "Middle"
        Me.LblSNAPUNIT.Appearance = Appearance22
        Me.LblSNAPUNIT.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblSNAPUNIT.Location = New System.Drawing.Point(10, 57)
        Me.LblSNAPUNIT.Name = "LblSNAPUNIT"
        Me.LblSNAPUNIT.Size = New System.Drawing.Size(120, 21)
        Me.LblSNAPUNIT.TabIndex = 17
        Me.LblSNAPUNIT.Text = "SNAPUNIT"
        '
        'LblY1
        '
        Appearance23.TextHAlignAsString = "Center"
        Appearance23.TextVAlignAsString = "Middle"
        Me.LblY1.Appearance = Appearance23
        Me.LblY1.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblY1.Location = New System.Drawing.Point(416, 30)
        Me.LblY1.Name = "LblY1"
        Me.LblY1.Size = New System.Drawing.Size(21, 21)
        Me.LblY1.TabIndex = 16
        Me.LblY1.Text = "Y"
        '
        'ChpGRIDUNITY
        '
        Appearance24.TextHAlignAsString = "Right"
        Me.ChpGRIDUNITY.Appearance = Appearance24
        Me.ChpGRIDUNITY.Location = New System.Drawing.Point(290, 30)
        Me.ChpGRIDUNITY.Name = "ChpGRIDUNITY"
        Me.ChpGRIDUNITY.Size = New System.Drawing.Size(120, 21)
        Me.ChpGRIDUNITY.TabIndex = 15
        Me.ChpGRIDUNITY.Text = "0.00"
        '
        'LblX1
        '
        Appearance25.TextHAlignAsString = "Center"
        Appearance25.TextVAlignAsString = "Middle"
        Me.LblX1.Appearance = Appearance25
        Me.LblX1.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblX1.Location = New System.Drawing.Point(262, 30)
        Me.LblX1.Name = "LblX1"
        Me.LblX1.Size = New System.Drawing.Size(21, 21)
        Me.LblX1.TabIndex = 14
        Me.LblX1.Text = "X"
        '
        'ChpGRIDUNITX
        '
        Me.ChpGRIDUNITX.AlwaysInEditMode = True
        Appearance26.TextHAlignAsString = "Right"
        Me.ChpGRIDUNITX.Appearance = Appearance26
        Me.ChpGRIDUNITX.Location = New System.Drawing.Point(136, 30)
        Me.ChpGRIDUNITX.Name = "ChpGRIDUNITX"
        Me.ChpGRIDUNITX.Size = New System.Drawing.Size(120, 21)
        Me.ChpGRIDUNITX.TabIndex = 13
        Me.ChpGRIDUNITX.Text = "0.00"
        '
        'LblGRIDUNIT
        '
        Appearance27.TextVAlignAsString = "Middle"
        Me.LblGRIDUNIT.Appearance = Appearance27
        Me.LblGRIDUNIT.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblGRIDUNIT.Location = New System.Drawing.Point(10, 30)
        Me.LblGRIDUNIT.Name = "LblGRIDUNIT"
        Me.LblGRIDUNIT.Size = New System.Drawing.Size(120, 21)
        Me.LblGRIDUNIT.TabIndex = 12
        Me.LblGRIDUNIT.Text = "GRIDUNIT"
        '
        'GrpUnits
        '
        Me.GrpUnits.CaptionAlignment = CType(1, Infragistics.Win.Misc.GroupBoxCaptionAlignment)
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Me.GrpUnits.ContentAreaAppearance = Appearance28
        Me.GrpUnits.Controls.Add(Me.LblAUPREC)
        Me.GrpUnits.Controls.Add(Me.LblLUPREC)
        Me.GrpUnits.Controls.Add(Me.LblAUNITS)
        Me.GrpUnits.Controls.Add(Me.LblLUNITS)
        Me.GrpUnits.Controls.Add(Me.LblCoords)
        Me.GrpUnits.Controls.Add(Me.CbAUPREC)
        Me.GrpUnits.Controls.Add(Me.CbLUPREC)
        Me.GrpUnits.Controls.Add(Me.CbAUNITS)
        Me.GrpUnits.Controls.Add(Me.CbLUNITS)
        Me.GrpUnits.Controls.Add(Me.CbCOORDS)
        Appearance29.BackColor = System.Drawing.Color.Silver
        Appearance29.BackColor2 = System.Drawing.Color.Gray
        Appearance29.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpUnits.HeaderAppearance = Appearance29
        Me.GrpUnits.Location = New System.Drawing.Point(10, 10)
        Me.GrpUnits.Name = "GrpUnits"
        Me.GrpUnits.Size = New System.Drawing.Size(550, 115)
        Me.GrpUnits.TabIndex = 3
        Me.GrpUnits.Text = "Unités / Coordonnées"
        Me.GrpUnits.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'LblAUPREC
        '
        Appearance30.TextVAlignAsString = "Middle"
        Me.LblAUPREC.Appearance = Appearance30
        Me.LblAUPREC.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblAUPREC.Location = New System.Drawing.Point(337, 84)
        Me.LblAUPREC.Name = "LblAUPREC"
        Me.LblAUPREC.Size = New System.Drawing.Size(86, 21)
        Me.LblAUPREC.TabIndex = 17
        Me.LblAUPREC.Text = "--> Précision"
        '
        'LblLUPREC
        '
        Appearance31.TextVAlignAsString = "Middle"
        Me.LblLUPREC.Appearance = Appearance31
        Me.LblLUPREC.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLUPREC.Location = New System.Drawing.Point(337, 57)
        Me.LblLUPREC.Name = "LblLUPREC"
        Me.LblLUPREC.Size = New System.Drawing.Size(86, 21)
        Me.LblLUPREC.TabIndex = 16
        Me.LblLUPREC.Text = "--> Précision"
        '
        'LblAUNITS
        '
        Appearance32.TextVAlignAsString = "Middle"
        Me.LblAUNITS.Appearance = Appearance32
        Me.LblAUNITS.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblAUNITS.Location = New System.Drawing.Point(10, 84)
        Me.LblAUNITS.Name = "LblAUNITS"
        Me.LblAUNITS.Size = New System.Drawing.Size(120, 21)
        Me.LblAUNITS.TabIndex = 15
        Me.LblAUNITS.Text = "Unité Angle"
        '
        'LblLUNITS
        '
        Appearance33.TextVAlignAsString = "Middle"
        Me.LblLUNITS.Appearance = Appearance33
        Me.LblLUNITS.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLUNITS.Location = New System.Drawing.Point(10, 57)
        Me.LblLUNITS.Name = "LblLUNITS"
        Me.LblLUNITS.Size = New System.Drawing.Size(120, 21)
        Me.LblLUNITS.TabIndex = 14
        Me.LblLUNITS.Text = "Unité Linéaire"
        '
        'LblCoords
        '
        Appearance34.TextVAlignAsString = "Middle"
        Me.LblCoords.Appearance = Appearance34
        Me.LblCoords.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCoords.Location = New System.Drawing.Point(10, 30)
        Me.LblCoords.Name = "LblCoords"
        Me.LblCoords.Size = New System.Drawing.Size(120, 21)
        Me.LblCoords.TabIndex = 13
        Me.LblCoords.Text = "Coordonnées"
        '
        'CbAUPREC
        '
        Me.CbAUPREC.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbAUPREC.Location = New System.Drawing.Point(429, 84)
        Me.CbAUPREC.Name = "CbAUPREC"
        Me.CbAUPREC.Size = New System.Drawing.Size(111, 21)
        Me.CbAUPREC.TabIndex = 6
        '
        'CbLUPREC
        '
        Me.CbLUPREC.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbLUPREC.Location = New System.Drawing.Point(429, 57)
        Me.CbLUPREC.Name = "CbLUPREC"
        Me.CbLUPREC.Size = New System.Drawing.Size(111, 21)
        Me.CbLUPREC.TabIndex = 5
        '
        'CbAUNITS
        '
        Me.CbAUNITS.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbAUNITS.Location = New System.Drawing.Point(136, 84)
        Me.CbAUNITS.Name = "CbAUNITS"
        Me.CbAUNITS.Size = New System.Drawing.Size(195, 21)
        Me.CbAUNITS.TabIndex = 4
        '
        'CbLUNITS
        '
        Me.CbLUNITS.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbLUNITS.Location = New System.Drawing.Point(136, 57)
        Me.CbLUNITS.Name = "CbLUNITS"
        Me.CbLUNITS.Size = New System.Drawing.Size(195, 21)
        Me.CbLUNITS.TabIndex = 3
        '
        'CbCOORDS
        '
        Me.CbCOORDS.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbCOORDS.Location = New System.Drawing.Point(136, 30)
        Me.CbCOORDS.Name = "CbCOORDS"
        Me.CbCOORDS.Size = New System.Drawing.Size(195, 21)
        Me.CbCOORDS.TabIndex = 2
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.GrpLayers)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpNodal)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpTypeLine)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpInsbase)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(571, 404)
        '
        'GrpLayers
        '
        Appearance35.BackColor = System.Drawing.Color.Transparent
        Me.GrpLayers.ContentAreaAppearance = Appearance35
        Me.GrpLayers.Controls.Add(Me.OptLayers)
        Me.GrpLayers.Controls.Add(Me.UltraComboEditor1)
        Me.GrpLayers.Controls.Add(Me.LblLayers)
        Me.GrpLayers.Enabled = False
        Appearance36.BackColor = System.Drawing.Color.Silver
        Appearance36.BackColor2 = System.Drawing.Color.Gray
        Appearance36.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpLayers.HeaderAppearance = Appearance36
        Me.GrpLayers.Location = New System.Drawing.Point(10, 279)
        Me.GrpLayers.Name = "GrpLayers"
        Me.GrpLayers.Size = New System.Drawing.Size(550, 112)
        Me.GrpLayers.TabIndex = 9
        Me.GrpLayers.Text = "Calques"
        Me.GrpLayers.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'OptLayers
        '
        Me.OptLayers.BackColor = System.Drawing.Color.Transparent
        Me.OptLayers.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptLayers.Location = New System.Drawing.Point(136, 57)
        Me.OptLayers.Name = "OptLayers"
        Me.OptLayers.Size = New System.Drawing.Size(393, 16)
        Me.OptLayers.TabIndex = 16
        Me.OptLayers.Text = "Importer les Calques dans le dessin"
        '
        'UltraComboEditor1
        '
        Me.UltraComboEditor1.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.UltraComboEditor1.ImageList = Me.ImageList_Nodal
        Me.UltraComboEditor1.Location = New System.Drawing.Point(136, 30)
        Me.UltraComboEditor1.Name = "UltraComboEditor1"
        Me.UltraComboEditor1.Size = New System.Drawing.Size(393, 21)
        Me.UltraComboEditor1.TabIndex = 15
        '
        'ImageList_Nodal
        '
        Me.ImageList_Nodal.ImageStream = CType(resources.GetObject("ImageList_Nodal.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Nodal.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Nodal.Images.SetKeyName(0, "")
        Me.ImageList_Nodal.Images.SetKeyName(1, "")
        Me.ImageList_Nodal.Images.SetKeyName(2, "")
        Me.ImageList_Nodal.Images.SetKeyName(3, "")
        Me.ImageList_Nodal.Images.SetKeyName(4, "")
        Me.ImageList_Nodal.Images.SetKeyName(5, "")
        Me.ImageList_Nodal.Images.SetKeyName(6, "")
        Me.ImageList_Nodal.Images.SetKeyName(7, "")
        Me.ImageList_Nodal.Images.SetKeyName(8, "")
        Me.ImageList_Nodal.Images.SetKeyName(9, "")
        Me.ImageList_Nodal.Images.SetKeyName(10, "")
        Me.ImageList_Nodal.Images.SetKeyName(11, "")
        Me.ImageList_Nodal.Images.SetKeyName(12, "")
        Me.ImageList_Nodal.Images.SetKeyName(13, "")
        Me.ImageList_Nodal.Images.SetKeyName(14, "")
        Me.ImageList_Nodal.Images.SetKeyName(15, "")
        Me.ImageList_Nodal.Images.SetKeyName(16, "")
        Me.ImageList_Nodal.Images.SetKeyName(17, "")
        Me.ImageList_Nodal.Images.SetKeyName(18, "")
        Me.ImageList_Nodal.Images.SetKeyName(19, "")
        '
        'LblLayers
        '
        Appearance37.TextVAlignAsString = "Middle"
        Me.LblLayers.Appearance = Appearance37
        Me.LblLayers.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLayers.Location = New System.Drawing.Point(10, 30)
        Me.LblLayers.Name = "LblLayers"
        Me.LblLayers.Size = New System.Drawing.Size(120, 21)
        Me.LblLayers.TabIndex = 12
        Me.LblLayers.Text = "Configuration Calques"
        '
        'GrpNodal
        '
        Appearance38.BackColor = System.Drawing.Color.Transparent
        Me.GrpNodal.ContentAreaAppearance = Appearance38
        Me.GrpNodal.Controls.Add(Me.LblPDSIZEUNIT)
        Me.GrpNodal.Controls.Add(Me.ChpPDSIZE)
        Me.GrpNodal.Controls.Add(Me.OptPDSIZE)
        Me.GrpNodal.Controls.Add(Me.LblPDSIZE)
        Me.GrpNodal.Controls.Add(Me.CbPDMODE)
        Me.GrpNodal.Controls.Add(Me.LblPDMODE)
        Appearance39.BackColor = System.Drawing.Color.Silver
        Appearance39.BackColor2 = System.Drawing.Color.Gray
        Appearance39.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpNodal.HeaderAppearance = Appearance39
        Me.GrpNodal.Location = New System.Drawing.Point(10, 150)
        Me.GrpNodal.Name = "GrpNodal"
        Me.GrpNodal.Size = New System.Drawing.Size(550, 123)
        Me.GrpNodal.TabIndex = 8
        Me.GrpNodal.Text = "Point Nodal"
        Me.GrpNodal.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'LblPDSIZEUNIT
        '
        Appearance40.TextVAlignAsString = "Middle"
        Me.LblPDSIZEUNIT.Appearance = Appearance40
        Me.LblPDSIZEUNIT.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPDSIZEUNIT.Location = New System.Drawing.Point(456, 30)
        Me.LblPDSIZEUNIT.Name = "LblPDSIZEUNIT"
        Me.LblPDSIZEUNIT.Size = New System.Drawing.Size(73, 21)
        Me.LblPDSIZEUNIT.TabIndex = 18
        '
        'ChpPDSIZE
        '
        Appearance41.TextHAlignAsString = "Right"
        Me.ChpPDSIZE.Appearance = Appearance41
        Me.ChpPDSIZE.Location = New System.Drawing.Point(350, 31)
        Me.ChpPDSIZE.Name = "ChpPDSIZE"
        Me.ChpPDSIZE.Size = New System.Drawing.Size(100, 21)
        Me.ChpPDSIZE.TabIndex = 17
        Me.ChpPDSIZE.Text = "0.00"
        '
        'OptPDSIZE
        '
        Me.OptPDSIZE.BackColor = System.Drawing.Color.Transparent
        Me.OptPDSIZE.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptPDSIZE.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.OptPDSIZE.CheckedIndex = 1
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "% de la hauteur de la zone de dessin."
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Spécifie une taille absolue"
        ValueListItem3.DataValue = 2
        ValueListItem3.DisplayText = "Spécifie un pourcentage de la taille de la fenêtre"
        Me.OptPDSIZE.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.OptPDSIZE.ItemSpacingHorizontal = 3
        Me.OptPDSIZE.ItemSpacingVertical = 3
        Me.OptPDSIZE.Location = New System.Drawing.Point(276, 57)
        Me.OptPDSIZE.Name = "OptPDSIZE"
        Me.OptPDSIZE.Size = New System.Drawing.Size(269, 61)
        Me.OptPDSIZE.TabIndex = 16
        Me.OptPDSIZE.Text = "Spécifie une taille absolue"
        '
        'LblPDSIZE
        '
        Appearance42.TextVAlignAsString = "Middle"
        Me.LblPDSIZE.Appearance = Appearance42
        Me.LblPDSIZE.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPDSIZE.Location = New System.Drawing.Point(276, 30)
        Me.LblPDSIZE.Name = "LblPDSIZE"
        Me.LblPDSIZE.Size = New System.Drawing.Size(68, 21)
        Me.LblPDSIZE.TabIndex = 15
        Me.LblPDSIZE.Text = "PDSIZE"
        '
        'CbPDMODE
        '
        Appearance43.Image = 19
        Me.CbPDMODE.Appearance = Appearance43
        Me.CbPDMODE.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.CbPDMODE.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbPDMODE.ImageList = Me.ImageList_Nodal
        Me.CbPDMODE.LimitToList = True
        Me.CbPDMODE.Location = New System.Drawing.Point(136, 30)
        Me.CbPDMODE.MaxDropDownItems = 20
        Me.CbPDMODE.Name = "CbPDMODE"
        Me.CbPDMODE.Size = New System.Drawing.Size(100, 22)
        Me.CbPDMODE.TabIndex = 14
        '
        'LblPDMODE
        '
        Appearance44.TextVAlignAsString = "Middle"
        Me.LblPDMODE.Appearance = Appearance44
        Me.LblPDMODE.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPDMODE.Location = New System.Drawing.Point(10, 30)
        Me.LblPDMODE.Name = "LblPDMODE"
        Me.LblPDMODE.Size = New System.Drawing.Size(120, 21)
        Me.LblPDMODE.TabIndex = 12
        Me.LblPDMODE.Text = "PDMODE"
        '
        'GrpTypeLine
        '
        Appearance45.BackColor = System.Drawing.Color.Transparent
        Me.GrpTypeLine.ContentAreaAppearance = Appearance45
        Me.GrpTypeLine.Controls.Add(Me.ChpLTSCALE)
        Me.GrpTypeLine.Controls.Add(Me.LblLTSCALE)
        Appearance46.BackColor = System.Drawing.Color.Silver
        Appearance46.BackColor2 = System.Drawing.Color.Gray
        Appearance46.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpTypeLine.HeaderAppearance = Appearance46
        Me.GrpTypeLine.Location = New System.Drawing.Point(10, 80)
        Me.GrpTypeLine.Name = "GrpTypeLine"
        Me.GrpTypeLine.Size = New System.Drawing.Size(550, 64)
        Me.GrpTypeLine.TabIndex = 7
        Me.GrpTypeLine.Text = "Type de Ligne"
        Me.GrpTypeLine.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'ChpLTSCALE
        '
        Appearance47.TextHAlignAsString = "Right"
        Me.ChpLTSCALE.Appearance = Appearance47
        Me.ChpLTSCALE.Location = New System.Drawing.Point(136, 30)
        Me.ChpLTSCALE.Name = "ChpLTSCALE"
        Me.ChpLTSCALE.Size = New System.Drawing.Size(100, 21)
        Me.ChpLTSCALE.TabIndex = 13
        Me.ChpLTSCALE.Text = "0.00"
        '
        'LblLTSCALE
        '
        Appearance48.TextVAlignAsString = "Middle"
        Me.LblLTSCALE.Appearance = Appearance48
        Me.LblLTSCALE.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLTSCALE.Location = New System.Drawing.Point(10, 30)
        Me.LblLTSCALE.Name = "LblLTSCALE"
        Me.LblLTSCALE.Size = New System.Drawing.Size(120, 21)
        Me.LblLTSCALE.TabIndex = 12
        Me.LblLTSCALE.Text = "LTSCALE"
        '
        'GrpInsbase
        '
        Appearance49.BackColor = System.Drawing.Color.Transparent
        Me.GrpInsbase.ContentAreaAppearance = Appearance49
        Me.GrpInsbase.Controls.Add(Me.BtnClearInsBase)
        Me.GrpInsbase.Controls.Add(Me.LblZ)
        Me.GrpInsbase.Controls.Add(Me.ChpINSBASEZ)
        Me.GrpInsbase.Controls.Add(Me.UltraLabel17)
        Me.GrpInsbase.Controls.Add(Me.ChpINSBASEY)
        Me.GrpInsbase.Controls.Add(Me.UltraLabel18)
        Me.GrpInsbase.Controls.Add(Me.ChpINSBASEX)
        Me.GrpInsbase.Controls.Add(Me.LblINSBASE)
        Appearance50.BackColor = System.Drawing.Color.Silver
        Appearance50.BackColor2 = System.Drawing.Color.Gray
        Appearance50.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpInsbase.HeaderAppearance = Appearance50
        Me.GrpInsbase.Location = New System.Drawing.Point(10, 10)
        Me.GrpInsbase.Name = "GrpInsbase"
        Me.GrpInsbase.Size = New System.Drawing.Size(550, 64)
        Me.GrpInsbase.TabIndex = 6
        Me.GrpInsbase.Text = "Insbase"
        Me.GrpInsbase.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'BtnClearInsBase
        '
        Me.BtnClearInsBase.AcceptsFocus = False
        Me.BtnClearInsBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance51.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        Appearance51.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance51.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnClearInsBase.Appearance = Appearance51
        Me.BtnClearInsBase.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnClearInsBase.Location = New System.Drawing.Point(103, 30)
        Me.BtnClearInsBase.Name = "BtnClearInsBase"
        Me.BtnClearInsBase.ShowFocusRect = False
        Me.BtnClearInsBase.ShowOutline = False
        Me.BtnClearInsBase.Size = New System.Drawing.Size(27, 21)
        Me.BtnClearInsBase.TabIndex = 43
        Me.BtnClearInsBase.TabStop = False
        UltraToolTipInfo2.ToolTipText = "Insbase (0,0,0)"
        UltraToolTipInfo2.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnClearInsBase, UltraToolTipInfo2)
        '
        'LblZ
        '
        Appearance52.TextHAlignAsString = "Center"
        Appearance52.TextVAlignAsString = "Middle"
        Me.LblZ.Appearance = Appearance52
        Me.LblZ.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblZ.Location = New System.Drawing.Point(508, 30)
        Me.LblZ.Name = "LblZ"
        Me.LblZ.Size = New System.Drawing.Size(21, 21)
        Me.LblZ.TabIndex = 18
        Me.LblZ.Text = "Z"
        '
        'ChpINSBASEZ
        '
        Appearance53.TextHAlignAsString = "Right"
        Me.ChpINSBASEZ.Appearance = Appearance53
        Me.ChpINSBASEZ.Location = New System.Drawing.Point(402, 30)
        Me.ChpINSBASEZ.Name = "ChpINSBASEZ"
        Me.ChpINSBASEZ.Size = New System.Drawing.Size(100, 21)
        Me.ChpINSBASEZ.TabIndex = 17
        Me.ChpINSBASEZ.Text = "0.00"
        '
        'UltraLabel17
        '
        Appearance54.TextHAlignAsString = "Center"
        Appearance54.TextVAlignAsString = "Middle"
        Me.UltraLabel17.Appearance = Appearance54
        Me.UltraLabel17.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel17.Location = New System.Drawing.Point(375, 30)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(21, 21)
        Me.UltraLabel17.TabIndex = 16
        Me.UltraLabel17.Text = "Y"
        '
        'ChpINSBASEY
        '
        Appearance55.TextHAlignAsString = "Right"
        Me.ChpINSBASEY.Appearance = Appearance55
        Me.ChpINSBASEY.Location = New System.Drawing.Point(269, 30)
        Me.ChpINSBASEY.Name = "ChpINSBASEY"
        Me.ChpINSBASEY.Size = New System.Drawing.Size(100, 21)
        Me.ChpINSBASEY.TabIndex = 15
        Me.ChpINSBASEY.Text = "0.00"
        '
        'UltraLabel18
        '
        Appearance56.TextHAlignAsString = "Center"
        Appearance56.TextVAlignAsString = "Middle"
        Me.UltraLabel18.Appearance = Appearance56
        Me.UltraLabel18.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel18.Location = New System.Drawing.Point(242, 30)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(21, 21)
        Me.UltraLabel18.TabIndex = 14
        Me.UltraLabel18.Text = "X"
        '
        'ChpINSBASEX
        '
        Appearance57.TextHAlignAsString = "Right"
        Me.ChpINSBASEX.Appearance = Appearance57
        Me.ChpINSBASEX.Location = New System.Drawing.Point(136, 30)
        Me.ChpINSBASEX.Name = "ChpINSBASEX"
        Me.ChpINSBASEX.Size = New System.Drawing.Size(100, 21)
        Me.ChpINSBASEX.TabIndex = 13
        Me.ChpINSBASEX.Text = "0.00"
        '
        'LblINSBASE
        '
        Appearance58.TextVAlignAsString = "Middle"
        Me.LblINSBASE.Appearance = Appearance58
        Me.LblINSBASE.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblINSBASE.Location = New System.Drawing.Point(10, 30)
        Me.LblINSBASE.Name = "LblINSBASE"
        Me.LblINSBASE.Size = New System.Drawing.Size(94, 21)
        Me.LblINSBASE.TabIndex = 12
        Me.LblINSBASE.Text = "INSBASE"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.GrpEffets)
        Me.UltraTabPageControl4.Controls.Add(Me.GrpPolice)
        Me.UltraTabPageControl4.Controls.Add(Me.GrpVarTexte)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(571, 404)
        '
        'GrpEffets
        '
        Me.GrpEffets.CaptionAlignment = CType(1, Infragistics.Win.Misc.GroupBoxCaptionAlignment)
        Appearance59.BackColor = System.Drawing.Color.Transparent
        Me.GrpEffets.ContentAreaAppearance = Appearance59
        Me.GrpEffets.Controls.Add(Me.OptVertical)
        Me.GrpEffets.Controls.Add(Me.OptReflet)
        Me.GrpEffets.Controls.Add(Me.OptReverse)
        Me.GrpEffets.Controls.Add(Me.ChpTextAngleOblique)
        Me.GrpEffets.Controls.Add(Me.LblAngleOblique)
        Me.GrpEffets.Controls.Add(Me.ChpTextExpension)
        Me.GrpEffets.Controls.Add(Me.LblExpension)
        Appearance60.BackColor = System.Drawing.Color.Silver
        Appearance60.BackColor2 = System.Drawing.Color.Gray
        Appearance60.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpEffets.HeaderAppearance = Appearance60
        Me.GrpEffets.Location = New System.Drawing.Point(10, 282)
        Me.GrpEffets.Name = "GrpEffets"
        Me.GrpEffets.Size = New System.Drawing.Size(550, 109)
        Me.GrpEffets.TabIndex = 8
        Me.GrpEffets.Text = "Effets"
        Me.GrpEffets.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'OptVertical
        '
        Me.OptVertical.BackColor = System.Drawing.Color.Transparent
        Me.OptVertical.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptVertical.Enabled = False
        Me.OptVertical.Location = New System.Drawing.Point(10, 81)
        Me.OptVertical.Name = "OptVertical"
        Me.OptVertical.Size = New System.Drawing.Size(120, 19)
        Me.OptVertical.TabIndex = 18
        Me.OptVertical.Text = "Vertical"
        '
        'OptReflet
        '
        Me.OptReflet.BackColor = System.Drawing.Color.Transparent
        Me.OptReflet.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptReflet.Location = New System.Drawing.Point(10, 56)
        Me.OptReflet.Name = "OptReflet"
        Me.OptReflet.Size = New System.Drawing.Size(120, 19)
        Me.OptReflet.TabIndex = 17
        Me.OptReflet.Text = "Reflété"
        '
        'OptReverse
        '
        Me.OptReverse.BackColor = System.Drawing.Color.Transparent
        Me.OptReverse.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptReverse.Location = New System.Drawing.Point(10, 31)
        Me.OptReverse.Name = "OptReverse"
        Me.OptReverse.Size = New System.Drawing.Size(120, 19)
        Me.OptReverse.TabIndex = 16
        Me.OptReverse.Text = "Renversé"
        '
        'ChpTextAngleOblique
        '
        Appearance61.TextHAlignAsString = "Right"
        Me.ChpTextAngleOblique.Appearance = Appearance61
        Me.ChpTextAngleOblique.Location = New System.Drawing.Point(261, 56)
        Me.ChpTextAngleOblique.Name = "ChpTextAngleOblique"
        Me.ChpTextAngleOblique.Size = New System.Drawing.Size(100, 21)
        Me.ChpTextAngleOblique.TabIndex = 15
        Me.ChpTextAngleOblique.Text = "0.00"
        '
        'LblAngleOblique
        '
        Appearance62.TextVAlignAsString = "Middle"
        Me.LblAngleOblique.Appearance = Appearance62
        Me.LblAngleOblique.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblAngleOblique.Location = New System.Drawing.Point(135, 56)
        Me.LblAngleOblique.Name = "LblAngleOblique"
        Me.LblAngleOblique.Size = New System.Drawing.Size(120, 21)
        Me.LblAngleOblique.TabIndex = 14
        Me.LblAngleOblique.Text = "Angle Oblique"
        '
        'ChpTextExpension
        '
        Appearance63.TextHAlignAsString = "Right"
        Me.ChpTextExpension.Appearance = Appearance63
        Me.ChpTextExpension.Location = New System.Drawing.Point(261, 29)
        Me.ChpTextExpension.Name = "ChpTextExpension"
        Me.ChpTextExpension.Size = New System.Drawing.Size(100, 21)
        Me.ChpTextExpension.TabIndex = 13
        Me.ChpTextExpension.Text = "0.00"
        '
        'LblExpension
        '
        Appearance64.TextVAlignAsString = "Middle"
        Me.LblExpension.Appearance = Appearance64
        Me.LblExpension.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblExpension.Location = New System.Drawing.Point(135, 29)
        Me.LblExpension.Name = "LblExpension"
        Me.LblExpension.Size = New System.Drawing.Size(120, 21)
        Me.LblExpension.TabIndex = 12
        Me.LblExpension.Text = "Facteur d'expension"
        '
        'GrpPolice
        '
        Me.GrpPolice.CaptionAlignment = CType(1, Infragistics.Win.Misc.GroupBoxCaptionAlignment)
        Appearance65.BackColor = System.Drawing.Color.Transparent
        Me.GrpPolice.ContentAreaAppearance = Appearance65
        Me.GrpPolice.Controls.Add(Me.ChpTextSize)
        Me.GrpPolice.Controls.Add(Me.LblHauteurTexte)
        Me.GrpPolice.Controls.Add(Me.LblPoliceStyle)
        Me.GrpPolice.Controls.Add(Me.LblPoliceName)
        Me.GrpPolice.Controls.Add(Me.LblStyleName)
        Me.GrpPolice.Controls.Add(Me.CbPoliceStyle)
        Me.GrpPolice.Controls.Add(Me.CbPoliceNames)
        Me.GrpPolice.Controls.Add(Me.CbTextStyles)
        Appearance66.BackColor = System.Drawing.Color.Silver
        Appearance66.BackColor2 = System.Drawing.Color.Gray
        Appearance66.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpPolice.HeaderAppearance = Appearance66
        Me.GrpPolice.Location = New System.Drawing.Point(10, 159)
        Me.GrpPolice.Name = "GrpPolice"
        Me.GrpPolice.Size = New System.Drawing.Size(550, 117)
        Me.GrpPolice.TabIndex = 6
        Me.GrpPolice.Text = "Style de Texte courant et Police"
        Me.GrpPolice.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'ChpTextSize
        '
        Appearance67.TextHAlignAsString = "Right"
        Me.ChpTextSize.Appearance = Appearance67
        Me.ChpTextSize.Location = New System.Drawing.Point(437, 84)
        Me.ChpTextSize.Name = "ChpTextSize"
        Me.ChpTextSize.Size = New System.Drawing.Size(97, 21)
        Me.ChpTextSize.TabIndex = 20
        Me.ChpTextSize.Text = "0.00"
        '
        'LblHauteurTexte
        '
        Appearance68.TextVAlignAsString = "Middle"
        Me.LblHauteurTexte.Appearance = Appearance68
        Me.LblHauteurTexte.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblHauteurTexte.Location = New System.Drawing.Point(350, 84)
        Me.LblHauteurTexte.Name = "LblHauteurTexte"
        Me.LblHauteurTexte.Size = New System.Drawing.Size(78, 21)
        Me.LblHauteurTexte.TabIndex = 19
        Me.LblHauteurTexte.Text = "Hauteur"
        '
        'LblPoliceStyle
        '
        Appearance69.TextVAlignAsString = "Middle"
        Me.LblPoliceStyle.Appearance = Appearance69
        Me.LblPoliceStyle.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPoliceStyle.Location = New System.Drawing.Point(10, 84)
        Me.LblPoliceStyle.Name = "LblPoliceStyle"
        Me.LblPoliceStyle.Size = New System.Drawing.Size(120, 21)
        Me.LblPoliceStyle.TabIndex = 18
        Me.LblPoliceStyle.Text = "Style de Police"
        '
        'LblPoliceName
        '
        Appearance70.TextVAlignAsString = "Middle"
        Me.LblPoliceName.Appearance = Appearance70
        Me.LblPoliceName.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPoliceName.Location = New System.Drawing.Point(10, 57)
        Me.LblPoliceName.Name = "LblPoliceName"
        Me.LblPoliceName.Size = New System.Drawing.Size(120, 21)
        Me.LblPoliceName.TabIndex = 17
        Me.LblPoliceName.Text = "Nom Police"
        '
        'LblStyleName
        '
        Appearance71.TextVAlignAsString = "Middle"
        Me.LblStyleName.Appearance = Appearance71
        Me.LblStyleName.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblStyleName.Location = New System.Drawing.Point(10, 30)
        Me.LblStyleName.Name = "LblStyleName"
        Me.LblStyleName.Size = New System.Drawing.Size(120, 21)
        Me.LblStyleName.TabIndex = 16
        Me.LblStyleName.Text = "Nom du Style"
        '
        'CbPoliceStyle
        '
        Me.CbPoliceStyle.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbPoliceStyle.Location = New System.Drawing.Point(136, 84)
        Me.CbPoliceStyle.Name = "CbPoliceStyle"
        Me.CbPoliceStyle.Size = New System.Drawing.Size(160, 21)
        Me.CbPoliceStyle.TabIndex = 4
        '
        'CbPoliceNames
        '
        Me.CbPoliceNames.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.CbPoliceNames.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbPoliceNames.ImageList = Me.ImageList_Fonts
        Me.CbPoliceNames.LimitToList = True
        Me.CbPoliceNames.Location = New System.Drawing.Point(136, 57)
        Me.CbPoliceNames.MaxDropDownItems = 20
        Me.CbPoliceNames.Name = "CbPoliceNames"
        Me.CbPoliceNames.Size = New System.Drawing.Size(398, 21)
        Me.CbPoliceNames.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbPoliceNames.TabIndex = 3
        '
        'ImageList_Fonts
        '
        Me.ImageList_Fonts.ImageStream = CType(resources.GetObject("ImageList_Fonts.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Fonts.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Fonts.Images.SetKeyName(0, "truetype.ico")
        Me.ImageList_Fonts.Images.SetKeyName(1, "Shx.ico")
        '
        'CbTextStyles
        '
        Me.CbTextStyles.AutoCompleteMode = CType(2, Infragistics.Win.AutoCompleteMode)
        Me.CbTextStyles.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbTextStyles.LimitToList = True
        Me.CbTextStyles.Location = New System.Drawing.Point(136, 30)
        Me.CbTextStyles.Name = "CbTextStyles"
        Me.CbTextStyles.Size = New System.Drawing.Size(398, 21)
        Me.CbTextStyles.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbTextStyles.TabIndex = 2
        '
        'GrpVarTexte
        '
        Me.GrpVarTexte.CaptionAlignment = CType(1, Infragistics.Win.Misc.GroupBoxCaptionAlignment)
        Appearance72.BackColor = System.Drawing.Color.Transparent
        Me.GrpVarTexte.ContentAreaAppearance = Appearance72
        Me.GrpVarTexte.Controls.Add(Me.ChpTEXTQLTY)
        Me.GrpVarTexte.Controls.Add(Me.LblTEXTQLTY)
        Me.GrpVarTexte.Controls.Add(Me.LblMIRRTEXT)
        Me.GrpVarTexte.Controls.Add(Me.LblQTEXTMODE)
        Me.GrpVarTexte.Controls.Add(Me.LblTEXTFILL)
        Me.GrpVarTexte.Controls.Add(Me.CbMIRRTEXT)
        Me.GrpVarTexte.Controls.Add(Me.CbQTEXTMODE)
        Me.GrpVarTexte.Controls.Add(Me.CbTEXTFILL)
        Appearance73.BackColor = System.Drawing.Color.Silver
        Appearance73.BackColor2 = System.Drawing.Color.Gray
        Appearance73.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpVarTexte.HeaderAppearance = Appearance73
        Me.GrpVarTexte.Location = New System.Drawing.Point(10, 10)
        Me.GrpVarTexte.Name = "GrpVarTexte"
        Me.GrpVarTexte.Size = New System.Drawing.Size(550, 143)
        Me.GrpVarTexte.TabIndex = 5
        Me.GrpVarTexte.Text = "Variables Texte"
        Me.GrpVarTexte.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'ChpTEXTQLTY
        '
        Appearance74.TextHAlignAsString = "Right"
        Me.ChpTEXTQLTY.Appearance = Appearance74
        Me.ChpTEXTQLTY.Location = New System.Drawing.Point(136, 111)
        Me.ChpTEXTQLTY.Name = "ChpTEXTQLTY"
        Me.ChpTEXTQLTY.Size = New System.Drawing.Size(100, 21)
        Me.ChpTEXTQLTY.TabIndex = 20
        Me.ChpTEXTQLTY.Text = "0.00"
        '
        'LblTEXTQLTY
        '
        Appearance75.TextVAlignAsString = "Middle"
        Me.LblTEXTQLTY.Appearance = Appearance75
        Me.LblTEXTQLTY.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTEXTQLTY.Location = New System.Drawing.Point(10, 111)
        Me.LblTEXTQLTY.Name = "LblTEXTQLTY"
        Me.LblTEXTQLTY.Size = New System.Drawing.Size(120, 21)
        Me.LblTEXTQLTY.TabIndex = 19
        Me.LblTEXTQLTY.Text = "TEXTQLTY"
        '
        'LblMIRRTEXT
        '
        Appearance76.TextVAlignAsString = "Middle"
        Me.LblMIRRTEXT.Appearance = Appearance76
        Me.LblMIRRTEXT.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblMIRRTEXT.Location = New System.Drawing.Point(10, 84)
        Me.LblMIRRTEXT.Name = "LblMIRRTEXT"
        Me.LblMIRRTEXT.Size = New System.Drawing.Size(120, 21)
        Me.LblMIRRTEXT.TabIndex = 18
        Me.LblMIRRTEXT.Text = "MIRRTEXT"
        '
        'LblQTEXTMODE
        '
        Appearance77.TextVAlignAsString = "Middle"
        Me.LblQTEXTMODE.Appearance = Appearance77
        Me.LblQTEXTMODE.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblQTEXTMODE.Location = New System.Drawing.Point(10, 57)
        Me.LblQTEXTMODE.Name = "LblQTEXTMODE"
        Me.LblQTEXTMODE.Size = New System.Drawing.Size(120, 21)
        Me.LblQTEXTMODE.TabIndex = 17
        Me.LblQTEXTMODE.Text = "QTEXTMODE"
        '
        'LblTEXTFILL
        '
        Appearance78.TextVAlignAsString = "Middle"
        Me.LblTEXTFILL.Appearance = Appearance78
        Me.LblTEXTFILL.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTEXTFILL.Location = New System.Drawing.Point(10, 30)
        Me.LblTEXTFILL.Name = "LblTEXTFILL"
        Me.LblTEXTFILL.Size = New System.Drawing.Size(120, 21)
        Me.LblTEXTFILL.TabIndex = 16
        Me.LblTEXTFILL.Text = "TEXTFILL"
        '
        'CbMIRRTEXT
        '
        Me.CbMIRRTEXT.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbMIRRTEXT.Location = New System.Drawing.Point(136, 84)
        Me.CbMIRRTEXT.Name = "CbMIRRTEXT"
        Me.CbMIRRTEXT.Size = New System.Drawing.Size(398, 21)
        Me.CbMIRRTEXT.TabIndex = 4
        '
        'CbQTEXTMODE
        '
        Me.CbQTEXTMODE.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbQTEXTMODE.Location = New System.Drawing.Point(136, 57)
        Me.CbQTEXTMODE.Name = "CbQTEXTMODE"
        Me.CbQTEXTMODE.Size = New System.Drawing.Size(398, 21)
        Me.CbQTEXTMODE.TabIndex = 3
        '
        'CbTEXTFILL
        '
        Me.CbTEXTFILL.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CbTEXTFILL.Location = New System.Drawing.Point(136, 30)
        Me.CbTEXTFILL.Name = "CbTEXTFILL"
        Me.CbTEXTFILL.Size = New System.Drawing.Size(398, 21)
        Me.CbTEXTFILL.TabIndex = 2
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Controls.Add(Me.UltraTabPageControl3)
        Me.Tab.Controls.Add(Me.UltraTabPageControl4)
        Me.Tab.Location = New System.Drawing.Point(10, 75)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(575, 430)
        Me.Tab.TabIndex = 0
        UltraTab8.TabPage = Me.UltraTabPageControl1
        UltraTab8.Text = "Dialogues"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Unités / Grilles"
        UltraTab9.TabPage = Me.UltraTabPageControl3
        UltraTab9.Text = "Divers"
        UltraTab10.TabPage = Me.UltraTabPageControl4
        UltraTab10.Text = "Textes"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab8, UltraTab2, UltraTab9, UltraTab10})
        Me.Tab.ViewStyle = CType(1, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(571, 404)
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(10, 511)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 7
        Me.BtnAnnuler.Text = "&Annuler"
        UltraToolTipInfo4.ToolTipText = "Annuler "
        UltraToolTipInfo4.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo4)
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(755, 511)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "O&k"
        UltraToolTipInfo1.ToolTipText = "Appliquer les valeurs de la configuration courante au dessin"
        UltraToolTipInfo1.ToolTipTitle = "Actions :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo1)
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnAppliquer.Location = New System.Drawing.Point(653, 511)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 8
        Me.BtnAppliquer.Text = "&Appliquer"
        UltraToolTipInfo3.ToolTipText = "Sauve le nom du Fichier de configuation par défaut dans le registre"
        UltraToolTipInfo3.ToolTipTitle = "Actions :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAppliquer, UltraToolTipInfo3)
        '
        'LblRemarques
        '
        Me.LblRemarques.BackColorInternal = System.Drawing.Color.Beige
        Me.LblRemarques.BorderStyleInner = CType(5, Infragistics.Win.UIElementBorderStyle)
        Me.LblRemarques.BorderStyleOuter = CType(8, Infragistics.Win.UIElementBorderStyle)
        Me.LblRemarques.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRemarques.Location = New System.Drawing.Point(591, 99)
        Me.LblRemarques.Name = "LblRemarques"
        Me.LblRemarques.Size = New System.Drawing.Size(260, 406)
        Me.LblRemarques.TabIndex = 9
        '
        'LblRemaques
        '
        Appearance79.TextHAlignAsString = "Center"
        Appearance79.TextVAlignAsString = "Middle"
        Me.LblRemaques.Appearance = Appearance79
        Me.LblRemaques.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblRemaques.BorderStyleInner = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.LblRemaques.BorderStyleOuter = CType(6, Infragistics.Win.UIElementBorderStyle)
        Me.LblRemaques.Location = New System.Drawing.Point(591, 72)
        Me.LblRemaques.Name = "LblRemaques"
        Me.LblRemaques.Size = New System.Drawing.Size(260, 22)
        Me.LblRemaques.TabIndex = 10
        Me.LblRemaques.Text = "Remarques"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl1.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl1.TabIndex = 0
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(2, 21)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(196, 77)
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpOptions.CaptionAlignment = CType(1, Infragistics.Win.Misc.GroupBoxCaptionAlignment)
        Appearance80.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.ContentAreaAppearance = Appearance80
        Me.GrpOptions.Controls.Add(Me.ChpFileXML)
        Me.GrpOptions.Controls.Add(Me.BtnDefCfg)
        Me.GrpOptions.Controls.Add(Me.LblFicDefaut)
        Appearance81.BackColor = System.Drawing.Color.Silver
        Appearance81.BackColor2 = System.Drawing.Color.Gray
        Appearance81.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpOptions.HeaderAppearance = Appearance81
        Me.GrpOptions.Location = New System.Drawing.Point(10, 10)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(841, 59)
        Me.GrpOptions.TabIndex = 11
        Me.GrpOptions.Text = "Options"
        Me.GrpOptions.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'ChpFileXML
        '
        Me.ChpFileXML.Location = New System.Drawing.Point(275, 28)
        Me.ChpFileXML.Name = "ChpFileXML"
        Me.ChpFileXML.Size = New System.Drawing.Size(521, 21)
        Me.ChpFileXML.TabIndex = 43
        '
        'BtnDefCfg
        '
        Me.BtnDefCfg.AcceptsFocus = False
        Me.BtnDefCfg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance82.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        Appearance82.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance82.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDefCfg.Appearance = Appearance82
        Me.BtnDefCfg.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnDefCfg.Location = New System.Drawing.Point(802, 28)
        Me.BtnDefCfg.Name = "BtnDefCfg"
        Me.BtnDefCfg.ShowFocusRect = False
        Me.BtnDefCfg.ShowOutline = False
        Me.BtnDefCfg.Size = New System.Drawing.Size(27, 21)
        Me.BtnDefCfg.TabIndex = 42
        Me.BtnDefCfg.TabStop = False
        '
        'LblFicDefaut
        '
        Me.LblFicDefaut.BackColor = System.Drawing.Color.Transparent
        Me.LblFicDefaut.Location = New System.Drawing.Point(9, 28)
        Me.LblFicDefaut.Name = "LblFicDefaut"
        Me.LblFicDefaut.Size = New System.Drawing.Size(260, 18)
        Me.LblFicDefaut.TabIndex = 40
        Me.LblFicDefaut.Text = "Fichier de configuation par défaut"
        Me.LblFicDefaut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'BtnSave
        '
        Me.BtnSave.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnSave.Location = New System.Drawing.Point(112, 511)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(96, 32)
        Me.BtnSave.TabIndex = 12
        Me.BtnSave.Text = "&Enregistre"
        UltraToolTipInfo7.ToolTipText = "Enregistre la configuration courante dans le Fichier de configuration par défaut"
        UltraToolTipInfo7.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnSave, UltraToolTipInfo7)
        '
        'BtnDefault
        '
        Me.BtnDefault.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnDefault.Location = New System.Drawing.Point(214, 511)
        Me.BtnDefault.Name = "BtnDefault"
        Me.BtnDefault.Size = New System.Drawing.Size(96, 32)
        Me.BtnDefault.TabIndex = 13
        Me.BtnDefault.Text = "&Défaut"
        UltraToolTipInfo8.ToolTipText = "Restaure une configuration depuis le Fichier de configuration par défaut"
        UltraToolTipInfo8.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnDefault, UltraToolTipInfo8)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'CFAcDwgConfigure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(858, 552)
        Me.Controls.Add(Me.BtnDefault)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GrpOptions)
        Me.Controls.Add(Me.LblRemaques)
        Me.Controls.Add(Me.LblRemarques)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.Tab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcDwgConfigure"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure le Dessin"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GrpDialogues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDialogues.ResumeLayout(False)
        Me.GrpDialogues.PerformLayout()
        CType(Me.CbFILEDIA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbCMDDIA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbATTDIA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.GrpGrille, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpGrille.ResumeLayout(False)
        Me.GrpGrille.PerformLayout()
        CType(Me.ChpLIMMAXY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLIMMAXX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLIMMINY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLIMMINX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpSNAPUNITY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpSNAPUNITX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpGRIDUNITY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpGRIDUNITX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpUnits.ResumeLayout(False)
        Me.GrpUnits.PerformLayout()
        CType(Me.CbAUPREC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLUPREC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbAUNITS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLUNITS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbCOORDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.GrpLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLayers.ResumeLayout(False)
        Me.GrpLayers.PerformLayout()
        CType(Me.OptLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpNodal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpNodal.ResumeLayout(False)
        Me.GrpNodal.PerformLayout()
        CType(Me.ChpPDSIZE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptPDSIZE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbPDMODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpTypeLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTypeLine.ResumeLayout(False)
        Me.GrpTypeLine.PerformLayout()
        CType(Me.ChpLTSCALE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpInsbase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpInsbase.ResumeLayout(False)
        Me.GrpInsbase.PerformLayout()
        CType(Me.ChpINSBASEZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpINSBASEY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpINSBASEX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.GrpEffets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpEffets.ResumeLayout(False)
        Me.GrpEffets.PerformLayout()
        CType(Me.OptVertical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptReflet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptReverse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpTextAngleOblique, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpTextExpension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpPolice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpPolice.ResumeLayout(False)
        Me.GrpPolice.PerformLayout()
        CType(Me.ChpTextSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbPoliceStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbPoliceNames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbTextStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpVarTexte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpVarTexte.ResumeLayout(False)
        Me.GrpVarTexte.PerformLayout()
        CType(Me.ChpTEXTQLTY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbMIRRTEXT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbQTEXTMODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbTEXTFILL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptions.ResumeLayout(False)
        Me.GrpOptions.PerformLayout()
        CType(Me.ChpFileXML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
