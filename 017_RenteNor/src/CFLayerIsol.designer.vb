Partial Class CFLayerIsol
    Inherits System.Windows.Forms.Form


    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annule les modifications et ferme le dialogue", Infragistics.Win.ToolTipImage.[Default], "Actions :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Applique les modifications et ferme le dialogue", Infragistics.Win.ToolTipImage.[Default], "Actions :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Etat initial / Activer tous les calques", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ClearFilter")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Importe les calques Actifs commencant par", Infragistics.Win.ToolTipImage.[Default], "Filtre importation :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer le Filtre", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Importe l'état des Calques non Gelés et Activés dans le groupe", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("LyIsolGroupeToLayers", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupeName")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemUse")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerName")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasGroupeName")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("LyIsol_GroupeName", -1)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupeName")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LyIsolGroupeToLayers")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("LyIsolGroupeToLayers", 0)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupeName")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemUse")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerName")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasGroupeName")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFLayerIsol))
        Me.CbAliasGroupe = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.BdsAliasGroupeName = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_CadNorm = New TelreNex.DsAcCadNorm
        Me.CbItemUse = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.CbLayers = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.CbAliasName = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.BdsAliasName = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.GrpGroupe = New Infragistics.Win.Misc.UltraGroupBox
        Me.BtnLayerOn = New Infragistics.Win.Misc.UltraButton
        Me.OptAddListe = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ChpFiltre = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblFiltre = New Infragistics.Win.Misc.UltraLabel
        Me.BtnAppliquerFiltre = New Infragistics.Win.Misc.UltraButton
        Me.BtnImpLayers = New Infragistics.Win.Misc.UltraButton
        Me.GridLayers = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.GridCtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxDel = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxRename = New System.Windows.Forms.ToolStripMenuItem
        Me.BdsLayerIsol = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsGroupIsol = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_AcLyIsol = New TelreNex.DsAcLyIsol
        Me.GridGroupe = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.BdnGroupe = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BdnMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BdnMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BdnMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BdnDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BdnUpdateItem = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BdnCancelUpdateItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnSaveFileItem = New System.Windows.Forms.ToolStripButton
        Me.BdnOpenFileItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnRefreshItem = New System.Windows.Forms.ToolStripButton
        CType(Me.CbAliasGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsAliasGroupeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_CadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbItemUse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbAliasName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsAliasName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpGroupe.SuspendLayout()
        CType(Me.OptAddListe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFiltre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridCtxMenuStrip.SuspendLayout()
        CType(Me.BdsLayerIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsGroupIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcLyIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        CType(Me.BdnGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BdnGroupe.SuspendLayout()
        Me.SuspendLayout()
        '
        'CbAliasGroupe
        '
        Me.CbAliasGroupe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbAliasGroupe.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbAliasGroupe.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CbAliasGroupe.DataSource = Me.BdsAliasGroupeName
        Me.CbAliasGroupe.DisplayMember = "GroupeName"
        Me.CbAliasGroupe.HideSelection = False
        Me.CbAliasGroupe.Location = New System.Drawing.Point(214, 416)
        Me.CbAliasGroupe.MaxDropDownItems = 30
        Me.CbAliasGroupe.Name = "CbAliasGroupe"
        Me.CbAliasGroupe.Nullable = False
        Me.CbAliasGroupe.NullText = "0"
        Me.CbAliasGroupe.Size = New System.Drawing.Size(103, 21)
        Me.CbAliasGroupe.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbAliasGroupe.TabIndex = 21
        Me.CbAliasGroupe.Text = "0"
        Me.CbAliasGroupe.ValueMember = "GroupeName"
        Me.CbAliasGroupe.Visible = False
        '
        'BdsAliasGroupeName
        '
        Me.BdsAliasGroupeName.DataMember = "CadNorm_Groupe"
        Me.BdsAliasGroupeName.DataSource = Me.Ds_CadNorm
        '
        'Ds_CadNorm
        '
        Me.Ds_CadNorm.DataSetName = "DsAcCadNorm"
        Me.Ds_CadNorm.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CbItemUse
        '
        Me.CbItemUse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbItemUse.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbItemUse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CbItemUse.HideSelection = False
        ValueListItem1.DataValue = 1
        ValueListItem1.DisplayText = "Alias CadNorm"
        ValueListItem2.DataValue = 2
        ValueListItem2.DisplayText = "Groupe Alias"
        ValueListItem3.DataValue = 0
        ValueListItem3.DisplayText = "Nom de Calque"
        Me.CbItemUse.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.CbItemUse.Location = New System.Drawing.Point(432, 416)
        Me.CbItemUse.MaxDropDownItems = 30
        Me.CbItemUse.Name = "CbItemUse"
        Me.CbItemUse.Nullable = False
        Me.CbItemUse.NullText = "0"
        Me.CbItemUse.Size = New System.Drawing.Size(103, 21)
        Me.CbItemUse.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbItemUse.TabIndex = 23
        Me.CbItemUse.Text = "0"
        Me.CbItemUse.Visible = False
        '
        'CbLayers
        '
        Me.CbLayers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbLayers.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbLayers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CbLayers.HideSelection = False
        Me.CbLayers.Location = New System.Drawing.Point(105, 416)
        Me.CbLayers.MaxDropDownItems = 30
        Me.CbLayers.Name = "CbLayers"
        Me.CbLayers.Nullable = False
        Me.CbLayers.NullText = "0"
        Me.CbLayers.Size = New System.Drawing.Size(103, 21)
        Me.CbLayers.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbLayers.TabIndex = 4
        Me.CbLayers.Text = "0"
        Me.CbLayers.Visible = False
        '
        'CbAliasName
        '
        Me.CbAliasName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbAliasName.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbAliasName.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CbAliasName.DataSource = Me.BdsAliasName
        Me.CbAliasName.DisplayMember = "AliasName"
        Me.CbAliasName.HideSelection = False
        Me.CbAliasName.Location = New System.Drawing.Point(323, 416)
        Me.CbAliasName.MaxDropDownItems = 30
        Me.CbAliasName.Name = "CbAliasName"
        Me.CbAliasName.Nullable = False
        Me.CbAliasName.NullText = "0"
        Me.CbAliasName.Size = New System.Drawing.Size(103, 21)
        Me.CbAliasName.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbAliasName.TabIndex = 22
        Me.CbAliasName.Text = "0"
        Me.CbAliasName.ValueMember = "AliasName"
        Me.CbAliasName.Visible = False
        '
        'BdsAliasName
        '
        Me.BdsAliasName.DataMember = "CadNorm_Alias"
        Me.BdsAliasName.DataSource = Me.Ds_CadNorm
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(3, 416)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 2
        Me.BtnAnnuler.Text = "&Annuler"
        UltraToolTipInfo1.ToolTipText = "Annule les modifications et ferme le dialogue"
        UltraToolTipInfo1.ToolTipTitle = "Actions :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo1)
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(689, 416)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        UltraToolTipInfo2.ToolTipText = "Applique les modifications et ferme le dialogue"
        UltraToolTipInfo2.ToolTipTitle = "Actions :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo2)
        '
        'GrpGroupe
        '
        Me.GrpGroupe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpGroupe.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrpGroupe.ContentAreaAppearance = Appearance1
        Me.GrpGroupe.Controls.Add(Me.BtnLayerOn)
        Me.GrpGroupe.Controls.Add(Me.OptAddListe)
        Me.GrpGroupe.Controls.Add(Me.ChpFiltre)
        Me.GrpGroupe.Controls.Add(Me.LblFiltre)
        Me.GrpGroupe.Controls.Add(Me.BtnAppliquerFiltre)
        Me.GrpGroupe.Controls.Add(Me.BtnImpLayers)
        Me.GrpGroupe.Controls.Add(Me.GridLayers)
        Me.GrpGroupe.Controls.Add(Me.GridGroupe)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.Gray
        Appearance2.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.GrpGroupe.HeaderAppearance = Appearance2
        Me.GrpGroupe.Location = New System.Drawing.Point(5, 37)
        Me.GrpGroupe.Name = "GrpGroupe"
        Me.GrpGroupe.Size = New System.Drawing.Size(780, 373)
        Me.GrpGroupe.TabIndex = 3
        Me.GrpGroupe.Text = "Isolation des calques"
        Me.GrpGroupe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'BtnLayerOn
        '
        Me.BtnLayerOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = My.Resources.Resources.LayerOn16
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnLayerOn.Appearance = Appearance3
        Me.BtnLayerOn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnLayerOn.Enabled = False
        Me.BtnLayerOn.Location = New System.Drawing.Point(393, 334)
        Me.BtnLayerOn.Name = "BtnLayerOn"
        Me.BtnLayerOn.Size = New System.Drawing.Size(32, 32)
        Me.BtnLayerOn.TabIndex = 7
        UltraToolTipInfo3.ToolTipText = "Etat initial / Activer tous les calques"
        UltraToolTipInfo3.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnLayerOn, UltraToolTipInfo3)
        '
        'OptAddListe
        '
        Me.OptAddListe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptAddListe.BackColor = System.Drawing.Color.Transparent
        Me.OptAddListe.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptAddListe.Checked = True
        Me.OptAddListe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptAddListe.Location = New System.Drawing.Point(431, 310)
        Me.OptAddListe.Name = "OptAddListe"
        Me.OptAddListe.Size = New System.Drawing.Size(342, 18)
        Me.OptAddListe.TabIndex = 6
        Me.OptAddListe.Text = "Additionne à la liste"
        '
        'ChpFiltre
        '
        Me.ChpFiltre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        EditorButton1.Appearance = Appearance4
        EditorButton1.Key = "ClearFilter"
        Me.ChpFiltre.ButtonsRight.Add(EditorButton1)
        Me.ChpFiltre.Location = New System.Drawing.Point(535, 283)
        Me.ChpFiltre.Name = "ChpFiltre"
        Me.ChpFiltre.Size = New System.Drawing.Size(238, 21)
        Me.ChpFiltre.TabIndex = 5
        UltraToolTipInfo4.ToolTipText = "Importe les calques Actifs commencant par"
        UltraToolTipInfo4.ToolTipTitle = "Filtre importation :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.ChpFiltre, UltraToolTipInfo4)
        '
        'LblFiltre
        '
        Me.LblFiltre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblFiltre.Appearance = Appearance5
        Me.LblFiltre.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblFiltre.Location = New System.Drawing.Point(431, 283)
        Me.LblFiltre.Name = "LblFiltre"
        Me.LblFiltre.Size = New System.Drawing.Size(104, 21)
        Me.LblFiltre.TabIndex = 4
        Me.LblFiltre.Text = "Filtre importation"
        '
        'BtnAppliquerFiltre
        '
        Me.BtnAppliquerFiltre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = My.Resources.Resources.Filter
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnAppliquerFiltre.Appearance = Appearance6
        Me.BtnAppliquerFiltre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnAppliquerFiltre.Location = New System.Drawing.Point(7, 334)
        Me.BtnAppliquerFiltre.Name = "BtnAppliquerFiltre"
        Me.BtnAppliquerFiltre.Size = New System.Drawing.Size(380, 32)
        Me.BtnAppliquerFiltre.TabIndex = 3
        Me.BtnAppliquerFiltre.Text = "Appliquer le &Filtre"
        UltraToolTipInfo5.ToolTipText = "Appliquer le Filtre"
        UltraToolTipInfo5.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAppliquerFiltre, UltraToolTipInfo5)
        '
        'BtnImpLayers
        '
        Me.BtnImpLayers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnImpLayers.Appearance = Appearance7
        Me.BtnImpLayers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnImpLayers.Location = New System.Drawing.Point(431, 334)
        Me.BtnImpLayers.Name = "BtnImpLayers"
        Me.BtnImpLayers.Size = New System.Drawing.Size(343, 32)
        Me.BtnImpLayers.TabIndex = 0
        Me.BtnImpLayers.Text = "&Importe l'état des Calques"
        UltraToolTipInfo6.ToolTipText = "Importe l'état des Calques non Gelés et Activés dans le groupe"
        UltraToolTipInfo6.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnImpLayers, UltraToolTipInfo6)
        '
        'GridLayers
        '
        Me.GridLayers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridLayers.ContextMenuStrip = Me.GridCtxMenuStrip
        Me.GridLayers.DataSource = Me.BdsLayerIsol
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridLayers.DisplayLayout.Appearance = Appearance8
        Me.GridLayers.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12})
        Me.GridLayers.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridLayers.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance9.BackColor = System.Drawing.Color.Gold
        Appearance9.BackColor2 = System.Drawing.Color.LemonChiffon
        Appearance9.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GridLayers.DisplayLayout.CaptionAppearance = Appearance9
        Me.GridLayers.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance10.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.GridLayers.DisplayLayout.GroupByBox.Appearance = Appearance10
        Appearance11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridLayers.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance11
        Me.GridLayers.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance12.BackColor2 = System.Drawing.SystemColors.Control
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridLayers.DisplayLayout.GroupByBox.PromptAppearance = Appearance12
        Me.GridLayers.DisplayLayout.MaxColScrollRegions = 1
        Me.GridLayers.DisplayLayout.MaxRowScrollRegions = 1
        Appearance13.BackColor = System.Drawing.Color.LightYellow
        Appearance13.ForeColor = System.Drawing.Color.Blue
        Me.GridLayers.DisplayLayout.Override.AddRowAppearance = Appearance13
        Me.GridLayers.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnTopWithTabRepeat
        Me.GridLayers.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridLayers.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridLayers.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridLayers.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Me.GridLayers.DisplayLayout.Override.CardAreaAppearance = Appearance14
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Appearance15.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridLayers.DisplayLayout.Override.CellAppearance = Appearance15
        Me.GridLayers.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.GridLayers.DisplayLayout.Override.CellPadding = 0
        Me.GridLayers.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.BorderColor = System.Drawing.SystemColors.Window
        Me.GridLayers.DisplayLayout.Override.GroupByRowAppearance = Appearance16
        Appearance17.TextHAlignAsString = "Left"
        Me.GridLayers.DisplayLayout.Override.HeaderAppearance = Appearance17
        Me.GridLayers.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridLayers.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridLayers.DisplayLayout.Override.RowAlternateAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Me.GridLayers.DisplayLayout.Override.RowAppearance = Appearance19
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridLayers.DisplayLayout.Override.SelectedRowAppearance = Appearance20
        Me.GridLayers.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridLayers.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridLayers.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.GridLayers.DisplayLayout.Override.SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.TemplateAddRow
        Appearance21.BackColor = System.Drawing.Color.Maroon
        Me.GridLayers.DisplayLayout.Override.SpecialRowSeparatorAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridLayers.DisplayLayout.Override.TemplateAddRowAppearance = Appearance22
        Me.GridLayers.DisplayLayout.Override.TemplateAddRowPrompt = "Click ici > Nouveau"
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.ForeColor = System.Drawing.Color.Maroon
        Me.GridLayers.DisplayLayout.Override.TemplateAddRowPromptAppearance = Appearance23
        Me.GridLayers.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridLayers.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridLayers.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.GridLayers.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridLayers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLayers.Location = New System.Drawing.Point(431, 22)
        Me.GridLayers.Name = "GridLayers"
        Me.GridLayers.Size = New System.Drawing.Size(343, 255)
        Me.GridLayers.TabIndex = 2
        Me.GridLayers.Text = "Liste Calques"
        Me.GridLayers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GridCtxMenuStrip
        '
        Me.GridCtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxRefresh, Me.ToolStripSeparator1, Me.CtxDel, Me.CtxRename})
        Me.GridCtxMenuStrip.Name = "ContextMenuStrip"
        Me.GridCtxMenuStrip.Size = New System.Drawing.Size(134, 76)
        '
        'CtxRefresh
        '
        Me.CtxRefresh.Image = CType(resources.GetObject("CtxRefresh.Image"), System.Drawing.Image)
        Me.CtxRefresh.Name = "CtxRefresh"
        Me.CtxRefresh.Size = New System.Drawing.Size(133, 22)
        Me.CtxRefresh.Text = "Actualise"
        Me.CtxRefresh.ToolTipText = "Actualise les noms de calques correspondants aux noms d'Alias du groupe courant"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(130, 6)
        '
        'CtxDel
        '
        Me.CtxDel.Image = CType(resources.GetObject("CtxDel.Image"), System.Drawing.Image)
        Me.CtxDel.Name = "CtxDel"
        Me.CtxDel.Size = New System.Drawing.Size(133, 22)
        Me.CtxDel.Text = "Supprimer"
        '
        'CtxRename
        '
        Me.CtxRename.Image = CType(resources.GetObject("CtxRename.Image"), System.Drawing.Image)
        Me.CtxRename.Name = "CtxRename"
        Me.CtxRename.Size = New System.Drawing.Size(133, 22)
        Me.CtxRename.Text = "Renommer"
        '
        'BdsLayerIsol
        '
        Me.BdsLayerIsol.DataMember = "LyIsolGroupeToLayers"
        Me.BdsLayerIsol.DataSource = Me.BdsGroupIsol
        '
        'BdsGroupIsol
        '
        Me.BdsGroupIsol.DataMember = "LyIsol_GroupeName"
        Me.BdsGroupIsol.DataSource = Me.Ds_AcLyIsol
        '
        'Ds_AcLyIsol
        '
        Me.Ds_AcLyIsol.DataSetName = "DsAcLyIsol"
        Me.Ds_AcLyIsol.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridGroupe
        '
        Me.GridGroupe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GridGroupe.ContextMenuStrip = Me.GridCtxMenuStrip
        Me.GridGroupe.DataSource = Me.BdsGroupIsol
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridGroupe.DisplayLayout.Appearance = Appearance24
        Me.GridGroupe.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn13.Header.VisiblePosition = 0
        UltraGridColumn14.Header.VisiblePosition = 1
        UltraGridColumn15.Header.VisiblePosition = 2
        UltraGridColumn16.Header.VisiblePosition = 3
        UltraGridColumn17.Header.VisiblePosition = 4
        UltraGridColumn18.Header.VisiblePosition = 5
        UltraGridColumn19.Header.VisiblePosition = 6
        UltraGridColumn20.Header.VisiblePosition = 7
        UltraGridColumn21.Header.VisiblePosition = 8
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21})
        UltraGridColumn22.Header.VisiblePosition = 0
        UltraGridColumn23.Header.VisiblePosition = 1
        UltraGridColumn24.Header.VisiblePosition = 2
        UltraGridColumn25.Header.VisiblePosition = 3
        UltraGridColumn26.Header.VisiblePosition = 4
        UltraGridColumn27.Header.VisiblePosition = 5
        UltraGridColumn28.Header.VisiblePosition = 6
        UltraGridColumn29.Header.VisiblePosition = 7
        UltraGridColumn30.Header.VisiblePosition = 8
        UltraGridColumn31.Header.VisiblePosition = 9
        UltraGridColumn32.Header.VisiblePosition = 10
        UltraGridColumn33.Header.VisiblePosition = 11
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33})
        Me.GridGroupe.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GridGroupe.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.GridGroupe.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance25.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GridGroupe.DisplayLayout.CaptionAppearance = Appearance25
        Me.GridGroupe.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance26.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.GridGroupe.DisplayLayout.GroupByBox.Appearance = Appearance26
        Appearance27.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridGroupe.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance27
        Me.GridGroupe.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance28.BackColor2 = System.Drawing.SystemColors.Control
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance28.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridGroupe.DisplayLayout.GroupByBox.PromptAppearance = Appearance28
        Me.GridGroupe.DisplayLayout.MaxColScrollRegions = 1
        Me.GridGroupe.DisplayLayout.MaxRowScrollRegions = 1
        Appearance29.BackColor = System.Drawing.Color.LightYellow
        Appearance29.ForeColor = System.Drawing.Color.Blue
        Me.GridGroupe.DisplayLayout.Override.AddRowAppearance = Appearance29
        Me.GridGroupe.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnTopWithTabRepeat
        Me.GridGroupe.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridGroupe.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridGroupe.DisplayLayout.Override.AllowGroupBy = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridGroupe.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridGroupe.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance30.BackColor = System.Drawing.SystemColors.Window
        Me.GridGroupe.DisplayLayout.Override.CardAreaAppearance = Appearance30
        Appearance31.BorderColor = System.Drawing.Color.Silver
        Appearance31.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridGroupe.DisplayLayout.Override.CellAppearance = Appearance31
        Me.GridGroupe.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.GridGroupe.DisplayLayout.Override.CellPadding = 0
        Me.GridGroupe.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance32.BackColor = System.Drawing.SystemColors.Control
        Appearance32.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance32.BorderColor = System.Drawing.SystemColors.Window
        Me.GridGroupe.DisplayLayout.Override.GroupByRowAppearance = Appearance32
        Appearance33.TextHAlignAsString = "Left"
        Me.GridGroupe.DisplayLayout.Override.HeaderAppearance = Appearance33
        Me.GridGroupe.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridGroupe.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridGroupe.DisplayLayout.Override.RowAlternateAppearance = Appearance34
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Appearance35.BorderColor = System.Drawing.Color.Silver
        Me.GridGroupe.DisplayLayout.Override.RowAppearance = Appearance35
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance36.ForeColor = System.Drawing.Color.Red
        Me.GridGroupe.DisplayLayout.Override.SelectedRowAppearance = Appearance36
        Me.GridGroupe.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridGroupe.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.GridGroupe.DisplayLayout.Override.SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.TemplateAddRow
        Appearance37.BackColor = System.Drawing.Color.Maroon
        Me.GridGroupe.DisplayLayout.Override.SpecialRowSeparatorAppearance = Appearance37
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance38.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridGroupe.DisplayLayout.Override.TemplateAddRowAppearance = Appearance38
        Me.GridGroupe.DisplayLayout.Override.TemplateAddRowPrompt = "Click ici > Nouveau"
        Appearance39.FontData.BoldAsString = "True"
        Appearance39.ForeColor = System.Drawing.Color.Maroon
        Me.GridGroupe.DisplayLayout.Override.TemplateAddRowPromptAppearance = Appearance39
        Me.GridGroupe.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridGroupe.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridGroupe.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.GridGroupe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridGroupe.Location = New System.Drawing.Point(5, 22)
        Me.GridGroupe.Name = "GridGroupe"
        Me.GridGroupe.Size = New System.Drawing.Size(420, 306)
        Me.GridGroupe.TabIndex = 1
        Me.GridGroupe.Text = "Groupes"
        Me.GridGroupe.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 454)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.StateButton
        UltraStatusPanel1.Width = 20
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Appearance40.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance40.TextHAlignAsString = "Right"
        UltraStatusPanel3.Appearance = Appearance40
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel3.Key = "Updated"
        UltraStatusPanel3.ToolTipText = "Enregistrement modifiés"
        UltraStatusPanel3.Width = 75
        Appearance41.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance41.TextHAlignAsString = "Right"
        UltraStatusPanel4.Appearance = Appearance41
        UltraStatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel4.Key = "Deleted"
        UltraStatusPanel4.ToolTipText = "Enregistrement supprimés"
        UltraStatusPanel4.Width = 75
        Appearance42.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance42.TextHAlignAsString = "Right"
        UltraStatusPanel5.Appearance = Appearance42
        UltraStatusPanel5.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel5.Key = "Added"
        UltraStatusPanel5.ToolTipText = "Enregistrement additionnés"
        UltraStatusPanel5.Width = 75
        UltraStatusPanel6.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel6.Key = "ProgressBar"
        Appearance43.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel6.ProgressBarInfo.Appearance = Appearance43
        UltraStatusPanel6.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        UltraStatusPanel6.ProgressBarInfo.Value = 50
        UltraStatusPanel6.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
        UltraStatusPanel6.Width = 150
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6})
        Me.StatusBar.Size = New System.Drawing.Size(792, 24)
        Me.StatusBar.TabIndex = 20
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'BdnGroupe
        '
        Me.BdnGroupe.AddNewItem = Nothing
        Me.BdnGroupe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BdnGroupe.AutoSize = False
        Me.BdnGroupe.BindingSource = Me.BdsGroupIsol
        Me.BdnGroupe.CountItem = Me.BindingNavigatorCountItem
        Me.BdnGroupe.DeleteItem = Nothing
        Me.BdnGroupe.Dock = System.Windows.Forms.DockStyle.None
        Me.BdnGroupe.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BdnGroupe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BdnMoveFirstItem, Me.BdnMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BdnMoveNextItem, Me.BdnMoveLastItem, Me.BindingNavigatorSeparator2, Me.BdnAddNewItem, Me.BdnDeleteItem, Me.BdnUpdateItem, Me.toolStripSeparator, Me.BdnCancelUpdateItem, Me.ToolStripSeparator3, Me.BdnSaveFileItem, Me.BdnOpenFileItem, Me.ToolStripSeparator4, Me.BdnRefreshItem})
        Me.BdnGroupe.Location = New System.Drawing.Point(5, 9)
        Me.BdnGroupe.MoveFirstItem = Me.BdnMoveFirstItem
        Me.BdnGroupe.MoveLastItem = Me.BdnMoveLastItem
        Me.BdnGroupe.MoveNextItem = Me.BdnMoveNextItem
        Me.BdnGroupe.MovePreviousItem = Me.BdnMovePreviousItem
        Me.BdnGroupe.Name = "BdnGroupe"
        Me.BdnGroupe.PositionItem = Me.BindingNavigatorPositionItem
        Me.BdnGroupe.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.BdnGroupe.Size = New System.Drawing.Size(780, 25)
        Me.BdnGroupe.TabIndex = 25
        Me.BdnGroupe.Text = "BindingNavigator"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(37, 22)
        Me.BindingNavigatorCountItem.Text = "de {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Nombre total d'éléments"
        '
        'BdnMoveFirstItem
        '
        Me.BdnMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnMoveFirstItem.Image = CType(resources.GetObject("BdnMoveFirstItem.Image"), System.Drawing.Image)
        Me.BdnMoveFirstItem.Name = "BdnMoveFirstItem"
        Me.BdnMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BdnMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnMoveFirstItem.Text = "Placer en premier"
        '
        'BdnMovePreviousItem
        '
        Me.BdnMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnMovePreviousItem.Image = CType(resources.GetObject("BdnMovePreviousItem.Image"), System.Drawing.Image)
        Me.BdnMovePreviousItem.Name = "BdnMovePreviousItem"
        Me.BdnMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BdnMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnMovePreviousItem.Text = "Déplacer vers le haut"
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
        'BdnMoveNextItem
        '
        Me.BdnMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnMoveNextItem.Image = CType(resources.GetObject("BdnMoveNextItem.Image"), System.Drawing.Image)
        Me.BdnMoveNextItem.Name = "BdnMoveNextItem"
        Me.BdnMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BdnMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnMoveNextItem.Text = "Déplacer vers le bas"
        '
        'BdnMoveLastItem
        '
        Me.BdnMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnMoveLastItem.Image = CType(resources.GetObject("BdnMoveLastItem.Image"), System.Drawing.Image)
        Me.BdnMoveLastItem.Name = "BdnMoveLastItem"
        Me.BdnMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BdnMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnMoveLastItem.Text = "Placer en dernier"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BdnAddNewItem
        '
        Me.BdnAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnAddNewItem.Image = My.Resources.Resources.NewModel
        Me.BdnAddNewItem.Name = "BdnAddNewItem"
        Me.BdnAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BdnAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnAddNewItem.Text = "Nouveau Groupe"
        Me.BdnAddNewItem.ToolTipText = "Nouveau Groupe"
        '
        'BdnDeleteItem
        '
        Me.BdnDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnDeleteItem.Image = My.Resources.Resources.Delete
        Me.BdnDeleteItem.Name = "BdnDeleteItem"
        Me.BdnDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BdnDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnDeleteItem.Text = "Supprimer le groupe"
        '
        'BdnUpdateItem
        '
        Me.BdnUpdateItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnUpdateItem.Enabled = False
        Me.BdnUpdateItem.Image = My.Resources.Resources.Save
        Me.BdnUpdateItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnUpdateItem.Name = "BdnUpdateItem"
        Me.BdnUpdateItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnUpdateItem.Text = "Update"
        Me.BdnUpdateItem.ToolTipText = "Sauvegarder"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BdnCancelUpdateItem
        '
        Me.BdnCancelUpdateItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnCancelUpdateItem.Enabled = False
        Me.BdnCancelUpdateItem.Image = CType(resources.GetObject("BdnCancelUpdateItem.Image"), System.Drawing.Image)
        Me.BdnCancelUpdateItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnCancelUpdateItem.Name = "BdnCancelUpdateItem"
        Me.BdnCancelUpdateItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnCancelUpdateItem.Text = "Annuler"
        Me.BdnCancelUpdateItem.ToolTipText = "Annuler"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BdnSaveFileItem
        '
        Me.BdnSaveFileItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnSaveFileItem.Image = My.Resources.Resources.SaveOnFile
        Me.BdnSaveFileItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BdnSaveFileItem.Name = "BdnSaveFileItem"
        Me.BdnSaveFileItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnSaveFileItem.Text = "&Enregistrer"
        Me.BdnSaveFileItem.ToolTipText = "Enregistrer dans un fichier"
        '
        'BdnOpenFileItem
        '
        Me.BdnOpenFileItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnOpenFileItem.Image = CType(resources.GetObject("BdnOpenFileItem.Image"), System.Drawing.Image)
        Me.BdnOpenFileItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnOpenFileItem.Name = "BdnOpenFileItem"
        Me.BdnOpenFileItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnOpenFileItem.Text = "&Ouvrir"
        Me.BdnOpenFileItem.ToolTipText = "Importe des élements à partir d'un Fichier"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'BdnRefreshItem
        '
        Me.BdnRefreshItem.Image = My.Resources.Resources.Refresh
        Me.BdnRefreshItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnRefreshItem.Name = "BdnRefreshItem"
        Me.BdnRefreshItem.Size = New System.Drawing.Size(75, 22)
        Me.BdnRefreshItem.Text = "Actualise"
        Me.BdnRefreshItem.ToolTipText = "Actualise la liste"
        '
        'CFLayerIsol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(792, 478)
        Me.Controls.Add(Me.BdnGroupe)
        Me.Controls.Add(Me.CbItemUse)
        Me.Controls.Add(Me.CbAliasName)
        Me.Controls.Add(Me.CbAliasGroupe)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.CbLayers)
        Me.Controls.Add(Me.GrpGroupe)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 500)
        Me.Name = "CFLayerIsol"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Isole les Calques par groupe"
        CType(Me.CbAliasGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsAliasGroupeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_CadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbItemUse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbAliasName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsAliasName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpGroupe.ResumeLayout(False)
        Me.GrpGroupe.PerformLayout()
        CType(Me.OptAddListe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpFiltre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridCtxMenuStrip.ResumeLayout(False)
        CType(Me.BdsLayerIsol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsGroupIsol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcLyIsol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        CType(Me.BdnGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BdnGroupe.ResumeLayout(False)
        Me.BdnGroupe.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
