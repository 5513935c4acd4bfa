Option Explicit On

Partial Public Class CFRadiateur
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFRadiateur))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Préfixe Désignation", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Distance au Mur", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Longueur", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Hauteur", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Profondeur", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Change l'angle du coude", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[True])
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("mRad_Cotes", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Profondeur")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Hauteur")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DistanceMur")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Rtype")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem31 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem32 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem33 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem34 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem35 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem36 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem37 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem38 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem39 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem40 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem41 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem42 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem43 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem44 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem45 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem46 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem47 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem48 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem49 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem50 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem51 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem52 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem53 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem54 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem55 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem56 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem57 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem58 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem59 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem60 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem61 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem62 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem63 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem64 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Pb41 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb23 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb31 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb13 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb42 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb24 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb32 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb14 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb34 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb12 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Pb38 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb16 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Pb75 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox38 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb57 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox40 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb76 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox17 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb58 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox18 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb85 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox19 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb67 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox20 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb89 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox21 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb69 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox22 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb88 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox23 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb66 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox24 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb86 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb68 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox25 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox26 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Pb98 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb96 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox44 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb99 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Pb108 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb106 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb104 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox3 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb102 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox4 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox9 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb129 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox10 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb128 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Pb126 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox12 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ChpDimension = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChpDésignation = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TbRaccordements = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.GrpValeurs = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.ChpPrefix = New GaldaNex.TextBoxPlus
        Me.BtnSaveCotes = New Infragistics.Win.Misc.UltraButton
        Me.Lbl_D = New Infragistics.Win.Misc.UltraLabel
        Me.BtnPickd = New Infragistics.Win.Misc.UltraButton
        Me.ChpDistanceMur = New GaldaNex.TextBoxPlus
        Me.Lbl_P = New Infragistics.Win.Misc.UltraLabel
        Me.BtnPickP = New Infragistics.Win.Misc.UltraButton
        Me.Lbl_H = New Infragistics.Win.Misc.UltraLabel
        Me.BtnPickH = New Infragistics.Win.Misc.UltraButton
        Me.Lbl_L = New Infragistics.Win.Misc.UltraLabel
        Me.BtnPickL = New Infragistics.Win.Misc.UltraButton
        Me.ChpLongueur = New GaldaNex.TextBoxPlus
        Me.ChpHauteur = New GaldaNex.TextBoxPlus
        Me.ChpProfondeur = New GaldaNex.TextBoxPlus
        Me.Lbld = New Infragistics.Win.Misc.UltraLabel
        Me.LblL = New Infragistics.Win.Misc.UltraLabel
        Me.LblP = New Infragistics.Win.Misc.UltraLabel
        Me.LblError = New Infragistics.Win.Misc.UltraLabel
        Me.TrackBar = New Infragistics.Win.UltraWinEditors.UltraTrackBar
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptDimension = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.PictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.BindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BDsAcDatas = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_Cotes = New TelreNex.DsAcDatas
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BtnDefValues = New System.Windows.Forms.ToolStripButton
        Me.BtnSetValues = New System.Windows.Forms.ToolStripButton
        Me.GridCotes = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.CbRtype = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.CtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxSupprimer = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.Img_LL = New System.Windows.Forms.ImageList(Me.components)
        Me.Img_LD = New System.Windows.Forms.ImageList(Me.components)
        Me.Img_DD = New System.Windows.Forms.ImageList(Me.components)
        Me.Img_DC = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraPictureBox5 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox6 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox7 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox8 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.daCotes = New TelreNex.DsAcDatasTableAdapters.mRad_CotesTableAdapter
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.ChpDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDésignation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbRaccordements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbRaccordements.SuspendLayout()
        CType(Me.GrpValeurs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpValeurs.SuspendLayout()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptions.SuspendLayout()
        CType(Me.OptDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.BindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator.SuspendLayout()
        CType(Me.BDsAcDatas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Cotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbRtype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.CtxMenuStrip.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Pb41)
        Me.UltraTabPageControl3.Controls.Add(Me.Pb23)
        Me.UltraTabPageControl3.Controls.Add(Me.Pb31)
        Me.UltraTabPageControl3.Controls.Add(Me.Pb13)
        Me.UltraTabPageControl3.Controls.Add(Me.Pb42)
        Me.UltraTabPageControl3.Controls.Add(Me.Pb24)
        Me.UltraTabPageControl3.Controls.Add(Me.Pb32)
        Me.UltraTabPageControl3.Controls.Add(Me.Pb14)
        Me.UltraTabPageControl3.Controls.Add(Me.Pb34)
        Me.UltraTabPageControl3.Controls.Add(Me.Pb12)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(161, 359)
        '
        'Pb41
        '
        Me.Pb41.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb41.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb41.Image = CType(resources.GetObject("Pb41.Image"), Object)
        Me.Pb41.Location = New System.Drawing.Point(83, 240)
        Me.Pb41.Name = "Pb41"
        Me.Pb41.Size = New System.Drawing.Size(71, 52)
        Me.Pb41.TabIndex = 9
        '
        'Pb23
        '
        Me.Pb23.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb23.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb23.Image = CType(resources.GetObject("Pb23.Image"), Object)
        Me.Pb23.Location = New System.Drawing.Point(6, 240)
        Me.Pb23.Name = "Pb23"
        Me.Pb23.Size = New System.Drawing.Size(71, 52)
        Me.Pb23.TabIndex = 8
        '
        'Pb31
        '
        Me.Pb31.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb31.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb31.Image = CType(resources.GetObject("Pb31.Image"), Object)
        Me.Pb31.Location = New System.Drawing.Point(83, 182)
        Me.Pb31.Name = "Pb31"
        Me.Pb31.Size = New System.Drawing.Size(71, 52)
        Me.Pb31.TabIndex = 7
        '
        'Pb13
        '
        Me.Pb13.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb13.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb13.Image = CType(resources.GetObject("Pb13.Image"), Object)
        Me.Pb13.Location = New System.Drawing.Point(6, 182)
        Me.Pb13.Name = "Pb13"
        Me.Pb13.Size = New System.Drawing.Size(71, 52)
        Me.Pb13.TabIndex = 6
        '
        'Pb42
        '
        Me.Pb42.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb42.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb42.Image = CType(resources.GetObject("Pb42.Image"), Object)
        Me.Pb42.Location = New System.Drawing.Point(83, 124)
        Me.Pb42.Name = "Pb42"
        Me.Pb42.Size = New System.Drawing.Size(71, 52)
        Me.Pb42.TabIndex = 5
        '
        'Pb24
        '
        Me.Pb24.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb24.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb24.Image = CType(resources.GetObject("Pb24.Image"), Object)
        Me.Pb24.Location = New System.Drawing.Point(6, 124)
        Me.Pb24.Name = "Pb24"
        Me.Pb24.Size = New System.Drawing.Size(71, 52)
        Me.Pb24.TabIndex = 4
        '
        'Pb32
        '
        Me.Pb32.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb32.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb32.Image = CType(resources.GetObject("Pb32.Image"), Object)
        Me.Pb32.Location = New System.Drawing.Point(83, 66)
        Me.Pb32.Name = "Pb32"
        Me.Pb32.Size = New System.Drawing.Size(71, 52)
        Me.Pb32.TabIndex = 3
        '
        'Pb14
        '
        Me.Pb14.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb14.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb14.Image = CType(resources.GetObject("Pb14.Image"), Object)
        Me.Pb14.Location = New System.Drawing.Point(6, 66)
        Me.Pb14.Name = "Pb14"
        Me.Pb14.Size = New System.Drawing.Size(71, 52)
        Me.Pb14.TabIndex = 2
        '
        'Pb34
        '
        Me.Pb34.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb34.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb34.Image = CType(resources.GetObject("Pb34.Image"), Object)
        Me.Pb34.Location = New System.Drawing.Point(83, 8)
        Me.Pb34.Name = "Pb34"
        Me.Pb34.Size = New System.Drawing.Size(71, 52)
        Me.Pb34.TabIndex = 1
        '
        'Pb12
        '
        Me.Pb12.BackColor = System.Drawing.SystemColors.Control
        Me.Pb12.BackColorInternal = System.Drawing.SystemColors.Control
        Me.Pb12.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb12.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb12.Image = CType(resources.GetObject("Pb12.Image"), Object)
        Me.Pb12.Location = New System.Drawing.Point(6, 8)
        Me.Pb12.Name = "Pb12"
        Me.Pb12.Size = New System.Drawing.Size(71, 52)
        Me.Pb12.TabIndex = 0
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Pb38)
        Me.UltraTabPageControl4.Controls.Add(Me.Pb16)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(161, 359)
        '
        'Pb38
        '
        Me.Pb38.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb38.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb38.Image = CType(resources.GetObject("Pb38.Image"), Object)
        Me.Pb38.Location = New System.Drawing.Point(83, 8)
        Me.Pb38.Name = "Pb38"
        Me.Pb38.Size = New System.Drawing.Size(71, 52)
        Me.Pb38.TabIndex = 3
        '
        'Pb16
        '
        Me.Pb16.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb16.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb16.Image = CType(resources.GetObject("Pb16.Image"), Object)
        Me.Pb16.Location = New System.Drawing.Point(6, 8)
        Me.Pb16.Name = "Pb16"
        Me.Pb16.Size = New System.Drawing.Size(71, 52)
        Me.Pb16.TabIndex = 2
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Pb75)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox38)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb57)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox40)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb76)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox17)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb58)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox18)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb85)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox19)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb67)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox20)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb89)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox21)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb69)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox22)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb88)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox23)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb66)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox24)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb86)
        Me.UltraTabPageControl5.Controls.Add(Me.Pb68)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox25)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraPictureBox26)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(161, 359)
        '
        'Pb75
        '
        Me.Pb75.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb75.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb75.Image = CType(resources.GetObject("Pb75.Image"), Object)
        Me.Pb75.Location = New System.Drawing.Point(83, 301)
        Me.Pb75.Name = "Pb75"
        Me.Pb75.Size = New System.Drawing.Size(71, 52)
        Me.Pb75.TabIndex = 22
        '
        'UltraPictureBox38
        '
        Me.UltraPictureBox38.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox38.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox38.Image = CType(resources.GetObject("UltraPictureBox38.Image"), Object)
        Me.UltraPictureBox38.Location = New System.Drawing.Point(83, 300)
        Me.UltraPictureBox38.Name = "UltraPictureBox38"
        Me.UltraPictureBox38.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox38.TabIndex = 23
        '
        'Pb57
        '
        Me.Pb57.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb57.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb57.Image = CType(resources.GetObject("Pb57.Image"), Object)
        Me.Pb57.Location = New System.Drawing.Point(6, 301)
        Me.Pb57.Name = "Pb57"
        Me.Pb57.Size = New System.Drawing.Size(71, 52)
        Me.Pb57.TabIndex = 20
        '
        'UltraPictureBox40
        '
        Me.UltraPictureBox40.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox40.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox40.Image = CType(resources.GetObject("UltraPictureBox40.Image"), Object)
        Me.UltraPictureBox40.Location = New System.Drawing.Point(6, 300)
        Me.UltraPictureBox40.Name = "UltraPictureBox40"
        Me.UltraPictureBox40.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox40.TabIndex = 21
        '
        'Pb76
        '
        Me.Pb76.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb76.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb76.Image = CType(resources.GetObject("Pb76.Image"), Object)
        Me.Pb76.Location = New System.Drawing.Point(83, 240)
        Me.Pb76.Name = "Pb76"
        Me.Pb76.Size = New System.Drawing.Size(71, 52)
        Me.Pb76.TabIndex = 19
        '
        'UltraPictureBox17
        '
        Me.UltraPictureBox17.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox17.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox17.Image = CType(resources.GetObject("UltraPictureBox17.Image"), Object)
        Me.UltraPictureBox17.Location = New System.Drawing.Point(83, 239)
        Me.UltraPictureBox17.Name = "UltraPictureBox17"
        Me.UltraPictureBox17.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox17.TabIndex = 19
        '
        'Pb58
        '
        Me.Pb58.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb58.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb58.Image = CType(resources.GetObject("Pb58.Image"), Object)
        Me.Pb58.Location = New System.Drawing.Point(6, 240)
        Me.Pb58.Name = "Pb58"
        Me.Pb58.Size = New System.Drawing.Size(71, 52)
        Me.Pb58.TabIndex = 18
        '
        'UltraPictureBox18
        '
        Me.UltraPictureBox18.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox18.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox18.Image = CType(resources.GetObject("UltraPictureBox18.Image"), Object)
        Me.UltraPictureBox18.Location = New System.Drawing.Point(6, 239)
        Me.UltraPictureBox18.Name = "UltraPictureBox18"
        Me.UltraPictureBox18.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox18.TabIndex = 18
        '
        'Pb85
        '
        Me.Pb85.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb85.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb85.Image = CType(resources.GetObject("Pb85.Image"), Object)
        Me.Pb85.Location = New System.Drawing.Point(83, 182)
        Me.Pb85.Name = "Pb85"
        Me.Pb85.Size = New System.Drawing.Size(71, 52)
        Me.Pb85.TabIndex = 17
        '
        'UltraPictureBox19
        '
        Me.UltraPictureBox19.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox19.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox19.Image = CType(resources.GetObject("UltraPictureBox19.Image"), Object)
        Me.UltraPictureBox19.Location = New System.Drawing.Point(83, 181)
        Me.UltraPictureBox19.Name = "UltraPictureBox19"
        Me.UltraPictureBox19.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox19.TabIndex = 17
        '
        'Pb67
        '
        Me.Pb67.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb67.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb67.Image = CType(resources.GetObject("Pb67.Image"), Object)
        Me.Pb67.Location = New System.Drawing.Point(6, 182)
        Me.Pb67.Name = "Pb67"
        Me.Pb67.Size = New System.Drawing.Size(71, 52)
        Me.Pb67.TabIndex = 16
        '
        'UltraPictureBox20
        '
        Me.UltraPictureBox20.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox20.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox20.Image = CType(resources.GetObject("UltraPictureBox20.Image"), Object)
        Me.UltraPictureBox20.Location = New System.Drawing.Point(6, 181)
        Me.UltraPictureBox20.Name = "UltraPictureBox20"
        Me.UltraPictureBox20.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox20.TabIndex = 16
        '
        'Pb89
        '
        Me.Pb89.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb89.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb89.Image = CType(resources.GetObject("Pb89.Image"), Object)
        Me.Pb89.Location = New System.Drawing.Point(83, 124)
        Me.Pb89.Name = "Pb89"
        Me.Pb89.Size = New System.Drawing.Size(71, 52)
        Me.Pb89.TabIndex = 15
        '
        'UltraPictureBox21
        '
        Me.UltraPictureBox21.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox21.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox21.Image = CType(resources.GetObject("UltraPictureBox21.Image"), Object)
        Me.UltraPictureBox21.Location = New System.Drawing.Point(83, 123)
        Me.UltraPictureBox21.Name = "UltraPictureBox21"
        Me.UltraPictureBox21.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox21.TabIndex = 15
        '
        'Pb69
        '
        Me.Pb69.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb69.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb69.Image = CType(resources.GetObject("Pb69.Image"), Object)
        Me.Pb69.Location = New System.Drawing.Point(6, 124)
        Me.Pb69.Name = "Pb69"
        Me.Pb69.Size = New System.Drawing.Size(71, 52)
        Me.Pb69.TabIndex = 14
        '
        'UltraPictureBox22
        '
        Me.UltraPictureBox22.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox22.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox22.Image = CType(resources.GetObject("UltraPictureBox22.Image"), Object)
        Me.UltraPictureBox22.Location = New System.Drawing.Point(6, 123)
        Me.UltraPictureBox22.Name = "UltraPictureBox22"
        Me.UltraPictureBox22.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox22.TabIndex = 14
        '
        'Pb88
        '
        Me.Pb88.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb88.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb88.Image = CType(resources.GetObject("Pb88.Image"), Object)
        Me.Pb88.Location = New System.Drawing.Point(83, 66)
        Me.Pb88.Name = "Pb88"
        Me.Pb88.Size = New System.Drawing.Size(71, 52)
        Me.Pb88.TabIndex = 13
        '
        'UltraPictureBox23
        '
        Me.UltraPictureBox23.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox23.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox23.Image = CType(resources.GetObject("UltraPictureBox23.Image"), Object)
        Me.UltraPictureBox23.Location = New System.Drawing.Point(83, 65)
        Me.UltraPictureBox23.Name = "UltraPictureBox23"
        Me.UltraPictureBox23.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox23.TabIndex = 13
        '
        'Pb66
        '
        Me.Pb66.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb66.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb66.Image = CType(resources.GetObject("Pb66.Image"), Object)
        Me.Pb66.Location = New System.Drawing.Point(6, 66)
        Me.Pb66.Name = "Pb66"
        Me.Pb66.Size = New System.Drawing.Size(71, 52)
        Me.Pb66.TabIndex = 12
        '
        'UltraPictureBox24
        '
        Me.UltraPictureBox24.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox24.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox24.Image = CType(resources.GetObject("UltraPictureBox24.Image"), Object)
        Me.UltraPictureBox24.Location = New System.Drawing.Point(6, 65)
        Me.UltraPictureBox24.Name = "UltraPictureBox24"
        Me.UltraPictureBox24.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox24.TabIndex = 12
        '
        'Pb86
        '
        Me.Pb86.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb86.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb86.Image = CType(resources.GetObject("Pb86.Image"), Object)
        Me.Pb86.Location = New System.Drawing.Point(83, 8)
        Me.Pb86.Name = "Pb86"
        Me.Pb86.Size = New System.Drawing.Size(71, 52)
        Me.Pb86.TabIndex = 11
        '
        'Pb68
        '
        Me.Pb68.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb68.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb68.Image = CType(resources.GetObject("Pb68.Image"), Object)
        Me.Pb68.Location = New System.Drawing.Point(6, 8)
        Me.Pb68.Name = "Pb68"
        Me.Pb68.Size = New System.Drawing.Size(71, 52)
        Me.Pb68.TabIndex = 10
        '
        'UltraPictureBox25
        '
        Me.UltraPictureBox25.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox25.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox25.Image = CType(resources.GetObject("UltraPictureBox25.Image"), Object)
        Me.UltraPictureBox25.Location = New System.Drawing.Point(83, 7)
        Me.UltraPictureBox25.Name = "UltraPictureBox25"
        Me.UltraPictureBox25.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox25.TabIndex = 11
        '
        'UltraPictureBox26
        '
        Me.UltraPictureBox26.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox26.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox26.Image = CType(resources.GetObject("UltraPictureBox26.Image"), Object)
        Me.UltraPictureBox26.Location = New System.Drawing.Point(6, 7)
        Me.UltraPictureBox26.Name = "UltraPictureBox26"
        Me.UltraPictureBox26.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox26.TabIndex = 10
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Pb98)
        Me.UltraTabPageControl6.Controls.Add(Me.Pb96)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraPictureBox44)
        Me.UltraTabPageControl6.Controls.Add(Me.Pb99)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(161, 359)
        '
        'Pb98
        '
        Me.Pb98.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb98.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb98.Image = CType(resources.GetObject("Pb98.Image"), Object)
        Me.Pb98.Location = New System.Drawing.Point(83, 66)
        Me.Pb98.Name = "Pb98"
        Me.Pb98.Size = New System.Drawing.Size(71, 52)
        Me.Pb98.TabIndex = 7
        '
        'Pb96
        '
        Me.Pb96.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb96.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb96.Image = CType(resources.GetObject("Pb96.Image"), Object)
        Me.Pb96.Location = New System.Drawing.Point(6, 66)
        Me.Pb96.Name = "Pb96"
        Me.Pb96.Size = New System.Drawing.Size(71, 52)
        Me.Pb96.TabIndex = 6
        '
        'UltraPictureBox44
        '
        Me.UltraPictureBox44.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox44.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox44.Location = New System.Drawing.Point(83, 8)
        Me.UltraPictureBox44.Name = "UltraPictureBox44"
        Me.UltraPictureBox44.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox44.TabIndex = 5
        '
        'Pb99
        '
        Me.Pb99.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb99.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb99.Image = CType(resources.GetObject("Pb99.Image"), Object)
        Me.Pb99.Location = New System.Drawing.Point(6, 8)
        Me.Pb99.Name = "Pb99"
        Me.Pb99.Size = New System.Drawing.Size(71, 52)
        Me.Pb99.TabIndex = 4
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Pb108)
        Me.UltraTabPageControl7.Controls.Add(Me.Pb106)
        Me.UltraTabPageControl7.Controls.Add(Me.Pb104)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraPictureBox3)
        Me.UltraTabPageControl7.Controls.Add(Me.Pb102)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraPictureBox4)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraPictureBox9)
        Me.UltraTabPageControl7.Controls.Add(Me.Pb129)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraPictureBox10)
        Me.UltraTabPageControl7.Controls.Add(Me.Pb128)
        Me.UltraTabPageControl7.Controls.Add(Me.Pb126)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraPictureBox12)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(161, 359)
        '
        'Pb108
        '
        Me.Pb108.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb108.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb108.Image = CType(resources.GetObject("Pb108.Image"), Object)
        Me.Pb108.Location = New System.Drawing.Point(83, 182)
        Me.Pb108.Name = "Pb108"
        Me.Pb108.Size = New System.Drawing.Size(71, 52)
        Me.Pb108.TabIndex = 15
        '
        'Pb106
        '
        Me.Pb106.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb106.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb106.Image = CType(resources.GetObject("Pb106.Image"), Object)
        Me.Pb106.Location = New System.Drawing.Point(6, 182)
        Me.Pb106.Name = "Pb106"
        Me.Pb106.Size = New System.Drawing.Size(71, 52)
        Me.Pb106.TabIndex = 14
        '
        'Pb104
        '
        Me.Pb104.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb104.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb104.Image = CType(resources.GetObject("Pb104.Image"), Object)
        Me.Pb104.Location = New System.Drawing.Point(83, 124)
        Me.Pb104.Name = "Pb104"
        Me.Pb104.Size = New System.Drawing.Size(71, 52)
        Me.Pb104.TabIndex = 13
        '
        'UltraPictureBox3
        '
        Me.UltraPictureBox3.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox3.Image = CType(resources.GetObject("UltraPictureBox3.Image"), Object)
        Me.UltraPictureBox3.Location = New System.Drawing.Point(83, 182)
        Me.UltraPictureBox3.Name = "UltraPictureBox3"
        Me.UltraPictureBox3.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox3.TabIndex = 13
        '
        'Pb102
        '
        Me.Pb102.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb102.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb102.Image = CType(resources.GetObject("Pb102.Image"), Object)
        Me.Pb102.Location = New System.Drawing.Point(6, 124)
        Me.Pb102.Name = "Pb102"
        Me.Pb102.Size = New System.Drawing.Size(71, 52)
        Me.Pb102.TabIndex = 12
        '
        'UltraPictureBox4
        '
        Me.UltraPictureBox4.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox4.Image = CType(resources.GetObject("UltraPictureBox4.Image"), Object)
        Me.UltraPictureBox4.Location = New System.Drawing.Point(6, 182)
        Me.UltraPictureBox4.Name = "UltraPictureBox4"
        Me.UltraPictureBox4.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox4.TabIndex = 12
        '
        'UltraPictureBox9
        '
        Me.UltraPictureBox9.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox9.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox9.Image = CType(resources.GetObject("UltraPictureBox9.Image"), Object)
        Me.UltraPictureBox9.Location = New System.Drawing.Point(83, 124)
        Me.UltraPictureBox9.Name = "UltraPictureBox9"
        Me.UltraPictureBox9.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox9.TabIndex = 11
        '
        'Pb129
        '
        Me.Pb129.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb129.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb129.Image = CType(resources.GetObject("Pb129.Image"), Object)
        Me.Pb129.Location = New System.Drawing.Point(6, 66)
        Me.Pb129.Name = "Pb129"
        Me.Pb129.Size = New System.Drawing.Size(71, 52)
        Me.Pb129.TabIndex = 10
        '
        'UltraPictureBox10
        '
        Me.UltraPictureBox10.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox10.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox10.Image = CType(resources.GetObject("UltraPictureBox10.Image"), Object)
        Me.UltraPictureBox10.Location = New System.Drawing.Point(6, 124)
        Me.UltraPictureBox10.Name = "UltraPictureBox10"
        Me.UltraPictureBox10.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox10.TabIndex = 10
        '
        'Pb128
        '
        Me.Pb128.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb128.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb128.Image = CType(resources.GetObject("Pb128.Image"), Object)
        Me.Pb128.Location = New System.Drawing.Point(83, 8)
        Me.Pb128.Name = "Pb128"
        Me.Pb128.Size = New System.Drawing.Size(71, 52)
        Me.Pb128.TabIndex = 9
        '
        'Pb126
        '
        Me.Pb126.BackColor = System.Drawing.SystemColors.Control
        Me.Pb126.BackColorInternal = System.Drawing.SystemColors.Control
        Me.Pb126.BorderShadowColor = System.Drawing.Color.Empty
        Me.Pb126.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Pb126.Image = CType(resources.GetObject("Pb126.Image"), Object)
        Me.Pb126.Location = New System.Drawing.Point(6, 8)
        Me.Pb126.Name = "Pb126"
        Me.Pb126.Size = New System.Drawing.Size(71, 52)
        Me.Pb126.TabIndex = 8
        '
        'UltraPictureBox12
        '
        Me.UltraPictureBox12.BackColor = System.Drawing.SystemColors.Control
        Me.UltraPictureBox12.BackColorInternal = System.Drawing.SystemColors.Control
        Me.UltraPictureBox12.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox12.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox12.Image = CType(resources.GetObject("UltraPictureBox12.Image"), Object)
        Me.UltraPictureBox12.Location = New System.Drawing.Point(6, 66)
        Me.UltraPictureBox12.Name = "UltraPictureBox12"
        Me.UltraPictureBox12.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox12.TabIndex = 8
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.ChpDimension)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpDésignation)
        Me.UltraTabPageControl1.Controls.Add(Me.TbRaccordements)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpValeurs)
        Me.UltraTabPageControl1.Controls.Add(Me.Lbld)
        Me.UltraTabPageControl1.Controls.Add(Me.LblL)
        Me.UltraTabPageControl1.Controls.Add(Me.LblP)
        Me.UltraTabPageControl1.Controls.Add(Me.LblError)
        Me.UltraTabPageControl1.Controls.Add(Me.TrackBar)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpOptions)
        Me.UltraTabPageControl1.Controls.Add(Me.PictureBox)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(748, 395)
        '
        'ChpDimension
        '
        Me.ChpDimension.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.ChpDimension.Appearance = Appearance1
        Me.ChpDimension.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ChpDimension.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2003
        Me.ChpDimension.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpDimension.Location = New System.Drawing.Point(10, 335)
        Me.ChpDimension.Name = "ChpDimension"
        Me.ChpDimension.Size = New System.Drawing.Size(374, 20)
        Me.ChpDimension.TabIndex = 16
        Me.ChpDimension.Text = "Dimension"
        '
        'ChpDésignation
        '
        Me.ChpDésignation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        Me.ChpDésignation.Appearance = Appearance2
        Me.ChpDésignation.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ChpDésignation.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2003
        Me.ChpDésignation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpDésignation.Location = New System.Drawing.Point(10, 313)
        Me.ChpDésignation.Name = "ChpDésignation"
        Me.ChpDésignation.Size = New System.Drawing.Size(374, 20)
        Me.ChpDésignation.TabIndex = 15
        Me.ChpDésignation.Text = "Désignation"
        '
        'TbRaccordements
        '
        Me.TbRaccordements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbRaccordements.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TbRaccordements.Controls.Add(Me.UltraTabPageControl3)
        Me.TbRaccordements.Controls.Add(Me.UltraTabPageControl4)
        Me.TbRaccordements.Controls.Add(Me.UltraTabPageControl5)
        Me.TbRaccordements.Controls.Add(Me.UltraTabPageControl6)
        Me.TbRaccordements.Controls.Add(Me.UltraTabPageControl7)
        Me.TbRaccordements.Location = New System.Drawing.Point(578, 5)
        Me.TbRaccordements.Name = "TbRaccordements"
        Me.TbRaccordements.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TbRaccordements.Size = New System.Drawing.Size(165, 385)
        Me.TbRaccordements.TabIndex = 14
        UltraTab1.FixedWidth = 32
        UltraTab1.Key = "LL"
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "L"
        UltraTab1.ToolTipText = "Raccordements Latéral"
        UltraTab2.FixedWidth = 32
        UltraTab2.Key = "LD"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Text = "L/D"
        UltraTab2.ToolTipText = "Raccordements Latéral et Dessous"
        UltraTab3.FixedWidth = 32
        UltraTab3.Key = "DD"
        UltraTab3.TabPage = Me.UltraTabPageControl5
        UltraTab3.Text = "D/D"
        UltraTab3.ToolTipText = "Raccordements Dessus et Dessous"
        UltraTab4.FixedWidth = 32
        UltraTab4.Key = "DC"
        UltraTab4.TabPage = Me.UltraTabPageControl6
        UltraTab4.Text = "D/C"
        UltraTab4.ToolTipText = "Raccordements Dessous au Centre"
        UltraTab5.FixedWidth = 32
        UltraTab5.TabPage = Me.UltraTabPageControl7
        UltraTab5.Text = "MT"
        UltraTab5.ToolTipText = "Raccordements Monotube"
        Me.TbRaccordements.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.TbRaccordements.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(161, 359)
        '
        'GrpValeurs
        '
        Me.GrpValeurs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpValeurs.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.GrpValeurs.Controls.Add(Me.UltraLabel1)
        Me.GrpValeurs.Controls.Add(Me.ChpPrefix)
        Me.GrpValeurs.Controls.Add(Me.BtnSaveCotes)
        Me.GrpValeurs.Controls.Add(Me.Lbl_D)
        Me.GrpValeurs.Controls.Add(Me.BtnPickd)
        Me.GrpValeurs.Controls.Add(Me.ChpDistanceMur)
        Me.GrpValeurs.Controls.Add(Me.Lbl_P)
        Me.GrpValeurs.Controls.Add(Me.BtnPickP)
        Me.GrpValeurs.Controls.Add(Me.Lbl_H)
        Me.GrpValeurs.Controls.Add(Me.BtnPickH)
        Me.GrpValeurs.Controls.Add(Me.Lbl_L)
        Me.GrpValeurs.Controls.Add(Me.BtnPickL)
        Me.GrpValeurs.Controls.Add(Me.ChpLongueur)
        Me.GrpValeurs.Controls.Add(Me.ChpHauteur)
        Me.GrpValeurs.Controls.Add(Me.ChpProfondeur)
        Me.GrpValeurs.Location = New System.Drawing.Point(418, 5)
        Me.GrpValeurs.Name = "GrpValeurs"
        Me.GrpValeurs.Size = New System.Drawing.Size(154, 281)
        Me.GrpValeurs.TabIndex = 0
        Me.GrpValeurs.Text = "Saisie des valeurs (mm)"
        Me.GrpValeurs.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraLabel1
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Center"
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(7, 140)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(140, 20)
        Me.UltraLabel1.TabIndex = 21
        Me.UltraLabel1.Text = "Préfixe désignation"
        '
        'ChpPrefix
        '
        Me.ChpPrefix.BackColor = System.Drawing.SystemColors.Window
        Me.ChpPrefix.CustomNumFormat = ""
        Me.ChpPrefix.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpPrefix.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpPrefix.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpPrefix.FormatNumType = GaldaNex.TextBoxPlus.NumType.None
        Me.ChpPrefix.Location = New System.Drawing.Point(7, 164)
        Me.ChpPrefix.Name = "ChpPrefix"
        Me.ChpPrefix.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpPrefix.Size = New System.Drawing.Size(140, 20)
        Me.ChpPrefix.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpPrefix.TabIndex = 20
        Me.ChpPrefix.Text = "Prolux Type : "
        Me.ChpPrefix.TextHold = "Prolux Type : "
        UltraToolTipInfo1.ToolTipText = "Préfixe Désignation"
        UltraToolTipInfo1.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpPrefix, UltraToolTipInfo1)
        Me.ChpPrefix.Value = "Prolux Type : "
        '
        'BtnSaveCotes
        '
        Me.BtnSaveCotes.AcceptsFocus = False
        Me.BtnSaveCotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        Me.BtnSaveCotes.Appearance = Appearance39
        Me.BtnSaveCotes.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnSaveCotes.Location = New System.Drawing.Point(7, 239)
        Me.BtnSaveCotes.Name = "BtnSaveCotes"
        Me.BtnSaveCotes.ShowOutline = False
        Me.BtnSaveCotes.Size = New System.Drawing.Size(140, 35)
        Me.BtnSaveCotes.TabIndex = 18
        Me.BtnSaveCotes.Text = "&Sauvegarde Cotes"
        Me.BtnSaveCotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_D
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_D.Appearance = Appearance4
        Me.Lbl_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_D.Location = New System.Drawing.Point(10, 111)
        Me.Lbl_D.Name = "Lbl_D"
        Me.Lbl_D.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_D.TabIndex = 15
        Me.Lbl_D.Text = "d"
        '
        'BtnPickd
        '
        Me.BtnPickd.AcceptsFocus = False
        Appearance41.Image = CType(resources.GetObject("Appearance41.Image"), Object)
        Appearance41.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickd.Appearance = Appearance41
        Me.BtnPickd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnPickd.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickd.Location = New System.Drawing.Point(122, 109)
        Me.BtnPickd.Name = "BtnPickd"
        Me.BtnPickd.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickd.TabIndex = 17
        Me.BtnPickd.TabStop = False
        Me.BtnPickd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpDistanceMur
        '
        Me.ChpDistanceMur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDistanceMur.CustomNumFormat = "{0:0.00}"
        Me.ChpDistanceMur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDistanceMur.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDistanceMur.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDistanceMur.Format = GaldaNex.TextBoxPlus.FormatType.NumDecimal
        Me.ChpDistanceMur.Location = New System.Drawing.Point(47, 111)
        Me.ChpDistanceMur.Name = "ChpDistanceMur"
        Me.ChpDistanceMur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDistanceMur.Size = New System.Drawing.Size(69, 20)
        Me.ChpDistanceMur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDistanceMur.TabIndex = 16
        Me.ChpDistanceMur.Text = "90.00"
        Me.ChpDistanceMur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDistanceMur.TextHold = "90.00"
        UltraToolTipInfo2.ToolTipText = "Distance au Mur"
        UltraToolTipInfo2.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDistanceMur, UltraToolTipInfo2)
        Me.ChpDistanceMur.Value = 90.0R
        '
        'Lbl_P
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_P.Appearance = Appearance5
        Me.Lbl_P.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_P.Location = New System.Drawing.Point(10, 82)
        Me.Lbl_P.Name = "Lbl_P"
        Me.Lbl_P.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_P.TabIndex = 9
        Me.Lbl_P.Text = "P"
        '
        'BtnPickP
        '
        Me.BtnPickP.AcceptsFocus = False
        Appearance43.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        Appearance43.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickP.Appearance = Appearance43
        Me.BtnPickP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnPickP.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickP.Location = New System.Drawing.Point(122, 80)
        Me.BtnPickP.Name = "BtnPickP"
        Me.BtnPickP.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickP.TabIndex = 11
        Me.BtnPickP.TabStop = False
        Me.BtnPickP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_H
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_H.Appearance = Appearance6
        Me.Lbl_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_H.Location = New System.Drawing.Point(10, 54)
        Me.Lbl_H.Name = "Lbl_H"
        Me.Lbl_H.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_H.TabIndex = 6
        Me.Lbl_H.Text = "H"
        '
        'BtnPickH
        '
        Me.BtnPickH.AcceptsFocus = False
        Appearance45.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        Appearance45.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance45.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance45.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickH.Appearance = Appearance45
        Me.BtnPickH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnPickH.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickH.Location = New System.Drawing.Point(122, 52)
        Me.BtnPickH.Name = "BtnPickH"
        Me.BtnPickH.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickH.TabIndex = 8
        Me.BtnPickH.TabStop = False
        Me.BtnPickH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_L
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_L.Appearance = Appearance7
        Me.Lbl_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_L.Location = New System.Drawing.Point(10, 26)
        Me.Lbl_L.Name = "Lbl_L"
        Me.Lbl_L.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_L.TabIndex = 1
        Me.Lbl_L.Text = "L"
        '
        'BtnPickL
        '
        Me.BtnPickL.AcceptsFocus = False
        Appearance47.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        Appearance47.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance47.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance47.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickL.Appearance = Appearance47
        Me.BtnPickL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnPickL.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickL.Location = New System.Drawing.Point(122, 24)
        Me.BtnPickL.Name = "BtnPickL"
        Me.BtnPickL.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickL.TabIndex = 5
        Me.BtnPickL.TabStop = False
        Me.BtnPickL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpLongueur
        '
        Me.ChpLongueur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpLongueur.CustomNumFormat = "{0:0.00}"
        Me.ChpLongueur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLongueur.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpLongueur.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpLongueur.Format = GaldaNex.TextBoxPlus.FormatType.NumDecimal
        Me.ChpLongueur.Location = New System.Drawing.Point(47, 26)
        Me.ChpLongueur.Name = "ChpLongueur"
        Me.ChpLongueur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpLongueur.Size = New System.Drawing.Size(69, 20)
        Me.ChpLongueur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLongueur.TabIndex = 3
        Me.ChpLongueur.Text = "50.00"
        Me.ChpLongueur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLongueur.TextHold = "50.00"
        UltraToolTipInfo3.ToolTipText = "Longueur"
        UltraToolTipInfo3.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpLongueur, UltraToolTipInfo3)
        Me.ChpLongueur.Value = 50.0R
        '
        'ChpHauteur
        '
        Me.ChpHauteur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpHauteur.CustomNumFormat = "{0:0.00}"
        Me.ChpHauteur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpHauteur.Format = GaldaNex.TextBoxPlus.FormatType.NumDecimal
        Me.ChpHauteur.Location = New System.Drawing.Point(47, 54)
        Me.ChpHauteur.Name = "ChpHauteur"
        Me.ChpHauteur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.Size = New System.Drawing.Size(69, 20)
        Me.ChpHauteur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpHauteur.TabIndex = 7
        Me.ChpHauteur.Text = "90.00"
        Me.ChpHauteur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpHauteur.TextHold = "90.00"
        UltraToolTipInfo4.ToolTipText = "Hauteur"
        UltraToolTipInfo4.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpHauteur, UltraToolTipInfo4)
        Me.ChpHauteur.Value = 90.0R
        '
        'ChpProfondeur
        '
        Me.ChpProfondeur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpProfondeur.CustomNumFormat = "{0:0.00}"
        Me.ChpProfondeur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpProfondeur.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpProfondeur.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpProfondeur.Format = GaldaNex.TextBoxPlus.FormatType.NumDecimal
        Me.ChpProfondeur.Location = New System.Drawing.Point(47, 82)
        Me.ChpProfondeur.Name = "ChpProfondeur"
        Me.ChpProfondeur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpProfondeur.Size = New System.Drawing.Size(69, 20)
        Me.ChpProfondeur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpProfondeur.TabIndex = 10
        Me.ChpProfondeur.Text = "50.00"
        Me.ChpProfondeur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpProfondeur.TextHold = "50.00"
        UltraToolTipInfo5.ToolTipText = "Profondeur"
        UltraToolTipInfo5.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpProfondeur, UltraToolTipInfo5)
        Me.ChpProfondeur.Value = 50.0R
        '
        'Lbld
        '
        Appearance100.BackColor = System.Drawing.Color.White
        Appearance100.TextHAlignAsString = "Center"
        Appearance100.TextVAlignAsString = "Middle"
        Me.Lbld.Appearance = Appearance100
        Me.Lbld.AutoSize = True
        Me.Lbld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbld.Location = New System.Drawing.Point(10, 55)
        Me.Lbld.Name = "Lbld"
        Me.Lbld.Size = New System.Drawing.Size(11, 15)
        Me.Lbld.TabIndex = 4
        Me.Lbld.Text = "d"
        '
        'LblL
        '
        Appearance101.BackColor = System.Drawing.Color.White
        Appearance101.TextHAlignAsString = "Center"
        Appearance101.TextVAlignAsString = "Middle"
        Me.LblL.Appearance = Appearance101
        Me.LblL.AutoSize = True
        Me.LblL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblL.Location = New System.Drawing.Point(10, 12)
        Me.LblL.Name = "LblL"
        Me.LblL.Size = New System.Drawing.Size(11, 15)
        Me.LblL.TabIndex = 1
        Me.LblL.Text = "L"
        '
        'LblP
        '
        Appearance102.BackColor = System.Drawing.Color.White
        Appearance102.TextHAlignAsString = "Center"
        Appearance102.TextVAlignAsString = "Middle"
        Me.LblP.Appearance = Appearance102
        Me.LblP.AutoSize = True
        Me.LblP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblP.Location = New System.Drawing.Point(10, 34)
        Me.LblP.Name = "LblP"
        Me.LblP.Size = New System.Drawing.Size(13, 15)
        Me.LblP.TabIndex = 2
        Me.LblP.Text = "P"
        '
        'LblError
        '
        Me.LblError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance103.BackColor = System.Drawing.Color.Transparent
        Appearance103.ForeColor = System.Drawing.Color.Red
        Appearance103.TextHAlignAsString = "Center"
        Appearance103.TextVAlignAsString = "Middle"
        Me.LblError.Appearance = Appearance103
        Me.LblError.Font = New System.Drawing.Font("Arial Black", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.Location = New System.Drawing.Point(10, 361)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(374, 25)
        Me.LblError.TabIndex = 7
        Me.LblError.Text = "Erreur Côtes"
        Me.LblError.Visible = False
        '
        'TrackBar
        '
        Me.TrackBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance104.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance104.BackColor2 = System.Drawing.Color.Gray
        Me.TrackBar.Appearance = Appearance104
        Me.TrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TrackBar.Location = New System.Drawing.Point(392, 5)
        Me.TrackBar.MaxValue = 110
        Me.TrackBar.MinValue = -110
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar.Size = New System.Drawing.Size(22, 385)
        Me.TrackBar.TabIndex = 9
        UltraToolTipInfo6.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo6.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo6.ToolTipText = "Change l'angle du coude"
        UltraToolTipInfo6.ToolTipTextFormatted = "Change l'angle du coude"
        UltraToolTipInfo6.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.TrackBar, UltraToolTipInfo6)
        Me.TrackBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.TrackBar.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Office2003
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpOptions.Controls.Add(Me.OptDimension)
        Me.GrpOptions.Location = New System.Drawing.Point(418, 292)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(154, 98)
        Me.GrpOptions.TabIndex = 12
        Me.GrpOptions.Text = "Options dimensions"
        Me.GrpOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptDimension
        '
        Me.OptDimension.BackColor = System.Drawing.Color.Transparent
        Me.OptDimension.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptDimension.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem1.DataValue = CType(0, Short)
        ValueListItem1.DisplayText = "Aucune"
        ValueListItem2.DataValue = CType(1, Short)
        ValueListItem2.DisplayText = "Simple"
        ValueListItem3.DataValue = CType(2, Short)
        ValueListItem3.DisplayText = "Etendu"
        Me.OptDimension.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.OptDimension.ItemSpacingVertical = 5
        Me.OptDimension.Location = New System.Drawing.Point(5, 23)
        Me.OptDimension.Name = "OptDimension"
        Me.OptDimension.Size = New System.Drawing.Size(144, 70)
        Me.OptDimension.TabIndex = 0
        '
        'PictureBox
        '
        Me.PictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox.BackColor = System.Drawing.Color.White
        Me.PictureBox.BackColorInternal = System.Drawing.Color.White
        Me.PictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.PictureBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.PictureBox.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.ScaleImage = Infragistics.Win.ScaleImage.Never
        Me.PictureBox.Size = New System.Drawing.Size(383, 385)
        Me.PictureBox.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.BindingNavigator)
        Me.UltraTabPageControl2.Controls.Add(Me.GridCotes)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(748, 395)
        '
        'BindingNavigator
        '
        Me.BindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.BindingNavigator.BindingSource = Me.BDsAcDatas
        Me.BindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.BindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.BindingNavigatorSaveItem, Me.ToolStripSeparator2, Me.BtnDefValues, Me.BtnSetValues})
        Me.BindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator.Name = "BindingNavigator"
        Me.BindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator.Size = New System.Drawing.Size(748, 25)
        Me.BindingNavigator.TabIndex = 1
        Me.BindingNavigator.Text = "BindingNavigator"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Enabled = False
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Ajouter nouveau"
        '
        'BDsAcDatas
        '
        Me.BDsAcDatas.DataMember = "mRad_Cotes"
        Me.BDsAcDatas.DataSource = Me.Ds_Cotes
        '
        'Ds_Cotes
        '
        Me.Ds_Cotes.DataSetName = "DsAcDatas"
        Me.Ds_Cotes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(37, 22)
        Me.BindingNavigatorCountItem.Text = "de {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Nombre total d'éléments"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Supprimer"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Placer en premier"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Déplacer vers le haut"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Position actuelle"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Déplacer vers le bas"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Placer en dernier"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorSaveItem
        '
        Me.BindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorSaveItem.Enabled = False
        Me.BindingNavigatorSaveItem.Image = CType(resources.GetObject("BindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorSaveItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorSaveItem.Name = "BindingNavigatorSaveItem"
        Me.BindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorSaveItem.Text = "&Enregistrer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BtnDefValues
        '
        Me.BtnDefValues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnDefValues.Image = CType(resources.GetObject("BtnDefValues.Image"), System.Drawing.Image)
        Me.BtnDefValues.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnDefValues.Name = "BtnDefValues"
        Me.BtnDefValues.Size = New System.Drawing.Size(23, 22)
        Me.BtnDefValues.Text = "Valeurs par défaut"
        Me.BtnDefValues.ToolTipText = "Elément sélectionné par défaut"
        '
        'BtnSetValues
        '
        Me.BtnSetValues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnSetValues.Image = CType(resources.GetObject("BtnSetValues.Image"), System.Drawing.Image)
        Me.BtnSetValues.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnSetValues.Name = "BtnSetValues"
        Me.BtnSetValues.Size = New System.Drawing.Size(23, 22)
        Me.BtnSetValues.Text = "SetValues"
        Me.BtnSetValues.ToolTipText = "Importe les valeurs"
        '
        'GridCotes
        '
        Me.GridCotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridCotes.DataSource = Me.BDsAcDatas
        Me.GridCotes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        Me.GridCotes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance105.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance105.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance105.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridCotes.DisplayLayout.CaptionAppearance = Appearance105
        Me.GridCotes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridCotes.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.UseColumnEditor
        Me.GridCotes.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.GridCotes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridCotes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.GridCotes.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.GridCotes.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridCotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCotes.Location = New System.Drawing.Point(5, 28)
        Me.GridCotes.Name = "GridCotes"
        Me.GridCotes.RowUpdateCancelAction = Infragistics.Win.UltraWinGrid.RowUpdateCancelAction.RetainDataAndActivation
        Me.GridCotes.Size = New System.Drawing.Size(738, 364)
        Me.GridCotes.TabIndex = 0
        Me.GridCotes.Text = "Liste de Cotes"
        Me.GridCotes.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'CbRtype
        '
        Me.CbRtype.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Appearance106.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem31.Appearance = Appearance106
        ValueListItem31.DataValue = CType(12, Short)
        ValueListItem31.DisplayText = "Bitube Latéral [12]"
        Appearance107.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem32.Appearance = Appearance107
        ValueListItem32.DataValue = CType(34, Short)
        ValueListItem32.DisplayText = "Bitube Latéral [34]"
        Appearance108.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem33.Appearance = Appearance108
        ValueListItem33.DataValue = CType(14, Short)
        ValueListItem33.DisplayText = "Bitube Latéral [14]"
        Appearance109.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem34.Appearance = Appearance109
        ValueListItem34.DataValue = CType(32, Short)
        ValueListItem34.DisplayText = "Bitube Latéral [32]"
        Appearance110.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem35.Appearance = Appearance110
        ValueListItem35.DataValue = CType(24, Short)
        ValueListItem35.DisplayText = "Bitube Latéral [24]"
        Appearance111.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem36.Appearance = Appearance111
        ValueListItem36.DataValue = CType(42, Short)
        ValueListItem36.DisplayText = "Bitube Latéral [42]"
        Appearance112.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem37.Appearance = Appearance112
        ValueListItem37.DataValue = CType(13, Short)
        ValueListItem37.DisplayText = "Bitube Latéral [13]"
        Appearance113.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem38.Appearance = Appearance113
        ValueListItem38.DataValue = CType(31, Short)
        ValueListItem38.DisplayText = "Bitube Latéral [31]"
        Appearance114.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem39.Appearance = Appearance114
        ValueListItem39.DataValue = CType(23, Short)
        ValueListItem39.DisplayText = "Bitube Latéral [23]"
        Appearance115.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem40.Appearance = Appearance115
        ValueListItem40.DataValue = CType(41, Short)
        ValueListItem40.DisplayText = "Bitube Latéral [41]"
        Appearance116.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem41.Appearance = Appearance116
        ValueListItem41.DataValue = CType(16, Short)
        ValueListItem41.DisplayText = "Bitube Latéral et par dessous [16]"
        Appearance117.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem42.Appearance = Appearance117
        ValueListItem42.DataValue = CType(38, Short)
        ValueListItem42.DisplayText = "Bitube Latéral et par dessous [38]"
        Appearance118.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem43.Appearance = Appearance118
        ValueListItem43.DataValue = CType(68, Short)
        ValueListItem43.DisplayText = "Bitube par dessous, par dessus [68]"
        Appearance119.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem44.Appearance = Appearance119
        ValueListItem44.DataValue = CType(86, Short)
        ValueListItem44.DisplayText = "Bitube par dessous, par dessus [86]"
        Appearance120.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem45.Appearance = Appearance120
        ValueListItem45.DataValue = CType(66, Short)
        ValueListItem45.DisplayText = "Bitube par dessous, par dessus [66]"
        Appearance121.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem46.Appearance = Appearance121
        ValueListItem46.DataValue = CType(88, Short)
        ValueListItem46.DisplayText = "Bitube par dessous, par dessus [88]"
        Appearance122.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem47.Appearance = Appearance122
        ValueListItem47.DataValue = CType(69, Short)
        ValueListItem47.DisplayText = "Bitube par dessous, par dessus [69]"
        Appearance123.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem48.Appearance = Appearance123
        ValueListItem48.DataValue = CType(89, Short)
        ValueListItem48.DisplayText = "Bitube par dessous, par dessus [89]"
        Appearance124.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem49.Appearance = Appearance124
        ValueListItem49.DataValue = CType(67, Short)
        ValueListItem49.DisplayText = "Bitube par dessous, par dessus [67]"
        Appearance125.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem50.Appearance = Appearance125
        ValueListItem50.DataValue = CType(85, Short)
        ValueListItem50.DisplayText = "Bitube par dessous, par dessus [85]"
        Appearance126.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem51.Appearance = Appearance126
        ValueListItem51.DataValue = CType(58, Short)
        ValueListItem51.DisplayText = "Bitube par dessous, par dessus [58]"
        Appearance127.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem52.Appearance = Appearance127
        ValueListItem52.DataValue = CType(76, Short)
        ValueListItem52.DisplayText = "Bitube par dessous, par dessus [76]"
        Appearance128.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem53.Appearance = Appearance128
        ValueListItem53.DataValue = CType(57, Short)
        ValueListItem53.DisplayText = "Bitube par dessous, par dessus [57]"
        Appearance129.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ValueListItem54.Appearance = Appearance129
        ValueListItem54.DataValue = CType(75, Short)
        ValueListItem54.DisplayText = "Bitube par dessous, par dessus [75]"
        Appearance130.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ValueListItem55.Appearance = Appearance130
        ValueListItem55.DataValue = CType(99, Short)
        ValueListItem55.DisplayText = "Bitube par dessous, centré [99]"
        Appearance131.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ValueListItem56.Appearance = Appearance131
        ValueListItem56.DataValue = CType(96, Short)
        ValueListItem56.DisplayText = "Bitube par dessous, centré [96]"
        Appearance132.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ValueListItem57.Appearance = Appearance132
        ValueListItem57.DataValue = CType(98, Short)
        ValueListItem57.DisplayText = "Bitube par dessous, centré [98]"
        Appearance133.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ValueListItem58.Appearance = Appearance133
        ValueListItem58.DataValue = CType(6, Short)
        ValueListItem58.DisplayText = "Monotube pour vanne TMK [6]"
        Appearance134.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ValueListItem59.Appearance = Appearance134
        ValueListItem59.DataValue = CType(8, Short)
        ValueListItem59.DisplayText = "Monotube pour vanne TMK [8]"
        Appearance135.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ValueListItem60.Appearance = Appearance135
        ValueListItem60.DataValue = CType(9, Short)
        ValueListItem60.DisplayText = "Monotube pour vanne TMK [9]"
        Appearance136.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ValueListItem61.Appearance = Appearance136
        ValueListItem61.DataValue = CType(2, Short)
        ValueListItem61.DisplayText = "Monotube pour vanne à tube plongeur [2]"
        Appearance137.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ValueListItem62.Appearance = Appearance137
        ValueListItem62.DataValue = CType(4, Short)
        ValueListItem62.DisplayText = "Monotube pour vanne à tube plongeur [4]"
        Appearance138.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ValueListItem63.Appearance = Appearance138
        ValueListItem63.DataValue = CType(6, Short)
        ValueListItem63.DisplayText = "Monotube pour vanne à tube plongeur [6]"
        Appearance139.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ValueListItem64.Appearance = Appearance139
        ValueListItem64.DataValue = CType(8, Short)
        ValueListItem64.DisplayText = "Monotube pour vanne à tube plongeur [8]"
        Me.CbRtype.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem31, ValueListItem32, ValueListItem33, ValueListItem34, ValueListItem35, ValueListItem36, ValueListItem37, ValueListItem38, ValueListItem39, ValueListItem40, ValueListItem41, ValueListItem42, ValueListItem43, ValueListItem44, ValueListItem45, ValueListItem46, ValueListItem47, ValueListItem48, ValueListItem49, ValueListItem50, ValueListItem51, ValueListItem52, ValueListItem53, ValueListItem54, ValueListItem55, ValueListItem56, ValueListItem57, ValueListItem58, ValueListItem59, ValueListItem60, ValueListItem61, ValueListItem62, ValueListItem63, ValueListItem64})
        Me.CbRtype.LimitToList = True
        Me.CbRtype.Location = New System.Drawing.Point(317, 434)
        Me.CbRtype.MaxDropDownItems = 20
        Me.CbRtype.Name = "CbRtype"
        Me.CbRtype.Size = New System.Drawing.Size(100, 21)
        Me.CbRtype.TabIndex = 5
        Me.CbRtype.Visible = False
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Location = New System.Drawing.Point(5, 5)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(752, 421)
        Me.Tab.TabIndex = 3
        UltraTab6.Key = "Radiateur"
        UltraTab6.TabPage = Me.UltraTabPageControl1
        UltraTab6.Text = "Radiateur"
        UltraTab7.Key = "Values"
        UltraTab7.TabPage = Me.UltraTabPageControl2
        UltraTab7.Text = "Tableau de Cotes"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab7})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(748, 395)
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(657, 431)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 35)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnAppliquer.Location = New System.Drawing.Point(551, 432)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(100, 35)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "A&ppliquer"
        Me.BtnAppliquer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 431)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(100, 35)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'CtxMenuStrip
        '
        Me.CtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxActualise, Me.ToolStripSeparator1, Me.CtxSupprimer})
        Me.CtxMenuStrip.Name = "CtxMenuStrip"
        Me.CtxMenuStrip.Size = New System.Drawing.Size(130, 54)
        '
        'CtxActualise
        '
        Me.CtxActualise.Image = CType(resources.GetObject("CtxActualise.Image"), System.Drawing.Image)
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Size = New System.Drawing.Size(129, 22)
        Me.CtxActualise.Text = "Actualise"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(126, 6)
        '
        'CtxSupprimer
        '
        Me.CtxSupprimer.Image = CType(resources.GetObject("CtxSupprimer.Image"), System.Drawing.Image)
        Me.CtxSupprimer.Name = "CtxSupprimer"
        Me.CtxSupprimer.Size = New System.Drawing.Size(129, 22)
        Me.CtxSupprimer.Text = "Supprimer"
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 472)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(762, 23)
        Me.StatusBar.TabIndex = 4
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'Img_LL
        '
        Me.Img_LL.ImageStream = CType(resources.GetObject("Img_LL.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Img_LL.TransparentColor = System.Drawing.Color.Transparent
        Me.Img_LL.Images.SetKeyName(0, "SSRad12.bmp")
        Me.Img_LL.Images.SetKeyName(1, "SSRad13.bmp")
        Me.Img_LL.Images.SetKeyName(2, "SSRad14.bmp")
        Me.Img_LL.Images.SetKeyName(3, "SSRad16.bmp")
        Me.Img_LL.Images.SetKeyName(4, "SSRad23.bmp")
        Me.Img_LL.Images.SetKeyName(5, "SSRad24.bmp")
        Me.Img_LL.Images.SetKeyName(6, "SSRad31.bmp")
        Me.Img_LL.Images.SetKeyName(7, "SSRad32.bmp")
        Me.Img_LL.Images.SetKeyName(8, "SSRad34.bmp")
        Me.Img_LL.Images.SetKeyName(9, "SSRad41.bmp")
        Me.Img_LL.Images.SetKeyName(10, "SSRad42.bmp")
        '
        'Img_LD
        '
        Me.Img_LD.ImageStream = CType(resources.GetObject("Img_LD.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Img_LD.TransparentColor = System.Drawing.Color.Transparent
        Me.Img_LD.Images.SetKeyName(0, "SSRad16.bmp")
        Me.Img_LD.Images.SetKeyName(1, "SSRad38.bmp")
        '
        'Img_DD
        '
        Me.Img_DD.ImageStream = CType(resources.GetObject("Img_DD.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Img_DD.TransparentColor = System.Drawing.Color.Transparent
        Me.Img_DD.Images.SetKeyName(0, "SSRad67.bmp")
        Me.Img_DD.Images.SetKeyName(1, "SSRad68.bmp")
        Me.Img_DD.Images.SetKeyName(2, "SSRad69.bmp")
        Me.Img_DD.Images.SetKeyName(3, "SSRad75.bmp")
        Me.Img_DD.Images.SetKeyName(4, "SSRad76.bmp")
        Me.Img_DD.Images.SetKeyName(5, "SSRad85.bmp")
        Me.Img_DD.Images.SetKeyName(6, "SSRad86.bmp")
        Me.Img_DD.Images.SetKeyName(7, "SSRad89.bmp")
        '
        'Img_DC
        '
        Me.Img_DC.ImageStream = CType(resources.GetObject("Img_DC.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Img_DC.TransparentColor = System.Drawing.Color.Transparent
        Me.Img_DC.Images.SetKeyName(0, "SSRad98.bmp")
        Me.Img_DC.Images.SetKeyName(1, "SSRad96.bmp")
        '
        'UltraPictureBox5
        '
        Me.UltraPictureBox5.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox5.Image = CType(resources.GetObject("UltraPictureBox5.Image"), Object)
        Me.UltraPictureBox5.Location = New System.Drawing.Point(83, 66)
        Me.UltraPictureBox5.Name = "UltraPictureBox5"
        Me.UltraPictureBox5.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox5.TabIndex = 3
        '
        'UltraPictureBox6
        '
        Me.UltraPictureBox6.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox6.Image = CType(resources.GetObject("UltraPictureBox6.Image"), Object)
        Me.UltraPictureBox6.Location = New System.Drawing.Point(6, 66)
        Me.UltraPictureBox6.Name = "UltraPictureBox6"
        Me.UltraPictureBox6.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox6.TabIndex = 2
        '
        'UltraPictureBox7
        '
        Me.UltraPictureBox7.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox7.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox7.Image = CType(resources.GetObject("UltraPictureBox7.Image"), Object)
        Me.UltraPictureBox7.Location = New System.Drawing.Point(83, 8)
        Me.UltraPictureBox7.Name = "UltraPictureBox7"
        Me.UltraPictureBox7.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox7.TabIndex = 1
        '
        'UltraPictureBox8
        '
        Me.UltraPictureBox8.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox8.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraPictureBox8.Image = CType(resources.GetObject("UltraPictureBox8.Image"), Object)
        Me.UltraPictureBox8.Location = New System.Drawing.Point(6, 8)
        Me.UltraPictureBox8.Name = "UltraPictureBox8"
        Me.UltraPictureBox8.Size = New System.Drawing.Size(71, 52)
        Me.UltraPictureBox8.TabIndex = 0
        '
        'daCotes
        '
        Me.daCotes.ClearBeforeFill = True
        '
        'CFRadiateur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(762, 495)
        Me.Controls.Add(Me.CbRtype)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 750)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(770, 522)
        Me.Name = "CFRadiateur"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Construction d'un Radiateur"
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.ChpDimension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDésignation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbRaccordements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbRaccordements.ResumeLayout(False)
        CType(Me.GrpValeurs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpValeurs.ResumeLayout(False)
        Me.GrpValeurs.PerformLayout()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptions.ResumeLayout(False)
        CType(Me.OptDimension, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.BindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator.ResumeLayout(False)
        Me.BindingNavigator.PerformLayout()
        CType(Me.BDsAcDatas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Cotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbRtype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.CtxMenuStrip.ResumeLayout(False)
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
