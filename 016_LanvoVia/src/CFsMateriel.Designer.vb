Partial Class CFsMateriel
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Peut être modifié à l'aide du Concepteur Windows Form.  
    'Ne le modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFsMateriel))
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Voir les éléments sélectionnés dans le dessin", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance212 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sélectionnez des éléments du dessin, et ajouter à liste...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance213 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sélectionnez des éléments du dessin...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance220 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance221 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance222 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance223 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance228 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Actualise et tri la liste....", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance1x As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToReference", -1)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTroncon")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Handle")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Imprime une liste...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance237 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ajouter dans les listes Matériel, Préfabrication et débitage avec les éléments sélectionnés" & _
                "...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance238 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Remplacer dans les listes Matériel, Préfabrication et débitage avec les éléments sélectionn" & _
                "és...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Me.TbReference = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.BtnViewEntity = New Infragistics.Win.Misc.UltraButton
        Me.BtnAddSelect = New Infragistics.Win.Misc.UltraButton
        Me.BtnSelect = New Infragistics.Win.Misc.UltraButton
        Me.GrpRefCols = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptRColMerge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptRColPrixPrefab = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptRColPrixBrut = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptRColPrixNet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptRcolCAN = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GrpOptRefTotal = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptRefTotal = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.BtnActualiseReference = New Infragistics.Win.Misc.UltraButton
        Me.GridAcReference = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraCalcManager = New Infragistics.Win.UltraWinCalcManager.UltraCalcManager(Me.components)
        Me.MnuStripCommun = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxSep0 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxNewRef = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxDelRef = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxDefTarif = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxSetFacteur = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxSelAll = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxSelNone = New System.Windows.Forms.ToolStripMenuItem
        Me.BdsAcReference = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnImpRef = New Infragistics.Win.Misc.UltraButton
        Me.BtnAddMat = New Infragistics.Win.Misc.UltraButton
        Me.BtnMajMat = New Infragistics.Win.Misc.UltraButton
        Me.TbMateriel = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpFmMateriel = New Infragistics.Win.Misc.UltraGroupBox
        Me.CkFmMateriel = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.BtnActualiseMateriel = New Infragistics.Win.Misc.UltraButton
        Me.GrpMatCols = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptMColMerge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptMColPrixPrefab = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptMColPrixBrut = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptMColPrixNet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptMcolCAN = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GrpOptMatTotal = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptMatTotal = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.BtnImpMateriel = New Infragistics.Win.Misc.UltraButton
        Me.GridMateriel = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsMateriel = New System.Windows.Forms.BindingSource(Me.components)
        Me.TbPrefabrication = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpFmPrefabrication = New Infragistics.Win.Misc.UltraGroupBox
        Me.CkFmPrefabrication = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GrpPrefSort = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptPrefSort = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.BtnActualisePrefabrication = New Infragistics.Win.Misc.UltraButton
        Me.GrpOptPrefTotal = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptPrefTotal = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.GrpPrefCols = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptPColMerge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptPColPrixPrefab = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptPColPrixBrut = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptPColPrixNet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptPcolCAN = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.BtnImpPrefabrication = New Infragistics.Win.Misc.UltraButton
        Me.GridPrefabrication = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsPrefabrication = New System.Windows.Forms.BindingSource(Me.components)
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.OptDebitageRegroup = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GridDebitageRegroup = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsDebitageRegroup = New System.Windows.Forms.BindingSource(Me.components)
        Me.GrpDebitageSort = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptDebitageSort = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.GrpOptDebitageTotal = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptDebitageTotal = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.GrpDebitageCols = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptDColMerge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptDColPrixPrefab = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptDColPrixBrut = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptDColPrixNet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptDcolCAN = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.BtnImpDebitage = New Infragistics.Win.Misc.UltraButton
        Me.BtnActualiseDébitage = New Infragistics.Win.Misc.UltraButton
        Me.GridDebitage = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsDebitage = New System.Windows.Forms.BindingSource(Me.components)
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.BtnGroupMat = New Infragistics.Win.Misc.UltraButton
        Me.BtnImpObjet = New Infragistics.Win.Misc.UltraButton
        Me.BtnActualiseObjet = New Infragistics.Win.Misc.UltraButton
        Me.BtnImportObjet = New Infragistics.Win.Misc.UltraButton
        Me.GridObjets = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Divers = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.LblRemLstPref = New Infragistics.Win.Misc.UltraLabel
        Me.LblRemLstMat = New Infragistics.Win.Misc.UltraLabel
        Me.ChpRemLstPref = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChpRemLstMat = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GridClients = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.LblDefTarif = New Infragistics.Win.Misc.UltraLabel
        Me.GridCatalogue = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.MnuStripGridCatalogue = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxAddReference = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxAddMateriel = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxAddPrefabrication = New System.Windows.Forms.ToolStripMenuItem
        Me.BdsTarifToTexte = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdnMateriel = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BdnAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BdnCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BdnDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BdnMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BdnMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BdnPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BdnMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnSaveItem = New System.Windows.Forms.ToolStripButton
        Me.BdnEscItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnClearAllFilter = New System.Windows.Forms.ToolStripButton
        Me.BdnImprime = New System.Windows.Forms.ToolStripButton
        Me.BdnClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnCtrlDatas = New System.Windows.Forms.ToolStripButton
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.GrpEntête = New Infragistics.Win.Misc.UltraGroupBox
        Me.CbAdresse = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.OptNoSortie = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.CbAffaire = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.BdsClientsToObjet = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChpQte = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.LbLDwgName = New Infragistics.Win.Misc.UltraLabel
        Me.ChpDwgName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblDésignation = New Infragistics.Win.Misc.UltraLabel
        Me.ChpDésignation = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblChantier = New Infragistics.Win.Misc.UltraLabel
        Me.ChpChantier = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblObjet = New Infragistics.Win.Misc.UltraLabel
        Me.ChpObjet = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblNoClient = New Infragistics.Win.Misc.UltraLabel
        Me.LblNoAffaire = New Infragistics.Win.Misc.UltraLabel
        Me.LblQte = New Infragistics.Win.Misc.UltraLabel
        Me.LblDate = New Infragistics.Win.Misc.UltraLabel
        Me.LblNoSortie = New Infragistics.Win.Misc.UltraLabel
        Me.ChpNoSortie = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.BdsEntete = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_Datas = New TelreNex.DsDatas
        Me.BdsClient = New System.Windows.Forms.BindingSource(Me.components)
        Me.CbDefTarif = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Ds_Catalogue = New TelreNex.DsCatalogue
        Me.BdsTarif = New System.Windows.Forms.BindingSource(Me.components)
        Me.CbTarif = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.TbReference.SuspendLayout()
        CType(Me.GrpRefCols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpRefCols.SuspendLayout()
        CType(Me.OptRColMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptRColPrixPrefab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptRColPrixBrut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptRColPrixNet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptRcolCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptRefTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptRefTotal.SuspendLayout()
        CType(Me.OptRefTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAcReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalcManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuStripCommun.SuspendLayout()
        CType(Me.BdsAcReference, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbMateriel.SuspendLayout()
        CType(Me.GrpFmMateriel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFmMateriel.SuspendLayout()
        CType(Me.CkFmMateriel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpMatCols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpMatCols.SuspendLayout()
        CType(Me.OptMColMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptMColPrixPrefab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptMColPrixBrut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptMColPrixNet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptMcolCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptMatTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptMatTotal.SuspendLayout()
        CType(Me.OptMatTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMateriel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsMateriel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbPrefabrication.SuspendLayout()
        CType(Me.GrpFmPrefabrication, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFmPrefabrication.SuspendLayout()
        CType(Me.CkFmPrefabrication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpPrefSort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpPrefSort.SuspendLayout()
        CType(Me.OptPrefSort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptPrefTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptPrefTotal.SuspendLayout()
        CType(Me.OptPrefTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpPrefCols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpPrefCols.SuspendLayout()
        CType(Me.OptPColMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptPColPrixPrefab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptPColPrixBrut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptPColPrixNet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptPcolCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridPrefabrication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsPrefabrication, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.OptDebitageRegroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDebitageRegroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsDebitageRegroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDebitageSort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDebitageSort.SuspendLayout()
        CType(Me.OptDebitageSort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptDebitageTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptDebitageTotal.SuspendLayout()
        CType(Me.OptDebitageTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDebitageCols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDebitageCols.SuspendLayout()
        CType(Me.OptDColMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptDColPrixPrefab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptDColPrixBrut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptDColPrixNet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptDcolCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDebitage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsDebitage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GridObjets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Divers.SuspendLayout()
        CType(Me.ChpRemLstPref, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpRemLstMat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.GridClients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.GridCatalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuStripGridCatalogue.SuspendLayout()
        CType(Me.BdsTarifToTexte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdnMateriel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BdnMateriel.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        CType(Me.GrpEntête, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpEntête.SuspendLayout()
        CType(Me.CbAdresse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptNoSortie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbAffaire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsClientsToObjet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpQte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDésignation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpChantier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpObjet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoSortie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsEntete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Datas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbDefTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TbReference
        '
        Me.TbReference.Controls.Add(Me.BtnViewEntity)
        Me.TbReference.Controls.Add(Me.BtnAddSelect)
        Me.TbReference.Controls.Add(Me.BtnSelect)
        Me.TbReference.Controls.Add(Me.GrpRefCols)
        Me.TbReference.Controls.Add(Me.GrpOptRefTotal)
        Me.TbReference.Controls.Add(Me.BtnActualiseReference)
        Me.TbReference.Controls.Add(Me.GridAcReference)
        Me.TbReference.Controls.Add(Me.BtnImpRef)
        Me.TbReference.Controls.Add(Me.BtnAddMat)
        Me.TbReference.Controls.Add(Me.BtnMajMat)
        Me.TbReference.Location = New System.Drawing.Point(2, 24)
        Me.TbReference.Name = "TbReference"
        Me.TbReference.Size = New System.Drawing.Size(971, 500)
        '
        'BtnViewEntity
        '
        Me.BtnViewEntity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnViewEntity.Appearance = Appearance1
        Me.BtnViewEntity.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Toolbar
        Me.BtnViewEntity.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.BtnViewEntity.Enabled = False
        Me.BtnViewEntity.Location = New System.Drawing.Point(846, 85)
        Me.BtnViewEntity.Name = "BtnViewEntity"
        Me.BtnViewEntity.Size = New System.Drawing.Size(120, 34)
        Me.BtnViewEntity.TabIndex = 9
        Me.BtnViewEntity.Text = "&Voir Sélection"
        UltraToolTipInfo1.ToolTipText = "Voir les éléments sélectionnés dans le dessin"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnViewEntity, UltraToolTipInfo1)
        '
        'BtnAddSelect
        '
        Me.BtnAddSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance212.Image = CType(resources.GetObject("Appearance212.Image"), Object)
        Appearance212.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnAddSelect.Appearance = Appearance212
        Me.BtnAddSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Toolbar
        Me.BtnAddSelect.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnAddSelect.Location = New System.Drawing.Point(846, 45)
        Me.BtnAddSelect.Name = "BtnAddSelect"
        Me.BtnAddSelect.Size = New System.Drawing.Size(120, 34)
        Me.BtnAddSelect.TabIndex = 8
        Me.BtnAddSelect.Text = "A&dd Sélection"
        UltraToolTipInfo2.ToolTipText = "Sélectionnez des éléments du dessin, et ajouter à liste..."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAddSelect, UltraToolTipInfo2)
        '
        'BtnSelect
        '
        Me.BtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance213.Image = CType(resources.GetObject("Appearance213.Image"), Object)
        Appearance213.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnSelect.Appearance = Appearance213
        Me.BtnSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Toolbar
        Me.BtnSelect.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnSelect.Location = New System.Drawing.Point(846, 5)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(120, 34)
        Me.BtnSelect.TabIndex = 7
        Me.BtnSelect.Text = "&Sélection"
        UltraToolTipInfo3.ToolTipText = "Sélectionnez des éléments du dessin..."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnSelect, UltraToolTipInfo3)
        '
        'GrpRefCols
        '
        Me.GrpRefCols.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance220.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpRefCols.ContentAreaAppearance = Appearance220
        Me.GrpRefCols.Controls.Add(Me.OptRColMerge)
        Me.GrpRefCols.Controls.Add(Me.OptRColPrixPrefab)
        Me.GrpRefCols.Controls.Add(Me.OptRColPrixBrut)
        Me.GrpRefCols.Controls.Add(Me.OptRColPrixNet)
        Me.GrpRefCols.Controls.Add(Me.OptRcolCAN)
        Me.GrpRefCols.Location = New System.Drawing.Point(846, 370)
        Me.GrpRefCols.Name = "GrpRefCols"
        Me.GrpRefCols.Size = New System.Drawing.Size(120, 127)
        Me.GrpRefCols.TabIndex = 6
        Me.GrpRefCols.Text = "Affichage colonnes :"
        Me.GrpRefCols.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptRColMerge
        '
        Appearance221.BackColor = System.Drawing.Color.Transparent
        Appearance221.ForeColor = System.Drawing.Color.Red
        Me.OptRColMerge.Appearance = Appearance221
        Me.OptRColMerge.BackColor = System.Drawing.Color.Transparent
        Me.OptRColMerge.BackColorInternal = System.Drawing.Color.Transparent
        Appearance222.BackColor = System.Drawing.Color.Transparent
        Me.OptRColMerge.CheckedAppearance = Appearance222
        Me.OptRColMerge.Location = New System.Drawing.Point(5, 106)
        Me.OptRColMerge.Name = "OptRColMerge"
        Me.OptRColMerge.Size = New System.Drawing.Size(110, 20)
        Me.StatusBar.SetStatusBarText(Me.OptRColMerge, "Fusionner les colonnes identiques")
        Me.OptRColMerge.TabIndex = 4
        Me.OptRColMerge.Text = "Fusionner"
        '
        'OptRColPrixPrefab
        '
        Appearance223.BackColor = System.Drawing.Color.Transparent
        Me.OptRColPrixPrefab.Appearance = Appearance223
        Me.OptRColPrixPrefab.BackColor = System.Drawing.Color.Transparent
        Me.OptRColPrixPrefab.BackColorInternal = System.Drawing.Color.Transparent
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.OptRColPrixPrefab.CheckedAppearance = Appearance5
        Me.OptRColPrixPrefab.Location = New System.Drawing.Point(5, 86)
        Me.OptRColPrixPrefab.Name = "OptRColPrixPrefab"
        Me.OptRColPrixPrefab.Size = New System.Drawing.Size(110, 20)
        Me.OptRColPrixPrefab.TabIndex = 3
        Me.OptRColPrixPrefab.Text = "PrixPrefab"
        '
        'OptRColPrixBrut
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.OptRColPrixBrut.Appearance = Appearance6
        Me.OptRColPrixBrut.BackColor = System.Drawing.Color.Transparent
        Me.OptRColPrixBrut.BackColorInternal = System.Drawing.Color.Transparent
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.OptRColPrixBrut.CheckedAppearance = Appearance7
        Me.OptRColPrixBrut.Location = New System.Drawing.Point(5, 64)
        Me.OptRColPrixBrut.Name = "OptRColPrixBrut"
        Me.OptRColPrixBrut.Size = New System.Drawing.Size(110, 20)
        Me.OptRColPrixBrut.TabIndex = 2
        Me.OptRColPrixBrut.Text = "PrixBrut"
        '
        'OptRColPrixNet
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.OptRColPrixNet.Appearance = Appearance8
        Me.OptRColPrixNet.BackColor = System.Drawing.Color.Transparent
        Me.OptRColPrixNet.BackColorInternal = System.Drawing.Color.Transparent
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.OptRColPrixNet.CheckedAppearance = Appearance9
        Me.OptRColPrixNet.Location = New System.Drawing.Point(5, 42)
        Me.OptRColPrixNet.Name = "OptRColPrixNet"
        Me.OptRColPrixNet.Size = New System.Drawing.Size(110, 20)
        Me.OptRColPrixNet.TabIndex = 1
        Me.OptRColPrixNet.Text = "PrixNet"
        '
        'OptRcolCAN
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.OptRcolCAN.Appearance = Appearance10
        Me.OptRcolCAN.BackColor = System.Drawing.Color.Transparent
        Me.OptRcolCAN.BackColorInternal = System.Drawing.Color.Transparent
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.OptRcolCAN.CheckedAppearance = Appearance11
        Me.OptRcolCAN.Location = New System.Drawing.Point(5, 22)
        Me.OptRcolCAN.Name = "OptRcolCAN"
        Me.OptRcolCAN.Size = New System.Drawing.Size(110, 20)
        Me.OptRcolCAN.TabIndex = 0
        Me.OptRcolCAN.Text = "CAN"
        '
        'GrpOptRefTotal
        '
        Me.GrpOptRefTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpOptRefTotal.ContentAreaAppearance = Appearance12
        Me.GrpOptRefTotal.Controls.Add(Me.OptRefTotal)
        Me.GrpOptRefTotal.Location = New System.Drawing.Point(846, 275)
        Me.GrpOptRefTotal.Name = "GrpOptRefTotal"
        Me.GrpOptRefTotal.Size = New System.Drawing.Size(120, 89)
        Me.GrpOptRefTotal.TabIndex = 5
        Me.GrpOptRefTotal.Text = "Total sur Montant :"
        Me.GrpOptRefTotal.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptRefTotal
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.OptRefTotal.Appearance = Appearance13
        Me.OptRefTotal.BackColor = System.Drawing.Color.Transparent
        Me.OptRefTotal.BackColorInternal = System.Drawing.Color.Transparent
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.OptRefTotal.ItemAppearance = Appearance14
        Me.OptRefTotal.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem13.DataValue = 0
        ValueListItem13.DisplayText = "PrixNet"
        ValueListItem12.DataValue = 1
        ValueListItem12.DisplayText = "PrixBrut"
        ValueListItem14.DataValue = 2
        ValueListItem14.DisplayText = "PrixPrefab"
        Me.OptRefTotal.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem13, ValueListItem12, ValueListItem14})
        Me.OptRefTotal.ItemSpacingHorizontal = 3
        Me.OptRefTotal.ItemSpacingVertical = 3
        Me.OptRefTotal.Location = New System.Drawing.Point(5, 21)
        Me.OptRefTotal.Name = "OptRefTotal"
        Me.OptRefTotal.Size = New System.Drawing.Size(110, 62)
        Me.OptRefTotal.TabIndex = 0
        '
        'BtnActualiseReference
        '
        Me.BtnActualiseReference.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance228.Image = CType(resources.GetObject("Appearance228.Image"), Object)
        Appearance228.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnActualiseReference.Appearance = Appearance228
        Me.BtnActualiseReference.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Toolbar
        Me.BtnActualiseReference.Location = New System.Drawing.Point(846, 125)
        Me.BtnActualiseReference.Name = "BtnActualiseReference"
        Me.BtnActualiseReference.Size = New System.Drawing.Size(120, 34)
        Me.BtnActualiseReference.TabIndex = 1
        Me.BtnActualiseReference.Text = "&Actualise"
        UltraToolTipInfo4.ToolTipText = "Actualise et tri la liste...."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnActualiseReference, UltraToolTipInfo4)
        Me.BtnActualiseReference.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'GridAcReference
        '
        Me.GridAcReference.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridAcReference.CalcManager = Me.UltraCalcManager
        Me.GridAcReference.ContextMenuStrip = Me.MnuStripCommun
        Me.GridAcReference.DataSource = Me.BdsAcReference
        Appearance1x.BackColor = System.Drawing.Color.Transparent
        Me.GridAcReference.DisplayLayout.Appearance = Appearance1x
        Me.GridAcReference.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn3.Header.VisiblePosition = 0
        UltraGridColumn5.Header.VisiblePosition = 1
        UltraGridColumn6.Header.VisiblePosition = 2
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridColumn8.Header.VisiblePosition = 4
        UltraGridColumn9.Header.VisiblePosition = 5
        UltraGridColumn10.Header.VisiblePosition = 6
        UltraGridColumn11.Header.VisiblePosition = 7
        UltraGridColumn12.Header.VisiblePosition = 8
        UltraGridColumn13.Header.VisiblePosition = 9
        UltraGridColumn14.Header.VisiblePosition = 10
        UltraGridColumn15.Header.VisiblePosition = 11
        UltraGridColumn16.Header.VisiblePosition = 12
        UltraGridColumn17.Header.VisiblePosition = 13
        UltraGridColumn18.Header.VisiblePosition = 14
        UltraGridColumn19.Header.VisiblePosition = 15
        UltraGridColumn20.Header.VisiblePosition = 16
        UltraGridColumn21.Header.VisiblePosition = 17
        UltraGridColumn22.Header.VisiblePosition = 18
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn3, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22})
        Me.GridAcReference.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GridAcReference.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridAcReference.DisplayLayout.CaptionAppearance = Appearance19
        Me.GridAcReference.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridAcReference.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
        Me.GridAcReference.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridAcReference.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridAcReference.DisplayLayout.Override.EditCellAppearance = Appearance20
        Me.GridAcReference.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.GridAcReference.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridAcReference.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Me.GridAcReference.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Appearance21.BackColor = System.Drawing.Color.Silver
        Me.GridAcReference.DisplayLayout.Override.SelectedRowAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BorderColor = System.Drawing.Color.DarkGray
        Me.GridAcReference.DisplayLayout.Override.SummaryFooterAppearance = Appearance22
        Me.GridAcReference.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BorderColor = System.Drawing.Color.Red
        Me.GridAcReference.DisplayLayout.Override.SummaryValueAppearance = Appearance23
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridAcReference.DisplayLayout.Override.TemplateAddRowAppearance = Appearance24
        Me.GridAcReference.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.GridAcReference.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridAcReference.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridAcReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridAcReference.Location = New System.Drawing.Point(3, 5)
        Me.GridAcReference.Name = "GridAcReference"
        Me.GridAcReference.Size = New System.Drawing.Size(837, 492)
        Me.GridAcReference.TabIndex = 0
        Me.GridAcReference.Text = "Liste des Réferences"
        Me.GridAcReference.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalcManager
        '
        Me.UltraCalcManager.ContainingControl = Me
        '
        'MnuStripCommun
        '
        Me.MnuStripCommun.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxActualise, Me.CtxSep0, Me.CtxNewRef, Me.CtxDelRef, Me.CtxSep1, Me.CtxDefTarif, Me.CtxSetFacteur, Me.CtxSep2, Me.CtxSelAll, Me.CtxSelNone})
        Me.MnuStripCommun.Name = "MnuStripCommun"
        Me.MnuStripCommun.Size = New System.Drawing.Size(211, 176)
        '
        'CtxActualise
        '
        Me.CtxActualise.Image = CType(resources.GetObject("CtxActualise.Image"), System.Drawing.Image)
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Size = New System.Drawing.Size(210, 22)
        Me.CtxActualise.Text = "Actualise"
        '
        'CtxSep0
        '
        Me.CtxSep0.Name = "CtxSep0"
        Me.CtxSep0.Size = New System.Drawing.Size(207, 6)
        '
        'CtxNewRef
        '
        Me.CtxNewRef.Image = CType(resources.GetObject("CtxNewRef.Image"), System.Drawing.Image)
        Me.CtxNewRef.Name = "CtxNewRef"
        Me.CtxNewRef.Size = New System.Drawing.Size(210, 22)
        Me.CtxNewRef.Text = "Nouveau"
        '
        'CtxDelRef
        '
        Me.CtxDelRef.Image = CType(resources.GetObject("CtxDelRef.Image"), System.Drawing.Image)
        Me.CtxDelRef.Name = "CtxDelRef"
        Me.CtxDelRef.Size = New System.Drawing.Size(210, 22)
        Me.CtxDelRef.Text = "Supprimer"
        '
        'CtxSep1
        '
        Me.CtxSep1.Name = "CtxSep1"
        Me.CtxSep1.Size = New System.Drawing.Size(207, 6)
        '
        'CtxDefTarif
        '
        Me.CtxDefTarif.Image = CType(resources.GetObject("CtxDefTarif.Image"), System.Drawing.Image)
        Me.CtxDefTarif.Name = "CtxDefTarif"
        Me.CtxDefTarif.Size = New System.Drawing.Size(210, 22)
        Me.CtxDefTarif.Text = "Définir ce Tarif par défault"
        '
        'CtxSetFacteur
        '
        Me.CtxSetFacteur.Image = CType(resources.GetObject("CtxSetFacteur.Image"), System.Drawing.Image)
        Me.CtxSetFacteur.Name = "CtxSetFacteur"
        Me.CtxSetFacteur.Size = New System.Drawing.Size(210, 22)
        Me.CtxSetFacteur.Text = "Facteur Matériel"
        Me.CtxSetFacteur.ToolTipText = "Appliquer un Facteur Matériel sur la Quantité"
        '
        'CtxSep2
        '
        Me.CtxSep2.Name = "CtxSep2"
        Me.CtxSep2.Size = New System.Drawing.Size(207, 6)
        '
        'CtxSelAll
        '
        Me.CtxSelAll.Image = CType(resources.GetObject("CtxSelAll.Image"), System.Drawing.Image)
        Me.CtxSelAll.Name = "CtxSelAll"
        Me.CtxSelAll.Size = New System.Drawing.Size(210, 22)
        Me.CtxSelAll.Text = "Sélectionner Tout"
        '
        'CtxSelNone
        '
        Me.CtxSelNone.Image = CType(resources.GetObject("CtxSelNone.Image"), System.Drawing.Image)
        Me.CtxSelNone.Name = "CtxSelNone"
        Me.CtxSelNone.Size = New System.Drawing.Size(210, 22)
        Me.CtxSelNone.Text = "Aucune Sélection"
        '
        'BdsAcReference
        '
        Me.BdsAcReference.DataMember = "sMat_EnteteToReference"
        Me.BdsAcReference.DataSource = Me.BdsEntete
        '
        'BtnImpRef
        '
        Me.BtnImpRef.AcceptsFocus = False
        Me.BtnImpRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.Image = Global.LanvoVia.My.Resources.Resources.Print
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnImpRef.Appearance = Appearance25
        Me.BtnImpRef.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Toolbar
        Me.BtnImpRef.Location = New System.Drawing.Point(846, 237)
        Me.BtnImpRef.Name = "BtnImpRef"
        Me.BtnImpRef.Size = New System.Drawing.Size(120, 32)
        Me.BtnImpRef.TabIndex = 4
        Me.BtnImpRef.Text = "&Imprimer"
        UltraToolTipInfo5.ToolTipText = "Imprime une liste..."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnImpRef, UltraToolTipInfo5)
        '
        'BtnAddMat
        '
        Me.BtnAddMat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance237.Image = CType(resources.GetObject("Appearance237.Image"), Object)
        Appearance237.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnAddMat.Appearance = Appearance237
        Me.BtnAddMat.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Toolbar
        Me.BtnAddMat.Location = New System.Drawing.Point(846, 201)
        Me.BtnAddMat.Name = "BtnAddMat"
        Me.BtnAddMat.Size = New System.Drawing.Size(120, 30)
        Me.BtnAddMat.TabIndex = 3
        Me.BtnAddMat.Text = "A&jouter"
        UltraToolTipInfo6.ToolTipText = "Ajouter dans les listes Matériel, Préfabrication et débitage avec les éléments sél" & _
            "ectionnés..."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAddMat, UltraToolTipInfo6)
        '
        'BtnMajMat
        '
        Me.BtnMajMat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance238.Image = CType(resources.GetObject("Appearance238.Image"), Object)
        Appearance238.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnMajMat.Appearance = Appearance238
        Me.BtnMajMat.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Toolbar
        Me.BtnMajMat.Location = New System.Drawing.Point(846, 165)
        Me.BtnMajMat.Name = "BtnMajMat"
        Me.BtnMajMat.Size = New System.Drawing.Size(120, 30)
        Me.BtnMajMat.TabIndex = 2
        Me.BtnMajMat.Text = "&Remplacer"
        UltraToolTipInfo7.ToolTipText = "Remplacer dans les listes Matériel, Préfabrication et débitage avec les éléments " & _
            "sélectionnés..."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnMajMat, UltraToolTipInfo7)
        '
        'TbMateriel
        '
        Me.TbMateriel.Controls.Add(Me.GrpFmMateriel)
        Me.TbMateriel.Controls.Add(Me.BtnActualiseMateriel)
        Me.TbMateriel.Controls.Add(Me.GrpMatCols)
        Me.TbMateriel.Controls.Add(Me.GrpOptMatTotal)
        Me.TbMateriel.Controls.Add(Me.BtnImpMateriel)
        Me.TbMateriel.Controls.Add(Me.GridMateriel)
        Me.TbMateriel.Location = New System.Drawing.Point(-10000, -10000)
        Me.TbMateriel.Name = "TbMateriel"
        Me.TbMateriel.Size = New System.Drawing.Size(971, 500)
        '
        'GrpFmMateriel
        '
        Me.GrpFmMateriel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
    End Sub
End Class
