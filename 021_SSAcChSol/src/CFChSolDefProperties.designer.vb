Partial Class CFChSolDefProperties
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Peut être modifié à l'aide du Concepteur Windows Form. 
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Actualise")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFChSolDefProperties))
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ListTarif")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblListCatalogue", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Information")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataBaseName")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarif")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("URL")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdList")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdYear")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Loaded")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TypeToCalibrage", -1)
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeName")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Diamètre")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Débit")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44_34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43_37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpCouleur = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpInsLayerColorIndex = New System.Windows.Forms.TextBox
        Me.LblIndexColor = New System.Windows.Forms.Label
        Me.GrpEchelle = New Infragistics.Win.Misc.UltraGroupBox
        Me.LstEchelle = New System.Windows.Forms.ComboBox
        Me.GrpCalque = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptUseCadNorm = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.CbLayers = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.OptInsToLayer = New System.Windows.Forms.CheckBox
        Me.GrpBoucle = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpLMax = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.OptAjustLargeur = New System.Windows.Forms.RadioButton
        Me.OptAjustEcart = New System.Windows.Forms.RadioButton
        Me.OptAjuster = New System.Windows.Forms.CheckBox
        Me.LblLMax = New System.Windows.Forms.Label
        Me.GrpDimension = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpDistanceMur = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblDistanceMur = New System.Windows.Forms.Label
        Me.GrpZoneInt = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpNbInt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpEcartAjust = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpEcartInt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblZiReste = New System.Windows.Forms.Label
        Me.Chp_Reste = New System.Windows.Forms.TextBox
        Me.LblZiEcartAjust = New System.Windows.Forms.Label
        Me.LblZiEcart = New System.Windows.Forms.Label
        Me.LblZiNombre = New System.Windows.Forms.Label
        Me.GrpZoneExt = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpNbBordExt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpNbExt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpEcartExt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.OptZoneExt = New System.Windows.Forms.CheckBox
        Me.LblZeEcart = New System.Windows.Forms.Label
        Me.LblZeNbBoucle = New System.Windows.Forms.Label
        Me.LblZeNbBord = New System.Windows.Forms.Label
        Me.GrpRetour = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptBseStyle = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.GrpSens = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptBsiStyle = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpProperties = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpLongTotal = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLongHorizontal = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLongFin = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLongdepart = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LstDiametre = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.LblRemarque = New Infragistics.Win.Misc.UltraLabel
        Me.LblLongTotalUnit = New System.Windows.Forms.Label
        Me.LblLongTotal = New System.Windows.Forms.Label
        Me.LblDiamètreUnit = New System.Windows.Forms.Label
        Me.LblDiamètre = New System.Windows.Forms.Label
        Me.LblLongHorizontalUnit = New System.Windows.Forms.Label
        Me.LblLongHorizontal = New System.Windows.Forms.Label
        Me.LblLongFinUnit = New System.Windows.Forms.Label
        Me.LblLongFin = New System.Windows.Forms.Label
        Me.LblLongdépartUnit = New System.Windows.Forms.Label
        Me.LblLongdépart = New System.Windows.Forms.Label
        Me.GrpInformation = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpReglage = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpDebit = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpSurface = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLongTotale = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLongInt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLongExt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLocalName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChpNoBoucle = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpNoCollecteur = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpNoColonne = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblNoColonne = New System.Windows.Forms.Label
        Me.LblUnit5 = New System.Windows.Forms.Label
        Me.LblUnit6 = New System.Windows.Forms.Label
        Me.LblRéglage = New System.Windows.Forms.Label
        Me.LblDébit = New System.Windows.Forms.Label
        Me.LblNoCollecteur = New System.Windows.Forms.Label
        Me.LblNoBoucle = New System.Windows.Forms.Label
        Me.LblNomLocal = New System.Windows.Forms.Label
        Me.LblLongTotale = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LblLongInt = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.LblSurface = New System.Windows.Forms.Label
        Me.LblLongExt = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpLyIsol = New Infragistics.Win.Misc.UltraGroupBox
        Me.BtnLyIsolDlg = New Infragistics.Win.Misc.UltraButton
        Me.LblGrpIsole = New System.Windows.Forms.Label
        Me.CbGrpIsol = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.BdsLyIsolGroupeName = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_AcLyIsol = New TelreNex.DsAcLyIsol
        Me.GrpTarif = New Infragistics.Win.Misc.UltraGroupBox
        Me.CbTarif = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.BdsObjectType = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_AcDatas = New TelreNex.DsAcDatas
        Me.Ds_Catalogue = New TelreNex.DsCatalogue
        Me.GridPEMD = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.GrpOptBoucle = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpRayon = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblRayon = New System.Windows.Forms.Label
        Me.OptArrondir = New System.Windows.Forms.CheckBox
        Me.GrpOptEtiquette = New Infragistics.Win.Misc.UltraGroupBox
        Me.BtnOpenFolder = New Infragistics.Win.Misc.UltraButton
        Me.PbxDwg = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.ChpEtiquette = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.OptInsEtiquette = New System.Windows.Forms.CheckBox
        Me.BtnEtiquette = New Infragistics.Win.Misc.UltraButton
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.BtnDefaut = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.DaPrpCalibrage = New TelreNex.DsAcDatasTableAdapters.Prp_CalibrageTableAdapter
        Me.DaPrpObjectType = New TelreNex.DsAcDatasTableAdapters.Prp_ObjectTypeTableAdapter
        Me.BtnOpenFile = New Infragistics.Win.Misc.UltraButton
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpCouleur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCouleur.SuspendLayout()
        CType(Me.GrpEchelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpEchelle.SuspendLayout()
        CType(Me.GrpCalque, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCalque.SuspendLayout()
        CType(Me.OptUseCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpBoucle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBoucle.SuspendLayout()
        CType(Me.ChpLMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDimension.SuspendLayout()
        CType(Me.ChpDistanceMur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpZoneInt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpZoneInt.SuspendLayout()
        CType(Me.ChpNbInt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpEcartAjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpEcartInt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpZoneExt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpZoneExt.SuspendLayout()
        CType(Me.ChpNbBordExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNbExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpEcartExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpRetour, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpRetour.SuspendLayout()
        CType(Me.OptBseStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpSens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSens.SuspendLayout()
        CType(Me.OptBsiStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.GrpProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpProperties.SuspendLayout()
        CType(Me.ChpLongTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLongHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLongFin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLongdepart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstDiametre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpInformation.SuspendLayout()
        CType(Me.ChpReglage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpSurface, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLongTotale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLongInt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLongExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLocalName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoBoucle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoCollecteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoColonne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.GrpLyIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLyIsol.SuspendLayout()
        CType(Me.CbGrpIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsLyIsolGroupeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcLyIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTarif.SuspendLayout()
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsObjectType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcDatas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridPEMD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptBoucle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptBoucle.SuspendLayout()
        CType(Me.ChpRayon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptEtiquette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptEtiquette.SuspendLayout()
        CType(Me.ChpEtiquette, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpCouleur)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpEchelle)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpCalque)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpBoucle)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpDimension)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpZoneInt)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpZoneExt)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpRetour)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpSens)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(407, 509)
        '
        'GrpCouleur
        '
        Me.GrpCouleur.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpCouleur.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpCouleur.ContentAreaAppearance = Appearance1
        Me.GrpCouleur.Controls.Add(Me.ChpInsLayerColorIndex)
        Me.GrpCouleur.Controls.Add(Me.LblIndexColor)
        Me.GrpCouleur.Location = New System.Drawing.Point(168, 4)
        Me.GrpCouleur.Name = "GrpCouleur"
        Me.GrpCouleur.Size = New System.Drawing.Size(236, 60)
        Me.GrpCouleur.TabIndex = 1
        Me.GrpCouleur.Text = "Couleur"
        Me.GrpCouleur.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpInsLayerColorIndex
        '
        Me.ChpInsLayerColorIndex.Location = New System.Drawing.Point(32, 28)
        Me.ChpInsLayerColorIndex.Name = "ChpInsLayerColorIndex"
        Me.ChpInsLayerColorIndex.ReadOnly = True
        Me.ChpInsLayerColorIndex.Size = New System.Drawing.Size(195, 20)
        Me.ChpInsLayerColorIndex.TabIndex = 1
        Me.ChpInsLayerColorIndex.Tag = "6"
        Me.ChpInsLayerColorIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblIndexColor
        '
        Me.LblIndexColor.BackColor = System.Drawing.Color.Red
        Me.LblIndexColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIndexColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblIndexColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblIndexColor.Location = New System.Drawing.Point(8, 28)
        Me.LblIndexColor.Name = "LblIndexColor"
        Me.LblIndexColor.Size = New System.Drawing.Size(20, 20)
        Me.LblIndexColor.TabIndex = 0
        '
        'GrpEchelle
        '
        Me.GrpEchelle.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpEchelle.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpEchelle.ContentAreaAppearance = Appearance2
        Me.GrpEchelle.Controls.Add(Me.LstEchelle)
        Me.GrpEchelle.Location = New System.Drawing.Point(4, 4)
        Me.GrpEchelle.Name = "GrpEchelle"
        Me.GrpEchelle.Size = New System.Drawing.Size(164, 60)
        Me.GrpEchelle.TabIndex = 0
        Me.GrpEchelle.Text = "Echelle du Dessin"
        Me.GrpEchelle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LstEchelle
        '
        Me.LstEchelle.AccessibleDescription = "Echelle du dessin"
        Me.LstEchelle.Enabled = False
        Me.LstEchelle.ItemHeight = 13
        Me.LstEchelle.Location = New System.Drawing.Point(8, 28)
        Me.LstEchelle.Name = "LstEchelle"
        Me.LstEchelle.Size = New System.Drawing.Size(148, 21)
        Me.LstEchelle.TabIndex = 0
        '
        'GrpCalque
        '
        Me.GrpCalque.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpCalque.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.GrpCalque.ContentAreaAppearance = Appearance3
        Me.GrpCalque.Controls.Add(Me.OptUseCadNorm)
        Me.GrpCalque.Controls.Add(Me.CbLayers)
        Me.GrpCalque.Controls.Add(Me.OptInsToLayer)
        Me.GrpCalque.Location = New System.Drawing.Point(4, 68)
        Me.GrpCalque.Name = "GrpCalque"
        Me.GrpCalque.Size = New System.Drawing.Size(400, 99)
        Me.GrpCalque.TabIndex = 2
        Me.GrpCalque.Text = "Calque"
        Me.GrpCalque.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptUseCadNorm
        '
        Me.OptUseCadNorm.Location = New System.Drawing.Point(8, 44)
        Me.OptUseCadNorm.Name = "OptUseCadNorm"
        Me.OptUseCadNorm.Size = New System.Drawing.Size(383, 21)
        Me.OptUseCadNorm.TabIndex = 1
        Me.OptUseCadNorm.Text = "Utiliser l'Alias de CadNorm"
        '
        'CbLayers
        '
        Me.CbLayers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbLayers.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton1.Appearance = Appearance4
        EditorButton1.Key = "Actualise"
        Me.CbLayers.ButtonsLeft.Add(EditorButton1)
        Me.CbLayers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CbLayers.HideSelection = False
        Me.CbLayers.Location = New System.Drawing.Point(8, 71)
        Me.CbLayers.MaxDropDownItems = 30
        Me.CbLayers.Name = "CbLayers"
        Me.CbLayers.Nullable = False
        Me.CbLayers.NullText = "0"
        Me.CbLayers.Size = New System.Drawing.Size(385, 21)
        Me.CbLayers.TabIndex = 2
        Me.CbLayers.Text = "0"
        Me.ToolTip.SetToolTip(Me.CbLayers, "Calque d'insertion des boucles")
        '
        'OptInsToLayer
        '
        Me.OptInsToLayer.Location = New System.Drawing.Point(8, 24)
        Me.OptInsToLayer.Name = "OptInsToLayer"
        Me.OptInsToLayer.Size = New System.Drawing.Size(386, 20)
        Me.OptInsToLayer.TabIndex = 0
        Me.OptInsToLayer.Text = "Insère la boucle de sol dans ce calque ou le calque CadNorm"
        '
        'GrpBoucle
        '
        Me.GrpBoucle.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpBoucle.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.GrpBoucle.ContentAreaAppearance = Appearance10
        Me.GrpBoucle.Controls.Add(Me.ChpLMax)
        Me.GrpBoucle.Controls.Add(Me.OptAjustLargeur)
        Me.GrpBoucle.Controls.Add(Me.OptAjustEcart)
        Me.GrpBoucle.Controls.Add(Me.OptAjuster)
        Me.GrpBoucle.Controls.Add(Me.LblLMax)
        Me.GrpBoucle.Location = New System.Drawing.Point(240, 173)
        Me.GrpBoucle.Name = "GrpBoucle"
        Me.GrpBoucle.Size = New System.Drawing.Size(164, 112)
        Me.GrpBoucle.TabIndex = 4
        Me.GrpBoucle.Text = "Boucle"
        Me.GrpBoucle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpLMax
        '
        Me.ChpLMax.AutoSize = False
        Me.ChpLMax.FormatString = ""
        Me.ChpLMax.Location = New System.Drawing.Point(95, 24)
        Me.ChpLMax.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLMax.MaskInput = "nnn"
        Me.ChpLMax.MaxValue = 999.0R
        Me.ChpLMax.MinValue = 0.0R
        Me.ChpLMax.Name = "ChpLMax"
        Me.ChpLMax.NullText = "80"
        Me.ChpLMax.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLMax.Size = New System.Drawing.Size(60, 21)
        Me.ChpLMax.TabIndex = 1
        Me.ChpLMax.Value = 80.0R
        '
        'OptAjustLargeur
        '
        Me.OptAjustLargeur.BackColor = System.Drawing.Color.Transparent
        Me.OptAjustLargeur.Location = New System.Drawing.Point(8, 86)
        Me.OptAjustLargeur.Name = "OptAjustLargeur"
        Me.OptAjustLargeur.Size = New System.Drawing.Size(148, 16)
        Me.OptAjustLargeur.TabIndex = 4
        Me.OptAjustLargeur.Text = "Largeur"
        Me.OptAjustLargeur.UseVisualStyleBackColor = False
        '
        'OptAjustEcart
        '
        Me.OptAjustEcart.BackColor = System.Drawing.Color.Transparent
        Me.OptAjustEcart.Checked = True
        Me.OptAjustEcart.Location = New System.Drawing.Point(8, 66)
        Me.OptAjustEcart.Name = "OptAjustEcart"
        Me.OptAjustEcart.Size = New System.Drawing.Size(148, 20)
        Me.OptAjustEcart.TabIndex = 3
        Me.OptAjustEcart.TabStop = True
        Me.OptAjustEcart.Text = "Ecart Intérieur"
        Me.OptAjustEcart.UseVisualStyleBackColor = False
        '
        'OptAjuster
        '
        Me.OptAjuster.BackColor = System.Drawing.Color.Transparent
        Me.OptAjuster.Location = New System.Drawing.Point(8, 46)
        Me.OptAjuster.Name = "OptAjuster"
        Me.OptAjuster.Size = New System.Drawing.Size(148, 20)
        Me.OptAjuster.TabIndex = 2
        Me.OptAjuster.Text = "Ajuster"
        Me.OptAjuster.UseVisualStyleBackColor = False
        '
        'LblLMax
        '
        Me.LblLMax.BackColor = System.Drawing.Color.Transparent
        Me.LblLMax.Location = New System.Drawing.Point(8, 26)
        Me.LblLMax.Name = "LblLMax"
        Me.LblLMax.Size = New System.Drawing.Size(83, 16)
        Me.LblLMax.TabIndex = 0
        Me.LblLMax.Text = "Long. Max [m]"
        '
        'GrpDimension
        '
        Me.GrpDimension.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpDimension.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.GrpDimension.ContentAreaAppearance = Appearance6
        Me.GrpDimension.Controls.Add(Me.ChpDistanceMur)
        Me.GrpDimension.Controls.Add(Me.LblDistanceMur)
        Me.GrpDimension.Location = New System.Drawing.Point(4, 173)
        Me.GrpDimension.Name = "GrpDimension"
        Me.GrpDimension.Size = New System.Drawing.Size(230, 112)
        Me.GrpDimension.TabIndex = 3
        Me.GrpDimension.Text = "Dimensions [cm]"
        Me.GrpDimension.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpDistanceMur
        '
        Me.ChpDistanceMur.AutoSize = False
        Me.ChpDistanceMur.FormatString = ""
        Me.ChpDistanceMur.Location = New System.Drawing.Point(161, 24)
        Me.ChpDistanceMur.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpDistanceMur.MaskInput = "nnn.n"
        Me.ChpDistanceMur.MaxValue = 999.0R
        Me.ChpDistanceMur.MinValue = 0.0R
        Me.ChpDistanceMur.Name = "ChpDistanceMur"
        Me.ChpDistanceMur.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpDistanceMur.Size = New System.Drawing.Size(60, 21)
        Me.ChpDistanceMur.TabIndex = 1
        Me.ChpDistanceMur.Value = NbExt_Max
        '
        'LblDistanceMur
        '
        Me.LblDistanceMur.BackColor = System.Drawing.Color.Transparent
        Me.LblDistanceMur.Location = New System.Drawing.Point(8, 30)
        Me.LblDistanceMur.Name = "LblDistanceMur"
        Me.LblDistanceMur.Size = New System.Drawing.Size(84, 16)
        Me.LblDistanceMur.TabIndex = 0
        Me.LblDistanceMur.Text = "Ecart mur"
        Me.LblDistanceMur.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpZoneInt
        '
        Me.GrpZoneInt.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpZoneInt.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.GrpZoneInt.ContentAreaAppearance = Appearance7
        Me.GrpZoneInt.Controls.Add(Me.ChpNbInt)
        Me.GrpZoneInt.Controls.Add(Me.ChpEcartAjust)
        Me.GrpZoneInt.Controls.Add(Me.ChpEcartInt)
        Me.GrpZoneInt.Controls.Add(Me.LblZiReste)
        Me.GrpZoneInt.Controls.Add(Me.Chp_Reste)
        Me.GrpZoneInt.Controls.Add(Me.LblZiEcartAjust)
        Me.GrpZoneInt.Controls.Add(Me.LblZiEcart)
        Me.GrpZoneInt.Controls.Add(Me.LblZiNombre)
        Me.GrpZoneInt.Location = New System.Drawing.Point(240, 289)
        Me.GrpZoneInt.Name = "GrpZoneInt"
        Me.GrpZoneInt.Size = New System.Drawing.Size(164, 124)
        Me.GrpZoneInt.TabIndex = 6
        Me.GrpZoneInt.Text = "Zone intérieur [cm]"
        Me.GrpZoneInt.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpNbInt
        '
        Me.ChpNbInt.AutoSize = False
        Me.ChpNbInt.FormatString = ""
        Me.ChpNbInt.Location = New System.Drawing.Point(96, 71)
        Me.ChpNbInt.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNbInt.MaskInput = "nnn"
        Me.ChpNbInt.MaxValue = 999.0R
        Me.ChpNbInt.MinValue = 0.0R
        Me.ChpNbInt.Name = "ChpNbInt"
        Me.ChpNbInt.NullText = "3"
        Me.ChpNbInt.ReadOnly = True
        Me.ChpNbInt.Size = New System.Drawing.Size(60, 21)
        Me.ChpNbInt.TabIndex = 5
        Me.ChpNbInt.Value = 3
        '
        'ChpEcartAjust
        '
        Me.ChpEcartAjust.AutoSize = False
        Me.ChpEcartAjust.FormatString = ""
        Me.ChpEcartAjust.Location = New System.Drawing.Point(96, 47)
        Me.ChpEcartAjust.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpEcartAjust.MaskInput = "nnn.nn"
        Me.ChpEcartAjust.MaxValue = 999.0R
        Me.ChpEcartAjust.MinValue = 0.0R
        Me.ChpEcartAjust.Name = "ChpEcartAjust"
        Me.ChpEcartAjust.NullText = "25"
        Me.ChpEcartAjust.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpEcartAjust.ReadOnly = True
        Me.ChpEcartAjust.Size = New System.Drawing.Size(60, 21)
        Me.ChpEcartAjust.TabIndex = 3
        Me.ChpEcartAjust.Value = EcartExt_Max
        '
        'ChpEcartInt
        '
        Me.ChpEcartInt.AutoSize = False
        Me.ChpEcartInt.FormatString = ""
        Me.ChpEcartInt.Location = New System.Drawing.Point(96, 23)
        Me.ChpEcartInt.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpEcartInt.MaskInput = "nnn"
        Me.ChpEcartInt.MaxValue = 999.0R
        Me.ChpEcartInt.MinValue = 0.0R
        Me.ChpEcartInt.Name = "ChpEcartInt"
        Me.ChpEcartInt.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpEcartInt.Size = New System.Drawing.Size(60, 21)
        Me.ChpEcartInt.TabIndex = 1
        Me.ChpEcartInt.Value = EcartExt_Max
        '
        'LblZiReste
        '
        Me.LblZiReste.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LblZiReste.BackColor = System.Drawing.Color.Transparent
        Me.LblZiReste.Location = New System.Drawing.Point(9, 99)
        Me.LblZiReste.Name = "LblZiReste"
        Me.LblZiReste.Size = New System.Drawing.Size(84, 15)
        Me.LblZiReste.TabIndex = 6
        Me.LblZiReste.Text = "Reste"
        '
        'Chp_Reste
        '
        Me.Chp_Reste.BackColor = System.Drawing.Color.LightGray
        Me.Chp_Reste.Location = New System.Drawing.Point(96, 96)
        Me.Chp_Reste.Name = "Chp_Reste"
        Me.Chp_Reste.ReadOnly = True
        Me.Chp_Reste.Size = New System.Drawing.Size(60, 20)
        Me.Chp_Reste.TabIndex = 7
        Me.Chp_Reste.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblZiEcartAjust
        '
        Me.LblZiEcartAjust.BackColor = System.Drawing.Color.Transparent
        Me.LblZiEcartAjust.Location = New System.Drawing.Point(8, 52)
        Me.LblZiEcartAjust.Name = "LblZiEcartAjust"
        Me.LblZiEcartAjust.Size = New System.Drawing.Size(84, 15)
        Me.LblZiEcartAjust.TabIndex = 2
        Me.LblZiEcartAjust.Text = "Ecart Ajusté"
        '
        'LblZiEcart
        '
        Me.LblZiEcart.BackColor = System.Drawing.Color.Transparent
        Me.LblZiEcart.Location = New System.Drawing.Point(8, 28)
        Me.LblZiEcart.Name = "LblZiEcart"
        Me.LblZiEcart.Size = New System.Drawing.Size(84, 15)
        Me.LblZiEcart.TabIndex = 0
        Me.LblZiEcart.Text = "Ecart"
        '
        'LblZiNombre
        '
        Me.LblZiNombre.BackColor = System.Drawing.Color.Transparent
        Me.LblZiNombre.Location = New System.Drawing.Point(8, 76)
        Me.LblZiNombre.Name = "LblZiNombre"
        Me.LblZiNombre.Size = New System.Drawing.Size(84, 15)
        Me.LblZiNombre.TabIndex = 4
        Me.LblZiNombre.Text = "Nombre"
        '
        'GrpZoneExt
        '
        Me.GrpZoneExt.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpZoneExt.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.GrpZoneExt.ContentAreaAppearance = Appearance8
        Me.GrpZoneExt.Controls.Add(Me.ChpNbBordExt)
        Me.GrpZoneExt.Controls.Add(Me.ChpNbExt)
        Me.GrpZoneExt.Controls.Add(Me.ChpEcartExt)
        Me.GrpZoneExt.Controls.Add(Me.OptZoneExt)
        Me.GrpZoneExt.Controls.Add(Me.LblZeEcart)
        Me.GrpZoneExt.Controls.Add(Me.LblZeNbBoucle)
        Me.GrpZoneExt.Controls.Add(Me.LblZeNbBord)
        Me.GrpZoneExt.Location = New System.Drawing.Point(4, 289)
        Me.GrpZoneExt.Name = "GrpZoneExt"
        Me.GrpZoneExt.Size = New System.Drawing.Size(230, 124)
        Me.GrpZoneExt.TabIndex = 5
        Me.GrpZoneExt.Text = "Zone extérieur [cm]"
        Me.GrpZoneExt.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpNbBordExt
        '
        Me.ChpNbBordExt.AutoSize = False
        Me.ChpNbBordExt.FormatString = ""
        Me.ChpNbBordExt.Location = New System.Drawing.Point(161, 72)
        Me.ChpNbBordExt.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNbBordExt.MaskInput = "nnn"
        Me.ChpNbBordExt.MaxValue = 999.0R
        Me.ChpNbBordExt.MinValue = 0.0R
        Me.ChpNbBordExt.Name = "ChpNbBordExt"
        Me.ChpNbBordExt.NullText = "1"
        Me.ChpNbBordExt.Size = New System.Drawing.Size(60, 21)
        Me.ChpNbBordExt.TabIndex = 5
        Me.ChpNbBordExt.Value = 1
        '
        'ChpNbExt
        '
        Me.ChpNbExt.AutoSize = False
        Me.ChpNbExt.FormatString = ""
        Me.ChpNbExt.Location = New System.Drawing.Point(161, 47)
        Me.ChpNbExt.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNbExt.MaskInput = "nnn"
        Me.ChpNbExt.MaxValue = 999.0R
        Me.ChpNbExt.MinValue = 0.0R
        Me.ChpNbExt.Name = "ChpNbExt"
        Me.ChpNbExt.NullText = "2"
        Me.ChpNbExt.Size = New System.Drawing.Size(60, 21)
        Me.ChpNbExt.TabIndex = 3
        Me.ChpNbExt.Value = 2
        '
        'ChpEcartExt
        '
        Me.ChpEcartExt.AutoSize = False
        Me.ChpEcartExt.FormatString = ""
        Me.ChpEcartExt.Location = New System.Drawing.Point(161, 23)
        Me.ChpEcartExt.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpEcartExt.MaskInput = "nnn"
        Me.ChpEcartExt.MaxValue = 999.0R
        Me.ChpEcartExt.MinValue = 0.0R
        Me.ChpEcartExt.Name = "ChpEcartExt"
        Me.ChpEcartExt.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpEcartExt.Size = New System.Drawing.Size(60, 21)
        Me.ChpEcartExt.TabIndex = 1
        Me.ChpEcartExt.Value = NbExt_Max
        '
        'OptZoneExt
        '
        Me.OptZoneExt.Checked = True
        Me.OptZoneExt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptZoneExt.Location = New System.Drawing.Point(11, 98)
        Me.OptZoneExt.Name = "OptZoneExt"
        Me.OptZoneExt.Size = New System.Drawing.Size(148, 16)
        Me.OptZoneExt.TabIndex = 6
        Me.OptZoneExt.Text = "Zone extérieur"
        '
        'LblZeEcart
        '
        Me.LblZeEcart.BackColor = System.Drawing.Color.Transparent
        Me.LblZeEcart.Location = New System.Drawing.Point(8, 28)
        Me.LblZeEcart.Name = "LblZeEcart"
        Me.LblZeEcart.Size = New System.Drawing.Size(84, 15)
        Me.LblZeEcart.TabIndex = 0
        Me.LblZeEcart.Text = "Ecart"
        '
        'LblZeNbBoucle
        '
        Me.LblZeNbBoucle.BackColor = System.Drawing.Color.Transparent
        Me.LblZeNbBoucle.Location = New System.Drawing.Point(8, 52)
        Me.LblZeNbBoucle.Name = "LblZeNbBoucle"
        Me.LblZeNbBoucle.Size = New System.Drawing.Size(84, 16)
        Me.LblZeNbBoucle.TabIndex = 2
        Me.LblZeNbBoucle.Text = "Nombre boucle"
        '
        'LblZeNbBord
        '
        Me.LblZeNbBord.BackColor = System.Drawing.Color.Transparent
        Me.LblZeNbBord.Location = New System.Drawing.Point(8, 76)
        Me.LblZeNbBord.Name = "LblZeNbBord"
        Me.LblZeNbBord.Size = New System.Drawing.Size(84, 16)
        Me.LblZeNbBord.TabIndex = 4
        Me.LblZeNbBord.Text = "Nombre Bord"
        '
        'GrpRetour
        '
        Me.GrpRetour.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpRetour.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.GrpRetour.ContentAreaAppearance = Appearance9
        Me.GrpRetour.Controls.Add(Me.OptBseStyle)
        Me.GrpRetour.Location = New System.Drawing.Point(240, 417)
        Me.GrpRetour.Name = "GrpRetour"
        Me.GrpRetour.Size = New System.Drawing.Size(164, 88)
        Me.GrpRetour.TabIndex = 8
        Me.GrpRetour.Text = "Style de la boucle Extérieur"
        Me.GrpRetour.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptBseStyle
        '
        Me.OptBseStyle.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptBseStyle.CheckedIndex = 0
        ValueListItem1.DataValue = CType(0, Object)
        ValueListItem1.DisplayText = "Standard"
        ValueListItem2.DataValue = CType(1, Object)
        ValueListItem2.DisplayText = "Colimasson"
        Me.OptBseStyle.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.OptBseStyle.ItemSpacingVertical = 5
        Me.OptBseStyle.Location = New System.Drawing.Point(7, 24)
        Me.OptBseStyle.Name = "OptBseStyle"
        Me.OptBseStyle.Size = New System.Drawing.Size(128, 56)
        Me.OptBseStyle.TabIndex = 0
        Me.OptBseStyle.Text = "Standard"
        '
        'GrpSens
        '
        Me.GrpSens.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpSens.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.GrpSens.ContentAreaAppearance = Appearance14
        Me.GrpSens.Controls.Add(Me.OptBsiStyle)
        Me.GrpSens.Location = New System.Drawing.Point(4, 417)
        Me.GrpSens.Name = "GrpSens"
        Me.GrpSens.Size = New System.Drawing.Size(230, 88)
        Me.GrpSens.TabIndex = 7
        Me.GrpSens.Text = "Style de la boucle Intérieur"
        Me.GrpSens.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptBsiStyle
        '
        Me.OptBsiStyle.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptBsiStyle.CheckedIndex = 0
        ValueListItem3.DataValue = CType(1, Object)
        ValueListItem3.DisplayText = "Horizontal"
        ValueListItem4.DataValue = CType(2, Object)
        ValueListItem4.DisplayText = "Vertical"
        ValueListItem5.DataValue = CType(3, Object)
        ValueListItem5.DisplayText = "Colimasson"
        Me.OptBsiStyle.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4, ValueListItem5})
        Me.OptBsiStyle.ItemSpacingVertical = 5
        Me.OptBsiStyle.Location = New System.Drawing.Point(11, 24)
        Me.OptBsiStyle.Name = "OptBsiStyle"
        Me.OptBsiStyle.Size = New System.Drawing.Size(128, 56)
        Me.OptBsiStyle.TabIndex = 0
        Me.OptBsiStyle.Text = "Horizontal"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.GrpProperties)
        Me.UltraTabPageControl2.Controls.Add(Me.GrpInformation)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(407, 509)
        '
        'GrpProperties
        '
        Me.GrpProperties.BackColorInternal = System.Drawing.Color.Transparent
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Me.GrpProperties.ContentAreaAppearance = Appearance16
        Me.GrpProperties.Controls.Add(Me.ChpLongTotal)
        Me.GrpProperties.Controls.Add(Me.ChpLongHorizontal)
        Me.GrpProperties.Controls.Add(Me.ChpLongFin)
        Me.GrpProperties.Controls.Add(Me.ChpLongdepart)
        Me.GrpProperties.Controls.Add(Me.LstDiametre)
        Me.GrpProperties.Controls.Add(Me.LblRemarque)
        Me.GrpProperties.Controls.Add(Me.LblLongTotalUnit)
        Me.GrpProperties.Controls.Add(Me.LblLongTotal)
        Me.GrpProperties.Controls.Add(Me.LblDiamètreUnit)
        Me.GrpProperties.Controls.Add(Me.LblDiamètre)
        Me.GrpProperties.Controls.Add(Me.LblLongHorizontalUnit)
        Me.GrpProperties.Controls.Add(Me.LblLongHorizontal)
        Me.GrpProperties.Controls.Add(Me.LblLongFinUnit)
        Me.GrpProperties.Controls.Add(Me.LblLongFin)
        Me.GrpProperties.Controls.Add(Me.LblLongdépartUnit)
        Me.GrpProperties.Controls.Add(Me.LblLongdépart)
        Me.GrpProperties.Location = New System.Drawing.Point(4, 308)
        Me.GrpProperties.Name = "GrpProperties"
        Me.GrpProperties.Size = New System.Drawing.Size(400, 198)
        Me.GrpProperties.TabIndex = 1
        Me.GrpProperties.Text = "Propriétés d'Objet"
        Me.GrpProperties.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpLongTotal
        '
        Me.ChpLongTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLongTotal.AutoSize = False
        Me.ChpLongTotal.FormatString = ""
        Me.ChpLongTotal.Location = New System.Drawing.Point(283, 93)
        Me.ChpLongTotal.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLongTotal.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLongTotal.MaxValue = 9999.0R
        Me.ChpLongTotal.MinValue = 0
        Me.ChpLongTotal.Name = "ChpLongTotal"
        Me.ChpLongTotal.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLongTotal.ReadOnly = True
        Me.ChpLongTotal.Size = New System.Drawing.Size(69, 21)
        Me.ChpLongTotal.TabIndex = 10
        '
        'ChpLongHorizontal
        '
        Me.ChpLongHorizontal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLongHorizontal.AutoSize = False
        Me.ChpLongHorizontal.FormatString = ""
        Me.ChpLongHorizontal.Location = New System.Drawing.Point(283, 69)
        Me.ChpLongHorizontal.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLongHorizontal.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLongHorizontal.MaxValue = 9999.0R
        Me.ChpLongHorizontal.MinValue = 0
        Me.ChpLongHorizontal.Name = "ChpLongHorizontal"
        Me.ChpLongHorizontal.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLongHorizontal.ReadOnly = True
        Me.ChpLongHorizontal.Size = New System.Drawing.Size(69, 21)
        Me.ChpLongHorizontal.TabIndex = 7
        '
        'ChpLongFin
        '
        Me.ChpLongFin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLongFin.AutoSize = False
        Me.ChpLongFin.FormatString = ""
        Me.ChpLongFin.Location = New System.Drawing.Point(283, 45)
        Me.ChpLongFin.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLongFin.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLongFin.MaxValue = 9999.0R
        Me.ChpLongFin.MinValue = 0
        Me.ChpLongFin.Name = "ChpLongFin"
        Me.ChpLongFin.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLongFin.Size = New System.Drawing.Size(69, 21)
        Me.ChpLongFin.TabIndex = 4
        '
        'ChpLongdepart
        '
        Me.ChpLongdepart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLongdepart.AutoSize = False
        Me.ChpLongdepart.FormatString = ""
        Me.ChpLongdepart.Location = New System.Drawing.Point(283, 21)
        Me.ChpLongdepart.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLongdepart.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLongdepart.MaxValue = 9999.0R
        Me.ChpLongdepart.MinValue = 0
        Me.ChpLongdepart.Name = "ChpLongdepart"
        Me.ChpLongdepart.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLongdepart.Size = New System.Drawing.Size(69, 21)
        Me.ChpLongdepart.TabIndex = 1
        '
        'LstDiametre
        '
        Me.LstDiametre.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem6.DataValue = CType(11, Object)
        ValueListItem6.DisplayText = "11mm"
        ValueListItem7.DataValue = CType(16, Object)
        ValueListItem7.DisplayText = "16mm"
        ValueListItem8.DataValue = CType(20, Object)
        ValueListItem8.DisplayText = "20mm"
        Me.LstDiametre.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem6, ValueListItem7, ValueListItem8})
        Me.LstDiametre.LimitToList = True
        Me.LstDiametre.Location = New System.Drawing.Point(283, 118)
        Me.LstDiametre.Name = "LstDiametre"
        Me.LstDiametre.Size = New System.Drawing.Size(69, 21)
        Me.LstDiametre.TabIndex = 13
        '
        'LblRemarque
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Appearance17.BorderColor = System.Drawing.Color.Silver
        Me.LblRemarque.Appearance = Appearance17
        Me.LblRemarque.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LblRemarque.Location = New System.Drawing.Point(8, 169)
        Me.LblRemarque.Name = "LblRemarque"
        Me.LblRemarque.Size = New System.Drawing.Size(384, 24)
        Me.LblRemarque.TabIndex = 15
        '
        'LblLongTotalUnit
        '
        Me.LblLongTotalUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongTotalUnit.Location = New System.Drawing.Point(355, 97)
        Me.LblLongTotalUnit.Name = "LblLongTotalUnit"
        Me.LblLongTotalUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongTotalUnit.TabIndex = 11
        Me.LblLongTotalUnit.Text = "[m]"
        '
        'LblLongTotal
        '
        Me.LblLongTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblLongTotal.Location = New System.Drawing.Point(16, 97)
        Me.LblLongTotal.Name = "LblLongTotal"
        Me.LblLongTotal.Size = New System.Drawing.Size(156, 15)
        Me.LblLongTotal.TabIndex = 9
        Me.LblLongTotal.Text = "Longueur Totale"
        '
        'LblDiamètreUnit
        '
        Me.LblDiamètreUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblDiamètreUnit.Location = New System.Drawing.Point(355, 122)
        Me.LblDiamètreUnit.Name = "LblDiamètreUnit"
        Me.LblDiamètreUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblDiamètreUnit.TabIndex = 14
        Me.LblDiamètreUnit.Text = "[mm]"
        '
        'LblDiamètre
        '
        Me.LblDiamètre.BackColor = System.Drawing.Color.Transparent
        Me.LblDiamètre.Location = New System.Drawing.Point(16, 122)
        Me.LblDiamètre.Name = "LblDiamètre"
        Me.LblDiamètre.Size = New System.Drawing.Size(255, 15)
        Me.LblDiamètre.TabIndex = 12
        Me.LblDiamètre.Text = "Diamètre extérieur"
        '
        'LblLongHorizontalUnit
        '
        Me.LblLongHorizontalUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongHorizontalUnit.Location = New System.Drawing.Point(355, 73)
        Me.LblLongHorizontalUnit.Name = "LblLongHorizontalUnit"
        Me.LblLongHorizontalUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongHorizontalUnit.TabIndex = 8
        Me.LblLongHorizontalUnit.Text = "[m]"
        '
        'LblLongHorizontal
        '
        Me.LblLongHorizontal.BackColor = System.Drawing.Color.Transparent
        Me.LblLongHorizontal.Location = New System.Drawing.Point(16, 73)
        Me.LblLongHorizontal.Name = "LblLongHorizontal"
        Me.LblLongHorizontal.Size = New System.Drawing.Size(156, 15)
        Me.LblLongHorizontal.TabIndex = 6
        Me.LblLongHorizontal.Text = "Longueur Horizontal"
        '
        'LblLongFinUnit
        '
        Me.LblLongFinUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongFinUnit.Location = New System.Drawing.Point(355, 49)
        Me.LblLongFinUnit.Name = "LblLongFinUnit"
        Me.LblLongFinUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongFinUnit.TabIndex = 5
        Me.LblLongFinUnit.Text = "[m]"
        '
        'LblLongFin
        '
        Me.LblLongFin.BackColor = System.Drawing.Color.Transparent
        Me.LblLongFin.Location = New System.Drawing.Point(16, 49)
        Me.LblLongFin.Name = "LblLongFin"
        Me.LblLongFin.Size = New System.Drawing.Size(156, 15)
        Me.LblLongFin.TabIndex = 3
        Me.LblLongFin.Text = "Longueur de Fin"
        '
        'LblLongdépartUnit
        '
        Me.LblLongdépartUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongdépartUnit.Location = New System.Drawing.Point(355, 25)
        Me.LblLongdépartUnit.Name = "LblLongdépartUnit"
        Me.LblLongdépartUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongdépartUnit.TabIndex = 2
        Me.LblLongdépartUnit.Text = "[m]"
        '
        'LblLongdépart
        '
        Me.LblLongdépart.BackColor = System.Drawing.Color.Transparent
        Me.LblLongdépart.Location = New System.Drawing.Point(16, 25)
        Me.LblLongdépart.Name = "LblLongdépart"
        Me.LblLongdépart.Size = New System.Drawing.Size(156, 15)
        Me.LblLongdépart.TabIndex = 0
        Me.LblLongdépart.Text = "Longueur de départ"
        '
        'GrpInformation
        '
        Me.GrpInformation.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpInformation.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Me.GrpInformation.ContentAreaAppearance = Appearance18
        Me.GrpInformation.Controls.Add(Me.ChpReglage)
        Me.GrpInformation.Controls.Add(Me.ChpDebit)
        Me.GrpInformation.Controls.Add(Me.ChpSurface)
        Me.GrpInformation.Controls.Add(Me.ChpLongTotale)
        Me.GrpInformation.Controls.Add(Me.ChpLongInt)
        Me.GrpInformation.Controls.Add(Me.ChpLongExt)
        Me.GrpInformation.Controls.Add(Me.ChpLocalName)
        Me.GrpInformation.Controls.Add(Me.ChpNoBoucle)
        Me.GrpInformation.Controls.Add(Me.ChpNoCollecteur)
        Me.GrpInformation.Controls.Add(Me.ChpNoColonne)
        Me.GrpInformation.Controls.Add(Me.LblNoColonne)
        Me.GrpInformation.Controls.Add(Me.LblUnit5)
        Me.GrpInformation.Controls.Add(Me.LblUnit6)
        Me.GrpInformation.Controls.Add(Me.LblRéglage)
        Me.GrpInformation.Controls.Add(Me.LblDébit)
        Me.GrpInformation.Controls.Add(Me.LblNoCollecteur)
        Me.GrpInformation.Controls.Add(Me.LblNoBoucle)
        Me.GrpInformation.Controls.Add(Me.LblNomLocal)
        Me.GrpInformation.Controls.Add(Me.LblLongTotale)
        Me.GrpInformation.Controls.Add(Me.Label16)
        Me.GrpInformation.Controls.Add(Me.LblLongInt)
        Me.GrpInformation.Controls.Add(Me.Label5)
        Me.GrpInformation.Controls.Add(Me.Label28)
        Me.GrpInformation.Controls.Add(Me.LblSurface)
        Me.GrpInformation.Controls.Add(Me.LblLongExt)
        Me.GrpInformation.Controls.Add(Me.Label7)
        Me.GrpInformation.Location = New System.Drawing.Point(4, 4)
        Me.GrpInformation.Name = "GrpInformation"
        Me.GrpInformation.Size = New System.Drawing.Size(400, 301)
        Me.GrpInformation.TabIndex = 0
        Me.GrpInformation.Text = "Information de la boucle"
        Me.GrpInformation.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpReglage
        '
        Me.ChpReglage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpReglage.AutoSize = False
        Me.ChpReglage.FormatString = ""
        Me.ChpReglage.Location = New System.Drawing.Point(283, 271)
        Me.ChpReglage.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpReglage.MaskInput = "{LOC}nnnn.nn"
        Me.ChpReglage.MaxValue = 9999.0R
        Me.ChpReglage.MinValue = 0
        Me.ChpReglage.Name = "ChpReglage"
        Me.ChpReglage.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpReglage.Size = New System.Drawing.Size(60, 21)
        Me.ChpReglage.TabIndex = 24
        '
        'ChpDebit
        '
        Me.ChpDebit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDebit.AutoSize = False
        Me.ChpDebit.FormatString = ""
        Me.ChpDebit.Location = New System.Drawing.Point(283, 247)
        Me.ChpDebit.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpDebit.MaskInput = "{LOC}nnnn.nn"
        Me.ChpDebit.MaxValue = 9999.0R
        Me.ChpDebit.MinValue = 0
        Me.ChpDebit.Name = "ChpDebit"
        Me.ChpDebit.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpDebit.Size = New System.Drawing.Size(60, 21)
        Me.ChpDebit.TabIndex = 21
        '
        'ChpSurface
        '
        Me.ChpSurface.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpSurface.AutoSize = False
        Me.ChpSurface.FormatString = ""
        Me.ChpSurface.Location = New System.Drawing.Point(283, 220)
        Me.ChpSurface.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpSurface.MaskInput = "{LOC}nnnn.nn"
        Me.ChpSurface.MaxValue = 9999.0R
        Me.ChpSurface.MinValue = 0
        Me.ChpSurface.Name = "ChpSurface"
        Me.ChpSurface.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpSurface.ReadOnly = True
        Me.ChpSurface.Size = New System.Drawing.Size(60, 21)
        Me.ChpSurface.TabIndex = 18
        '
        'ChpLongTotale
        '
        Me.ChpLongTotale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLongTotale.AutoSize = False
        Me.ChpLongTotale.FormatString = ""
        Me.ChpLongTotale.Location = New System.Drawing.Point(283, 193)
        Me.ChpLongTotale.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLongTotale.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLongTotale.MaxValue = 9999.0R
        Me.ChpLongTotale.MinValue = 0
        Me.ChpLongTotale.Name = "ChpLongTotale"
        Me.ChpLongTotale.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLongTotale.ReadOnly = True
        Me.ChpLongTotale.Size = New System.Drawing.Size(60, 21)
        Me.ChpLongTotale.TabIndex = 15
        '
        'ChpLongInt
        '
        Me.ChpLongInt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLongInt.AutoSize = False
        Me.ChpLongInt.FormatString = ""
        Me.ChpLongInt.Location = New System.Drawing.Point(283, 170)
        Me.ChpLongInt.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLongInt.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLongInt.MaxValue = 9999.0R
        Me.ChpLongInt.MinValue = 0
        Me.ChpLongInt.Name = "ChpLongInt"
        Me.ChpLongInt.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLongInt.ReadOnly = True
        Me.ChpLongInt.Size = New System.Drawing.Size(60, 21)
        Me.ChpLongInt.TabIndex = 12
        '
        'ChpLongExt
        '
        Me.ChpLongExt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLongExt.AutoSize = False
        Me.ChpLongExt.FormatString = ""
        Me.ChpLongExt.Location = New System.Drawing.Point(283, 146)
        Me.ChpLongExt.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLongExt.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLongExt.MaxValue = 9999.0R
        Me.ChpLongExt.MinValue = 0
        Me.ChpLongExt.Name = "ChpLongExt"
        Me.ChpLongExt.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLongExt.ReadOnly = True
        Me.ChpLongExt.Size = New System.Drawing.Size(60, 21)
        Me.ChpLongExt.TabIndex = 9
        '
        'ChpLocalName
        '
        Me.ChpLocalName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLocalName.AutoSize = False
        Me.ChpLocalName.Location = New System.Drawing.Point(8, 43)
        Me.ChpLocalName.MaxLength = 25
        Me.ChpLocalName.Name = "ChpLocalName"
        Me.ChpLocalName.Size = New System.Drawing.Size(384, 21)
        Me.ChpLocalName.TabIndex = 1
        '
        'ChpNoBoucle
        '
        Me.ChpNoBoucle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpNoBoucle.AutoSize = False
        Me.ChpNoBoucle.Location = New System.Drawing.Point(283, 120)
        Me.ChpNoBoucle.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNoBoucle.MaskInput = "nnn"
        Me.ChpNoBoucle.MaxValue = 999
        Me.ChpNoBoucle.MinValue = 0
        Me.ChpNoBoucle.Name = "ChpNoBoucle"
        Me.ChpNoBoucle.Size = New System.Drawing.Size(60, 21)
        Me.ChpNoBoucle.TabIndex = 7
        '
        'ChpNoCollecteur
        '
        Me.ChpNoCollecteur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpNoCollecteur.AutoSize = False
        Me.ChpNoCollecteur.Location = New System.Drawing.Point(283, 95)
        Me.ChpNoCollecteur.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNoCollecteur.MaskInput = "nnn"
        Me.ChpNoCollecteur.MaxValue = 999
        Me.ChpNoCollecteur.MinValue = 0
        Me.ChpNoCollecteur.Name = "ChpNoCollecteur"
        Me.ChpNoCollecteur.Size = New System.Drawing.Size(60, 21)
        Me.ChpNoCollecteur.TabIndex = 5
        '
        'ChpNoColonne
        '
        Me.ChpNoColonne.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpNoColonne.AutoSize = False
        Me.ChpNoColonne.Location = New System.Drawing.Point(283, 69)
        Me.ChpNoColonne.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNoColonne.MaskInput = "nnn"
        Me.ChpNoColonne.MaxValue = 999
        Me.ChpNoColonne.MinValue = 0
        Me.ChpNoColonne.Name = "ChpNoColonne"
        Me.ChpNoColonne.Size = New System.Drawing.Size(60, 21)
        Me.ChpNoColonne.TabIndex = 3
        '
        'LblNoColonne
        '
        Me.LblNoColonne.BackColor = System.Drawing.Color.Transparent
        Me.LblNoColonne.Location = New System.Drawing.Point(12, 76)
        Me.LblNoColonne.Name = "LblNoColonne"
        Me.LblNoColonne.Size = New System.Drawing.Size(204, 16)
        Me.LblNoColonne.TabIndex = 2
        Me.LblNoColonne.Text = "No de Colonne"
        '
        'LblUnit5
        '
        Me.LblUnit5.Location = New System.Drawing.Point(347, 251)
        Me.LblUnit5.Name = "LblUnit5"
        Me.LblUnit5.Size = New System.Drawing.Size(36, 16)
        Me.LblUnit5.TabIndex = 22
        Me.LblUnit5.Text = "Kg/h"
        '
        'LblUnit6
        '
        Me.LblUnit6.Location = New System.Drawing.Point(347, 275)
        Me.LblUnit6.Name = "LblUnit6"
        Me.LblUnit6.Size = New System.Drawing.Size(36, 16)
        Me.LblUnit6.TabIndex = 25
        Me.LblUnit6.Text = "l/min"
        '
        'LblRéglage
        '
        Me.LblRéglage.BackColor = System.Drawing.Color.Transparent
        Me.LblRéglage.Location = New System.Drawing.Point(12, 276)
        Me.LblRéglage.Name = "LblRéglage"
        Me.LblRéglage.Size = New System.Drawing.Size(204, 16)
        Me.LblRéglage.TabIndex = 23
        Me.LblRéglage.Text = "Réglage de la boucle"
        '
        'LblDébit
        '
        Me.LblDébit.BackColor = System.Drawing.Color.Transparent
        Me.LblDébit.Location = New System.Drawing.Point(12, 252)
        Me.LblDébit.Name = "LblDébit"
        Me.LblDébit.Size = New System.Drawing.Size(204, 16)
        Me.LblDébit.TabIndex = 20
        Me.LblDébit.Text = "Débit de la boucle"
        '
        'LblNoCollecteur
        '
        Me.LblNoCollecteur.BackColor = System.Drawing.Color.Transparent
        Me.LblNoCollecteur.Location = New System.Drawing.Point(12, 100)
        Me.LblNoCollecteur.Name = "LblNoCollecteur"
        Me.LblNoCollecteur.Size = New System.Drawing.Size(204, 16)
        Me.LblNoCollecteur.TabIndex = 4
        Me.LblNoCollecteur.Text = "No de Collecteur"
        '
        'LblNoBoucle
        '
        Me.LblNoBoucle.BackColor = System.Drawing.Color.Transparent
        Me.LblNoBoucle.Location = New System.Drawing.Point(12, 124)
        Me.LblNoBoucle.Name = "LblNoBoucle"
        Me.LblNoBoucle.Size = New System.Drawing.Size(204, 16)
        Me.LblNoBoucle.TabIndex = 6
        Me.LblNoBoucle.Text = "No de boucle"
        '
        'LblNomLocal
        '
        Me.LblNomLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNomLocal.Location = New System.Drawing.Point(8, 24)
        Me.LblNomLocal.Name = "LblNomLocal"
        Me.LblNomLocal.Size = New System.Drawing.Size(384, 16)
        Me.LblNomLocal.TabIndex = 0
        Me.LblNomLocal.Text = "Nom / Local"
        Me.LblNomLocal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblLongTotale
        '
        Me.LblLongTotale.BackColor = System.Drawing.Color.Transparent
        Me.LblLongTotale.Location = New System.Drawing.Point(12, 200)
        Me.LblLongTotale.Name = "LblLongTotale"
        Me.LblLongTotale.Size = New System.Drawing.Size(204, 16)
        Me.LblLongTotale.TabIndex = 14
        Me.LblLongTotale.Text = "Longueur Horizontal"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(347, 198)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 16)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "m"
        '
        'LblLongInt
        '
        Me.LblLongInt.BackColor = System.Drawing.Color.Transparent
        Me.LblLongInt.Location = New System.Drawing.Point(12, 176)
        Me.LblLongInt.Name = "LblLongInt"
        Me.LblLongInt.Size = New System.Drawing.Size(204, 16)
        Me.LblLongInt.TabIndex = 11
        Me.LblLongInt.Text = "Longueur zone intérieur"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(347, 174)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "m"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(347, 222)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(36, 16)
        Me.Label28.TabIndex = 19
        Me.Label28.Text = "m2"
        '
        'LblSurface
        '
        Me.LblSurface.BackColor = System.Drawing.Color.Transparent
        Me.LblSurface.Location = New System.Drawing.Point(12, 224)
        Me.LblSurface.Name = "LblSurface"
        Me.LblSurface.Size = New System.Drawing.Size(204, 16)
        Me.LblSurface.TabIndex = 17
        Me.LblSurface.Text = "Surface"
        '
        'LblLongExt
        '
        Me.LblLongExt.BackColor = System.Drawing.Color.Transparent
        Me.LblLongExt.Location = New System.Drawing.Point(12, 152)
        Me.LblLongExt.Name = "LblLongExt"
        Me.LblLongExt.Size = New System.Drawing.Size(204, 16)
        Me.LblLongExt.TabIndex = 8
        Me.LblLongExt.Text = "Longueur zone extérieur"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(347, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "m"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.GrpLyIsol)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpTarif)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpOptBoucle)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpOptEtiquette)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(407, 509)
        '
        'GrpLyIsol
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.GrpLyIsol.Appearance = Appearance20
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Me.GrpLyIsol.ContentAreaAppearance = Appearance19
        Me.GrpLyIsol.Controls.Add(Me.BtnLyIsolDlg)
        Me.GrpLyIsol.Controls.Add(Me.LblGrpIsole)
        Me.GrpLyIsol.Controls.Add(Me.CbGrpIsol)
        Me.GrpLyIsol.Location = New System.Drawing.Point(4, 266)
        Me.GrpLyIsol.Name = "GrpLyIsol"
        Me.GrpLyIsol.Size = New System.Drawing.Size(400, 60)
        Me.GrpLyIsol.TabIndex = 2
        Me.GrpLyIsol.Text = "Isole les Calques des boucles de sol"
        Me.GrpLyIsol.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'BtnLyIsolDlg
        '
        Me.BtnLyIsolDlg.AcceptsFocus = False
        Appearance27.Image = My.Resources.Resources.LayerIsolDlg
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnLyIsolDlg.Appearance = Appearance27
        Me.BtnLyIsolDlg.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnLyIsolDlg.Location = New System.Drawing.Point(368, 29)
        Me.BtnLyIsolDlg.Name = "BtnLyIsolDlg"
        Me.BtnLyIsolDlg.ShowFocusRect = False
        Me.BtnLyIsolDlg.Size = New System.Drawing.Size(24, 20)
        Me.BtnLyIsolDlg.TabIndex = 2
        '
        'LblGrpIsole
        '
        Me.LblGrpIsole.BackColor = System.Drawing.Color.Transparent
        Me.LblGrpIsole.Location = New System.Drawing.Point(8, 30)
        Me.LblGrpIsole.Name = "LblGrpIsole"
        Me.LblGrpIsole.Size = New System.Drawing.Size(84, 16)
        Me.LblGrpIsole.TabIndex = 0
        Me.LblGrpIsole.Text = "Nom du Groupe"
        Me.LblGrpIsole.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbGrpIsol
        '
        Me.CbGrpIsol.DataSource = Me.BdsLyIsolGroupeName
        Me.CbGrpIsol.DisplayMember = "GroupeName"
        Me.CbGrpIsol.Location = New System.Drawing.Point(98, 29)
        Me.CbGrpIsol.MaxDropDownItems = 20
        Me.CbGrpIsol.Name = "CbGrpIsol"
        Me.CbGrpIsol.Size = New System.Drawing.Size(264, 21)
        Me.CbGrpIsol.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbGrpIsol.TabIndex = 1
        Me.CbGrpIsol.Text = "CHSOL"
        Me.CbGrpIsol.ValueMember = "GroupeName"
        '
        'BdsLyIsolGroupeName
        '
        Me.BdsLyIsolGroupeName.DataMember = "LyIsol_GroupeName"
        Me.BdsLyIsolGroupeName.DataSource = Me.Ds_AcLyIsol
        '
        'Ds_AcLyIsol
        '
        Me.Ds_AcLyIsol.DataSetName = "DsAcLyIsol"
        Me.Ds_AcLyIsol.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GrpTarif
        '
        Me.GrpTarif.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpTarif.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.GrpTarif.ContentAreaAppearance = Appearance11
        Me.GrpTarif.Controls.Add(Me.CbTarif)
        Me.GrpTarif.Controls.Add(Me.GridPEMD)
        Me.GrpTarif.Location = New System.Drawing.Point(4, 332)
        Me.GrpTarif.Name = "GrpTarif"
        Me.GrpTarif.Size = New System.Drawing.Size(400, 174)
        Me.GrpTarif.TabIndex = 3
        Me.GrpTarif.Text = "Tarif"
        Me.GrpTarif.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CbTarif
        '
        Me.CbTarif.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        EditorButton2.Key = "ListTarif"
        Me.CbTarif.ButtonsRight.Add(EditorButton2)
        Me.CbTarif.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsObjectType, "Tarif", True))
        Me.CbTarif.DataMember = "TblListCatalogue"
        Me.CbTarif.DataSource = Me.Ds_Catalogue
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Appearance35.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbTarif.DisplayLayout.Appearance = Appearance35
        Me.CbTarif.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.Editor = Nothing
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.Editor = Nothing
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.Editor = Nothing
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.Header.Editor = Nothing
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.Editor = Nothing
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn6.Header.Editor = Nothing
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.Header.Editor = Nothing
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn8.Header.Editor = Nothing
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        Me.CbTarif.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.CbTarif.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbTarif.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbTarif.DisplayLayout.DefaultSelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CbTarif.DisplayLayout.DefaultSelectedForeColor = System.Drawing.Color.Red
        Appearance24.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance24.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.GroupByBox.Appearance = Appearance24
        Appearance21.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance21
        Me.CbTarif.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance34.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance34.BackColor2 = System.Drawing.SystemColors.Control
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance34.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.PromptAppearance = Appearance34
        Me.CbTarif.DisplayLayout.MaxColScrollRegions = 1
        Me.CbTarif.DisplayLayout.MaxRowScrollRegions = 1
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbTarif.DisplayLayout.Override.ActiveCellAppearance = Appearance25
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.Red
        Me.CbTarif.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.CbTarif.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbTarif.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance30.BackColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.CardAreaAppearance = Appearance30
        Appearance32.BorderColor = System.Drawing.Color.Silver
        Appearance32.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbTarif.DisplayLayout.Override.CellAppearance = Appearance32
        Me.CbTarif.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbTarif.DisplayLayout.Override.CellPadding = 0
        Appearance31.BackColor = System.Drawing.SystemColors.Control
        Appearance31.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance31.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.GroupByRowAppearance = Appearance31
        Appearance23.TextHAlignAsString = "Left"
        Me.CbTarif.DisplayLayout.Override.HeaderAppearance = Appearance23
        Me.CbTarif.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CbTarif.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbTarif.DisplayLayout.Override.RowAlternateAppearance = Appearance33
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Me.CbTarif.DisplayLayout.Override.RowAppearance = Appearance29
        Me.CbTarif.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbTarif.DisplayLayout.Override.TemplateAddRowAppearance = Appearance28
        Me.CbTarif.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbTarif.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbTarif.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbTarif.DisplayMember = "Tarif"
        Me.CbTarif.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbTarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbTarif.Location = New System.Drawing.Point(5, 21)
        Me.CbTarif.MaxDropDownItems = 15
        Me.CbTarif.Name = "CbTarif"
        Me.CbTarif.Size = New System.Drawing.Size(390, 22)
        Me.CbTarif.TabIndex = 0
        Me.CbTarif.ValueMember = "Tarif"
        '
        'BdsObjectType
        '
        Me.BdsObjectType.DataMember = "Prp_ObjectType"
        Me.BdsObjectType.DataSource = Me.Ds_AcDatas
        '
        'Ds_AcDatas
        '
        Me.Ds_AcDatas.DataSetName = "DsAcDatas"
        Me.Ds_AcDatas.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridPEMD
        '
        Me.GridPEMD.DataMember = "TypeToCalibrage"
        Me.GridPEMD.DataSource = Me.BdsObjectType
        Appearance36.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance36.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridPEMD.DisplayLayout.Appearance = Appearance36
        Me.GridPEMD.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn9.Header.Editor = Nothing
        UltraGridColumn9.Header.VisiblePosition = 0
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.Editor = Nothing
        UltraGridColumn10.Header.VisiblePosition = 1
        UltraGridColumn11.Header.Editor = Nothing
        UltraGridColumn11.Header.VisiblePosition = 2
        UltraGridColumn12.Header.Editor = Nothing
        UltraGridColumn12.Header.VisiblePosition = 3
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12})
        UltraGridBand1.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        UltraGridBand1.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand1.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridPEMD.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridPEMD.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridPEMD.DisplayLayout.CaptionAppearance = Appearance26
        Me.GridPEMD.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance39.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance39.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.BorderColor = System.Drawing.SystemColors.Window
        Me.GridPEMD.DisplayLayout.GroupByBox.Appearance = Appearance39
        Appearance43.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridPEMD.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance43
        Me.GridPEMD.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance37.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance37.BackColor2 = System.Drawing.SystemColors.Control
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance37.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridPEMD.DisplayLayout.GroupByBox.PromptAppearance = Appearance37
        Me.GridPEMD.DisplayLayout.MaxColScrollRegions = 1
        Me.GridPEMD.DisplayLayout.MaxRowScrollRegions = 1
        Appearance44.BackColor = System.Drawing.SystemColors.Window
        Appearance44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridPEMD.DisplayLayout.Override.ActiveCellAppearance = Appearance44
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance45.ForeColor = System.Drawing.Color.Red
        Me.GridPEMD.DisplayLayout.Override.ActiveRowAppearance = Appearance45
        Me.GridPEMD.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.GridPEMD.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridPEMD.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridPEMD.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridPEMD.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridPEMD.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance47.BackColor = System.Drawing.SystemColors.Window
        Me.GridPEMD.DisplayLayout.Override.CardAreaAppearance = Appearance47
        Appearance48.BorderColor = System.Drawing.Color.Silver
        Appearance48.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridPEMD.DisplayLayout.Override.CellAppearance = Appearance48
        Me.GridPEMD.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridPEMD.DisplayLayout.Override.CellPadding = 0
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridPEMD.DisplayLayout.Override.EditCellAppearance = Appearance54
        Appearance44_34.BackColor = System.Drawing.SystemColors.Control
        Appearance44_34.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance44_34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance44_34.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance44_34.BorderColor = System.Drawing.SystemColors.Window
        Me.GridPEMD.DisplayLayout.Override.GroupByRowAppearance = Appearance44_34
        Appearance42.TextHAlignAsString = "Left"
        Me.GridPEMD.DisplayLayout.Override.HeaderAppearance = Appearance42
        Me.GridPEMD.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridPEMD.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridPEMD.DisplayLayout.Override.RowAlternateAppearance = Appearance41
        Appearance43_37.BackColor = System.Drawing.SystemColors.Window
        Appearance43_37.BorderColor = System.Drawing.Color.Silver
        Me.GridPEMD.DisplayLayout.Override.RowAppearance = Appearance43_37
        Appearance51.BackColor = System.Drawing.Color.Gray
        Me.GridPEMD.DisplayLayout.Override.RowSelectorHeaderAppearance = Appearance51
        Me.GridPEMD.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridPEMD.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GridPEMD.DisplayLayout.Override.SelectedRowAppearance = Appearance38
        Me.GridPEMD.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridPEMD.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridPEMD.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance53.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridPEMD.DisplayLayout.Override.TemplateAddRowAppearance = Appearance53
        Me.GridPEMD.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridPEMD.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridPEMD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridPEMD.Location = New System.Drawing.Point(5, 49)
        Me.GridPEMD.Name = "GridPEMD"
        Me.GridPEMD.Size = New System.Drawing.Size(390, 119)
        Me.GridPEMD.TabIndex = 1
        Me.GridPEMD.Text = "Tube de chauffage de sol"
        '
        'GrpOptBoucle
        '
        Me.GrpOptBoucle.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpOptBoucle.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance46.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptBoucle.ContentAreaAppearance = Appearance46
        Me.GrpOptBoucle.Controls.Add(Me.ChpRayon)
        Me.GrpOptBoucle.Controls.Add(Me.LblRayon)
        Me.GrpOptBoucle.Controls.Add(Me.OptArrondir)
        Me.GrpOptBoucle.Location = New System.Drawing.Point(5, 207)
        Me.GrpOptBoucle.Name = "GrpOptBoucle"
        Me.GrpOptBoucle.Size = New System.Drawing.Size(400, 53)
        Me.GrpOptBoucle.TabIndex = 1
        Me.GrpOptBoucle.Text = "Boucle"
        Me.GrpOptBoucle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpRayon
        '
        Me.ChpRayon.AutoSize = False
        Me.ChpRayon.Location = New System.Drawing.Point(334, 24)
        Me.ChpRayon.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpRayon.MaskInput = "nnn"
        Me.ChpRayon.MaxValue = 999.0R
        Me.ChpRayon.MinValue = 0.0R
        Me.ChpRayon.Name = "ChpRayon"
        Me.ChpRayon.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpRayon.Size = New System.Drawing.Size(58, 21)
        Me.ChpRayon.TabIndex = 2
        Me.ChpRayon.Value = 50.0R
        '
        'LblRayon
        '
        Me.LblRayon.BackColor = System.Drawing.Color.Transparent
        Me.LblRayon.Location = New System.Drawing.Point(244, 25)
        Me.LblRayon.Name = "LblRayon"
        Me.LblRayon.Size = New System.Drawing.Size(84, 20)
        Me.LblRayon.TabIndex = 1
        Me.LblRayon.Text = "Rayon"
        Me.LblRayon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OptArrondir
        '
        Me.OptArrondir.Location = New System.Drawing.Point(8, 26)
        Me.OptArrondir.Name = "OptArrondir"
        Me.OptArrondir.Size = New System.Drawing.Size(312, 20)
        Me.OptArrondir.TabIndex = 0
        Me.OptArrondir.Text = "Arrondir les angles"
        '
        'GrpOptEtiquette
        '
        Me.GrpOptEtiquette.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpOptEtiquette.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoft
        Appearance49.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptEtiquette.ContentAreaAppearance = Appearance49
        Me.GrpOptEtiquette.Controls.Add(Me.BtnOpenFile)
        Me.GrpOptEtiquette.Controls.Add(Me.BtnOpenFolder)
        Me.GrpOptEtiquette.Controls.Add(Me.PbxDwg)
        Me.GrpOptEtiquette.Controls.Add(Me.ChpEtiquette)
        Me.GrpOptEtiquette.Controls.Add(Me.OptInsEtiquette)
        Me.GrpOptEtiquette.Controls.Add(Me.BtnEtiquette)
        Me.GrpOptEtiquette.Location = New System.Drawing.Point(4, 4)
        Me.GrpOptEtiquette.Name = "GrpOptEtiquette"
        Me.GrpOptEtiquette.Size = New System.Drawing.Size(400, 197)
        Me.GrpOptEtiquette.TabIndex = 0
        Me.GrpOptEtiquette.Text = "Etiquette"
        Me.GrpOptEtiquette.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'BtnOpenFolder
        '
        Me.BtnOpenFolder.AcceptsFocus = False
        Me.BtnOpenFolder.Location = New System.Drawing.Point(210, 78)
        Me.BtnOpenFolder.Name = "BtnOpenFolder"
        Me.BtnOpenFolder.Size = New System.Drawing.Size(183, 25)
        Me.BtnOpenFolder.TabIndex = 6
        Me.BtnOpenFolder.Text = "Ouvrir l'emplacement"
        Me.BtnOpenFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'PbxDwg
        '
        Me.PbxDwg.BackColor = System.Drawing.Color.White
        Me.PbxDwg.BorderShadowColor = System.Drawing.Color.Empty
        Me.PbxDwg.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.PbxDwg.Location = New System.Drawing.Point(9, 78)
        Me.PbxDwg.Name = "PbxDwg"
        Me.PbxDwg.Size = New System.Drawing.Size(192, 105)
        Me.PbxDwg.TabIndex = 5
        '
        'ChpEtiquette
        '
        Me.ChpEtiquette.Location = New System.Drawing.Point(8, 24)
        Me.ChpEtiquette.Name = "ChpEtiquette"
        Me.ChpEtiquette.ReadOnly = True
        Me.ChpEtiquette.Size = New System.Drawing.Size(354, 21)
        Me.ChpEtiquette.TabIndex = 0
        '
        'OptInsEtiquette
        '
        Me.OptInsEtiquette.Location = New System.Drawing.Point(8, 52)
        Me.OptInsEtiquette.Name = "OptInsEtiquette"
        Me.OptInsEtiquette.Size = New System.Drawing.Size(384, 20)
        Me.OptInsEtiquette.TabIndex = 2
        Me.OptInsEtiquette.Text = "Positionner directement l'étiquette"
        '
        'BtnEtiquette
        '
        Me.BtnEtiquette.AcceptsFocus = False
        Appearance50.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        Appearance50.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance50.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnEtiquette.Appearance = Appearance50
        Me.BtnEtiquette.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnEtiquette.Location = New System.Drawing.Point(370, 24)
        Me.BtnEtiquette.Name = "BtnEtiquette"
        Me.BtnEtiquette.ShowFocusRect = False
        Me.BtnEtiquette.Size = New System.Drawing.Size(24, 20)
        Me.BtnEtiquette.TabIndex = 1
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Controls.Add(Me.UltraTabPageControl3)
        Me.Tab.Location = New System.Drawing.Point(5, 5)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(411, 535)
        Me.Tab.TabIndex = 4
        UltraTab3.FixedWidth = 100
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Propriétés"
        UltraTab4.FixedWidth = 100
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Informations"
        UltraTab1.FixedWidth = 100
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "Options"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab4, UltraTab1})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(407, 509)
        '
        'BtnDefaut
        '
        Me.BtnDefaut.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnDefaut.Location = New System.Drawing.Point(107, 546)
        Me.BtnDefaut.Name = "BtnDefaut"
        Me.BtnDefaut.Size = New System.Drawing.Size(105, 32)
        Me.BtnDefaut.TabIndex = 3
        Me.BtnDefaut.Text = "Défaut"
        Me.ToolTip.SetToolTip(Me.BtnDefaut, "Remettre les valeurs par défaut...")
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(320, 546)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "O&k"
        Me.ToolTip.SetToolTip(Me.BtnOk, "Enregistrer les valeurs et fermer")
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnAppliquer.Location = New System.Drawing.Point(218, 546)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "A&ppliquer"
        Me.ToolTip.SetToolTip(Me.BtnAppliquer, "Appliquer les valeurs...")
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 546)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.Text = "&Annuler"
        Me.ToolTip.SetToolTip(Me.BtnAnnuler, "Annuler et fermer")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'DaPrpCalibrage
        '
        Me.DaPrpCalibrage.ClearBeforeFill = True
        '
        'DaPrpObjectType
        '
        Me.DaPrpObjectType.ClearBeforeFill = True
        '
        'BtnOpenFile
        '
        Me.BtnOpenFile.AcceptsFocus = False
        Me.BtnOpenFile.Location = New System.Drawing.Point(210, 109)
        Me.BtnOpenFile.Name = "BtnOpenFile"
        Me.BtnOpenFile.Size = New System.Drawing.Size(183, 25)
        Me.BtnOpenFile.TabIndex = 7
        Me.BtnOpenFile.Text = "Ouvrir le fichier"
        Me.BtnOpenFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'CFChSolDefProperties
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(421, 583)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnDefaut)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.Tab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFChSolDefProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propriétés / Options par défaut des boucles de sol"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GrpCouleur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCouleur.ResumeLayout(False)
        Me.GrpCouleur.PerformLayout()
        CType(Me.GrpEchelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpEchelle.ResumeLayout(False)
        CType(Me.GrpCalque, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCalque.ResumeLayout(False)
        Me.GrpCalque.PerformLayout()
        CType(Me.OptUseCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpBoucle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBoucle.ResumeLayout(False)
        CType(Me.ChpLMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDimension, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDimension.ResumeLayout(False)
        CType(Me.ChpDistanceMur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpZoneInt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpZoneInt.ResumeLayout(False)
        Me.GrpZoneInt.PerformLayout()
        CType(Me.ChpNbInt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpEcartAjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpEcartInt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpZoneExt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpZoneExt.ResumeLayout(False)
        CType(Me.ChpNbBordExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNbExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpEcartExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpRetour, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpRetour.ResumeLayout(False)
        CType(Me.OptBseStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpSens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSens.ResumeLayout(False)
        CType(Me.OptBsiStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.GrpProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpProperties.ResumeLayout(False)
        Me.GrpProperties.PerformLayout()
        CType(Me.ChpLongTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLongHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLongFin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLongdepart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstDiametre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpInformation.ResumeLayout(False)
        CType(Me.ChpReglage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpSurface, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLongTotale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLongInt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLongExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLocalName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoBoucle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoCollecteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoColonne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.GrpLyIsol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLyIsol.ResumeLayout(False)
        Me.GrpLyIsol.PerformLayout()
        CType(Me.CbGrpIsol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsLyIsolGroupeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcLyIsol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpTarif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTarif.ResumeLayout(False)
        Me.GrpTarif.PerformLayout()
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsObjectType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcDatas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridPEMD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptBoucle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptBoucle.ResumeLayout(False)
        CType(Me.ChpRayon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptEtiquette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptEtiquette.ResumeLayout(False)
        Me.GrpOptEtiquette.PerformLayout()
        CType(Me.ChpEtiquette, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
