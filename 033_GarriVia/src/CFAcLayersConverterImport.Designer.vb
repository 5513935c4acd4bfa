<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcLayersConverterImport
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
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("LyConvertModelToLyConvert", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ModelName")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cLayerName")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerName")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CadNorm")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ColorIndex")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Freeze")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lock")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerOn")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineType")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineWeight")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemUse")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcLayersConverterImport))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("CadNorm_LyConvert_Model", -1)
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ModelName")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LyConvertModelToLyConvert")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("LyConvertModelToLyConvert", 0)
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ModelName")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cLayerName")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerName")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CadNorm")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ColorIndex")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Freeze")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lock")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerOn")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineType")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineWeight")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemUse")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem25 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Importer", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem26 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem27 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem28 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Me.LblListModel = New Infragistics.Win.Misc.UltraButton()
        Me.GridLayers = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ContextMenuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxSelAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSelNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSelInverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.BdsModelToListLayers = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsModel = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_AcLyConvert = New TelreNex.DsAcLyConvert()
        Me.CbModel = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.CbLineWeight = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ACIColorList = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CheckLocked = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckFreeze = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnImporte = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptImportItem = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        CType(Me.GridLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrid.SuspendLayout()
        CType(Me.BdsModelToListLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcLyConvert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLineWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ACIColorList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckFreeze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptions.SuspendLayout()
        CType(Me.OptImportItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblListModel
        '
        Me.LblListModel.AcceptsFocus = False
        Me.LblListModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblListModel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Boxed
        Me.LblListModel.Location = New System.Drawing.Point(3, 105)
        Me.LblListModel.Name = "LblListModel"
        Me.LblListModel.ShowFocusRect = False
        Me.LblListModel.Size = New System.Drawing.Size(686, 23)
        Me.LblListModel.TabIndex = 1
        Me.LblListModel.Text = "Liste des Modèles"
        '
        'GridLayers
        '
        Me.GridLayers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridLayers.ContextMenuStrip = Me.ContextMenuGrid
        Me.GridLayers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GridLayers.DataSource = Me.BdsModelToListLayers
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridLayers.DisplayLayout.Appearance = Appearance1
        Me.GridLayers.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MinWidth = 200
        UltraGridColumn3.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn4.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn4.Header.VisiblePosition = 5
        UltraGridColumn5.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn5.Header.VisiblePosition = 6
        UltraGridColumn6.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn6.Header.VisiblePosition = 7
        UltraGridColumn7.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn7.Header.VisiblePosition = 8
        UltraGridColumn8.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn8.Header.VisiblePosition = 9
        UltraGridColumn9.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn9.Header.VisiblePosition = 10
        UltraGridColumn10.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn10.Header.VisiblePosition = 11
        UltraGridColumn11.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn11.Header.VisiblePosition = 18
        UltraGridColumn12.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn12.Header.VisiblePosition = 12
        UltraGridColumn13.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn13.Header.VisiblePosition = 13
        UltraGridColumn14.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn14.Header.VisiblePosition = 14
        UltraGridColumn15.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn15.Header.VisiblePosition = 15
        UltraGridColumn16.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn16.Header.VisiblePosition = 16
        UltraGridColumn17.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn17.Header.VisiblePosition = 17
        UltraGridColumn18.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn18.Header.VisiblePosition = 2
        UltraGridColumn19.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridColumn19.Header.VisiblePosition = 4
        UltraGridColumn19.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDown
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19})
        Me.GridLayers.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridLayers.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded3
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.GridLayers.DisplayLayout.CaptionAppearance = Appearance2
        Me.GridLayers.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridLayers.DisplayLayout.InterBandSpacing = 10
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.Red
        Me.GridLayers.DisplayLayout.Override.ActiveRowAppearance = Appearance3
        Me.GridLayers.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridLayers.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.GridLayers.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GridLayers.DisplayLayout.Override.EditCellAppearance = Appearance4
        Me.GridLayers.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridLayers.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.GridLayers.DisplayLayout.Override.RowSelectorAppearance = Appearance5
        Me.GridLayers.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Me.GridLayers.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridLayers.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.GridLayers.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.GridLayers.DisplayLayout.Override.SelectedRowAppearance = Appearance6
        Me.GridLayers.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridLayers.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridLayers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLayers.Location = New System.Drawing.Point(3, 162)
        Me.GridLayers.Name = "GridLayers"
        Me.GridLayers.Size = New System.Drawing.Size(686, 280)
        Me.GridLayers.TabIndex = 6
        Me.GridLayers.Text = "Liste des noms de Calques à convertir"
        '
        'ContextMenuGrid
        '
        Me.ContextMenuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxActualise, Me.ToolStripSeparator4, Me.CtxSelAll, Me.CtxSelNone, Me.CtxSelInverse})
        Me.ContextMenuGrid.Name = "MnuStripCommun"
        Me.ContextMenuGrid.Size = New System.Drawing.Size(168, 98)
        '
        'CtxActualise
        '
        Me.CtxActualise.Image = CType(resources.GetObject("CtxActualise.Image"), System.Drawing.Image)
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Size = New System.Drawing.Size(167, 22)
        Me.CtxActualise.Text = "Actualise"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(164, 6)
        '
        'CtxSelAll
        '
        Me.CtxSelAll.Image = CType(resources.GetObject("CtxSelAll.Image"), System.Drawing.Image)
        Me.CtxSelAll.Name = "CtxSelAll"
        Me.CtxSelAll.Size = New System.Drawing.Size(167, 22)
        Me.CtxSelAll.Text = "Sélectionner Tout"
        '
        'CtxSelNone
        '
        Me.CtxSelNone.Image = CType(resources.GetObject("CtxSelNone.Image"), System.Drawing.Image)
        Me.CtxSelNone.Name = "CtxSelNone"
        Me.CtxSelNone.Size = New System.Drawing.Size(167, 22)
        Me.CtxSelNone.Text = "Aucune Sélection"
        '
        'CtxSelInverse
        '
        Me.CtxSelInverse.Image = CType(resources.GetObject("CtxSelInverse.Image"), System.Drawing.Image)
        Me.CtxSelInverse.Name = "CtxSelInverse"
        Me.CtxSelInverse.Size = New System.Drawing.Size(167, 22)
        Me.CtxSelInverse.Text = "Sélection Inverse"
        '
        'BdsModelToListLayers
        '
        Me.BdsModelToListLayers.DataMember = "LyConvertModelToLyConvert"
        Me.BdsModelToListLayers.DataSource = Me.BdsModel
        '
        'BdsModel
        '
        Me.BdsModel.DataMember = "CadNorm_LyConvert_Model"
        Me.BdsModel.DataSource = Me.Ds_AcLyConvert
        '
        'Ds_AcLyConvert
        '
        Me.Ds_AcLyConvert.DataSetName = "DsAcLyConvert"
        Me.Ds_AcLyConvert.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CbModel
        '
        Me.CbModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbModel.Appearance = Appearance7
        Me.CbModel.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.CbModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CbModel.DataSource = Me.BdsModel
        Me.CbModel.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn20.Header.VisiblePosition = 0
        UltraGridColumn21.Header.VisiblePosition = 1
        UltraGridColumn22.Header.VisiblePosition = 2
        UltraGridColumn23.Header.VisiblePosition = 3
        UltraGridColumn24.Header.VisiblePosition = 4
        UltraGridColumn25.Header.VisiblePosition = 5
        UltraGridColumn26.Header.VisiblePosition = 6
        UltraGridColumn27.Header.VisiblePosition = 7
        UltraGridColumn28.Header.VisiblePosition = 8
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28})
        UltraGridColumn29.Header.VisiblePosition = 0
        UltraGridColumn30.Header.VisiblePosition = 1
        UltraGridColumn31.Header.VisiblePosition = 2
        UltraGridColumn32.Header.VisiblePosition = 3
        UltraGridColumn33.Header.VisiblePosition = 4
        UltraGridColumn34.Header.VisiblePosition = 5
        UltraGridColumn35.Header.VisiblePosition = 6
        UltraGridColumn36.Header.VisiblePosition = 7
        UltraGridColumn37.Header.VisiblePosition = 8
        UltraGridColumn38.Header.VisiblePosition = 9
        UltraGridColumn39.Header.VisiblePosition = 10
        UltraGridColumn40.Header.VisiblePosition = 11
        UltraGridColumn41.Header.VisiblePosition = 12
        UltraGridColumn42.Header.VisiblePosition = 13
        UltraGridColumn43.Header.VisiblePosition = 14
        UltraGridColumn44.Header.VisiblePosition = 15
        UltraGridColumn45.Header.VisiblePosition = 16
        UltraGridColumn46.Header.VisiblePosition = 17
        UltraGridColumn47.Header.VisiblePosition = 18
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47})
        Me.CbModel.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.CbModel.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.CbModel.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbModel.DisplayLayout.InterBandSpacing = 10
        Me.CbModel.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.CbModel.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CbModel.DisplayLayout.Override.HeaderAppearance = Appearance9
        Me.CbModel.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbModel.DisplayLayout.Override.RowAlternateAppearance = Appearance10
        Appearance11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.CbModel.DisplayLayout.Override.RowSelectorAppearance = Appearance11
        Me.CbModel.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance12.ForeColor = System.Drawing.Color.Red
        Me.CbModel.DisplayLayout.Override.SelectedRowAppearance = Appearance12
        Me.CbModel.DisplayLayout.RowConnectorColor = System.Drawing.SystemColors.ControlDarkDark
        Me.CbModel.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dashed
        Me.CbModel.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbModel.DisplayMember = "ModelName"
        Me.CbModel.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbModel.LimitToList = True
        Me.CbModel.Location = New System.Drawing.Point(3, 134)
        Me.CbModel.MaxDropDownItems = 30
        Me.CbModel.Name = "CbModel"
        Me.CbModel.NullText = "- Aucun -"
        Me.CbModel.Size = New System.Drawing.Size(686, 22)
        Me.CbModel.SyncWithCurrencyManager = True
        Me.CbModel.TabIndex = 0
        Me.CbModel.ValueMember = "ModelName"
        '
        'CbLineWeight
        '
        Me.CbLineWeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbLineWeight.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.CbLineWeight.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.CbLineWeight.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem1.Appearance = Appearance13
        ValueListItem1.DataValue = CType(-3, Short)
        ValueListItem1.DisplayText = " Par_défaut"
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem2.Appearance = Appearance14
        ValueListItem2.DataValue = CType(0, Short)
        ValueListItem2.DisplayText = " 0.00mm"
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem3.Appearance = Appearance15
        ValueListItem3.DataValue = CType(5, Short)
        ValueListItem3.DisplayText = " 0.05mm"
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem4.Appearance = Appearance16
        ValueListItem4.DataValue = CType(9, Short)
        ValueListItem4.DisplayText = " 0.09mm"
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem5.Appearance = Appearance17
        ValueListItem5.DataValue = CType(13, Short)
        ValueListItem5.DisplayText = " 0.13mm"
        Appearance18.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem6.Appearance = Appearance18
        ValueListItem6.DataValue = CType(15, Short)
        ValueListItem6.DisplayText = " 0.15mm"
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem7.Appearance = Appearance19
        ValueListItem7.DataValue = CType(18, Short)
        ValueListItem7.DisplayText = " 0.18mm"
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem8.Appearance = Appearance20
        ValueListItem8.DataValue = CType(20, Short)
        ValueListItem8.DisplayText = " 0.20mm"
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem9.Appearance = Appearance21
        ValueListItem9.DataValue = CType(25, Short)
        ValueListItem9.DisplayText = " 0.25mm"
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem10.Appearance = Appearance22
        ValueListItem10.DataValue = CType(30, Short)
        ValueListItem10.DisplayText = " 0.30mm"
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem11.Appearance = Appearance23
        ValueListItem11.DataValue = CType(35, Short)
        ValueListItem11.DisplayText = " 0.35mm"
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem12.Appearance = Appearance24
        ValueListItem12.DataValue = CType(40, Short)
        ValueListItem12.DisplayText = " 0.40mm"
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem13.Appearance = Appearance25
        ValueListItem13.DataValue = CType(50, Short)
        ValueListItem13.DisplayText = " 0.50mm"
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem14.Appearance = Appearance26
        ValueListItem14.DataValue = CType(53, Short)
        ValueListItem14.DisplayText = " 0.53mm"
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem15.Appearance = Appearance27
        ValueListItem15.DataValue = CType(60, Short)
        ValueListItem15.DisplayText = " 0.60mm"
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem16.Appearance = Appearance28
        ValueListItem16.DataValue = CType(70, Short)
        ValueListItem16.DisplayText = " 0.70mm"
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem17.Appearance = Appearance29
        ValueListItem17.DataValue = CType(80, Short)
        ValueListItem17.DisplayText = " 0.80mm"
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem18.Appearance = Appearance30
        ValueListItem18.DataValue = CType(90, Short)
        ValueListItem18.DisplayText = " 0.90mm"
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem19.Appearance = Appearance31
        ValueListItem19.DataValue = CType(100, Short)
        ValueListItem19.DisplayText = " 1.00mm"
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem20.Appearance = Appearance32
        ValueListItem20.DataValue = CType(106, Short)
        ValueListItem20.DisplayText = " 1.06mm"
        Appearance33.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance33.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem21.Appearance = Appearance33
        ValueListItem21.DataValue = CType(120, Short)
        ValueListItem21.DisplayText = " 1.20mm"
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem22.Appearance = Appearance34
        ValueListItem22.DataValue = CType(140, Short)
        ValueListItem22.DisplayText = " 1.40mm"
        Appearance35.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance35.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem23.Appearance = Appearance35
        ValueListItem23.DataValue = CType(158, Short)
        ValueListItem23.DisplayText = " 1.58mm"
        Appearance36.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance36.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem24.Appearance = Appearance36
        ValueListItem24.DataValue = CType(200, Short)
        ValueListItem24.DisplayText = " 2.00mm"
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        ValueListItem25.Appearance = Appearance37
        ValueListItem25.DataValue = CType(211, Short)
        ValueListItem25.DisplayText = " 2.11mm"
        Me.CbLineWeight.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15, ValueListItem16, ValueListItem17, ValueListItem18, ValueListItem19, ValueListItem20, ValueListItem21, ValueListItem22, ValueListItem23, ValueListItem24, ValueListItem25})
        Me.CbLineWeight.LimitToList = True
        Me.CbLineWeight.Location = New System.Drawing.Point(191, 659)
        Me.CbLineWeight.MaxDropDownItems = 20
        Me.CbLineWeight.Name = "CbLineWeight"
        Me.CbLineWeight.Nullable = False
        Me.CbLineWeight.Size = New System.Drawing.Size(84, 21)
        Me.CbLineWeight.TabIndex = 4
        Me.CbLineWeight.TabStop = False
        Me.CbLineWeight.Visible = False
        '
        'ACIColorList
        '
        Me.ACIColorList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ACIColorList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.ACIColorList.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.ACIColorList.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.ACIColorList.Location = New System.Drawing.Point(101, 659)
        Me.ACIColorList.MaxDropDownItems = 20
        Me.ACIColorList.Name = "ACIColorList"
        Me.ACIColorList.Nullable = False
        Me.ACIColorList.NullText = "7"
        Me.ACIColorList.Size = New System.Drawing.Size(84, 21)
        Me.ACIColorList.TabIndex = 5
        Me.ACIColorList.TabStop = False
        Me.ACIColorList.Visible = False
        '
        'CheckLocked
        '
        Me.CheckLocked.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.Image = CType(resources.GetObject("Appearance38.Image"), Object)
        Appearance38.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance38.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.CheckLocked.Appearance = Appearance38
        Me.CheckLocked.BackColor = System.Drawing.Color.Transparent
        Me.CheckLocked.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckLocked.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Appearance39.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.CheckLocked.CheckedAppearance = Appearance39
        Me.CheckLocked.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckLocked.Location = New System.Drawing.Point(331, 659)
        Me.CheckLocked.Name = "CheckLocked"
        Me.CheckLocked.Size = New System.Drawing.Size(18, 18)
        Me.CheckLocked.Style = Infragistics.Win.EditCheckStyle.Button
        Me.CheckLocked.TabIndex = 3
        Me.CheckLocked.TabStop = False
        Me.CheckLocked.Visible = False
        '
        'CheckFreeze
        '
        Me.CheckFreeze.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        Appearance40.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance40.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.CheckFreeze.Appearance = Appearance40
        Me.CheckFreeze.BackColor = System.Drawing.Color.Transparent
        Me.CheckFreeze.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckFreeze.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Appearance41.Image = CType(resources.GetObject("Appearance41.Image"), Object)
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.CheckFreeze.CheckedAppearance = Appearance41
        Me.CheckFreeze.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckFreeze.Location = New System.Drawing.Point(281, 659)
        Me.CheckFreeze.Name = "CheckFreeze"
        Me.CheckFreeze.Size = New System.Drawing.Size(18, 18)
        Me.CheckFreeze.Style = Infragistics.Win.EditCheckStyle.Button
        Me.CheckFreeze.TabIndex = 1
        Me.CheckFreeze.TabStop = False
        Me.CheckFreeze.Visible = False
        '
        'CheckActive
        '
        Me.CheckActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.Image = CType(resources.GetObject("Appearance42.Image"), Object)
        Appearance42.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.CheckActive.Appearance = Appearance42
        Me.CheckActive.BackColor = System.Drawing.Color.Transparent
        Me.CheckActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckActive.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Appearance43.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.CheckActive.CheckedAppearance = Appearance43
        Me.CheckActive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckActive.Location = New System.Drawing.Point(305, 659)
        Me.CheckActive.Name = "CheckActive"
        Me.CheckActive.Size = New System.Drawing.Size(18, 18)
        Me.CheckActive.Style = Infragistics.Win.EditCheckStyle.Button
        Me.CheckActive.TabIndex = 2
        Me.CheckActive.TabStop = False
        Me.CheckActive.Visible = False
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 483)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Text
        UltraStatusPanel1.Width = 20
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        UltraStatusPanel3.Key = "ProgressBar"
        Appearance44.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel3.ProgressBarInfo.Appearance = Appearance44
        UltraStatusPanel3.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        UltraStatusPanel3.ProgressBarInfo.Value = 50
        UltraStatusPanel3.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
        UltraStatusPanel3.Width = 150
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3})
        Me.StatusBar.Size = New System.Drawing.Size(692, 23)
        Me.StatusBar.TabIndex = 0
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Boxed
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(3, 448)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 29)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "Annuler"
        UltraToolTipInfo1.ToolTipText = "Annuler"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo1)
        '
        'BtnImporte
        '
        Me.BtnImporte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnImporte.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Boxed
        Me.BtnImporte.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnImporte.Location = New System.Drawing.Point(593, 448)
        Me.BtnImporte.Name = "BtnImporte"
        Me.BtnImporte.Size = New System.Drawing.Size(96, 29)
        Me.BtnImporte.TabIndex = 0
        Me.BtnImporte.Text = "&Importe"
        UltraToolTipInfo2.ToolTipText = "Importer"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnImporte, UltraToolTipInfo2)
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpOptions.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
        Appearance45.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.ContentAreaAppearance = Appearance45
        Me.GrpOptions.Controls.Add(Me.OptImportItem)
        Appearance46.BackColor = System.Drawing.Color.Silver
        Appearance46.BackColor2 = System.Drawing.Color.Gray
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.GrpOptions.HeaderAppearance = Appearance46
        Me.GrpOptions.Location = New System.Drawing.Point(3, 3)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(686, 96)
        Me.GrpOptions.TabIndex = 18
        Me.GrpOptions.Text = "Options d'importation"
        Me.GrpOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.OutlookGroup
        '
        'OptImportItem
        '
        Me.OptImportItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor = System.Drawing.Color.Transparent
        Me.OptImportItem.Appearance = Appearance47
        Me.OptImportItem.BackColor = System.Drawing.Color.Transparent
        Me.OptImportItem.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptImportItem.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.OptImportItem.CheckedIndex = 0
        Appearance48.BackColor = System.Drawing.Color.Transparent
        Me.OptImportItem.ItemAppearance = Appearance48
        Me.OptImportItem.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem26.DataValue = 0
        ValueListItem26.DisplayText = "Tous les Modèles"
        ValueListItem27.DataValue = 1
        ValueListItem27.DisplayText = "Modèle en cours"
        ValueListItem28.DataValue = 2
        ValueListItem28.DisplayText = "Eléments sélectionnés"
        Me.OptImportItem.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem26, ValueListItem27, ValueListItem28})
        Me.OptImportItem.ItemSpacingVertical = 5
        Me.OptImportItem.Location = New System.Drawing.Point(7, 25)
        Me.OptImportItem.Name = "OptImportItem"
        Me.OptImportItem.Size = New System.Drawing.Size(672, 63)
        Me.OptImportItem.TabIndex = 15
        Me.OptImportItem.Text = "Tous les Modèles"
        '
        'CFAcLayersConverterImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(692, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrpOptions)
        Me.Controls.Add(Me.CbLineWeight)
        Me.Controls.Add(Me.LblListModel)
        Me.Controls.Add(Me.GridLayers)
        Me.Controls.Add(Me.ACIColorList)
        Me.Controls.Add(Me.CheckLocked)
        Me.Controls.Add(Me.CheckFreeze)
        Me.Controls.Add(Me.CheckActive)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.CbModel)
        Me.Controls.Add(Me.BtnImporte)
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "CFAcLayersConverterImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Importe des éléments de Convertisseur de Calques"
        CType(Me.GridLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrid.ResumeLayout(False)
        CType(Me.BdsModelToListLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcLyConvert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLineWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ACIColorList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckLocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckFreeze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptions.ResumeLayout(False)
        CType(Me.OptImportItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Ds_AcLyConvert As TelreNex.DsAcLyConvert
    Friend WithEvents BdsModelToListLayers As System.Windows.Forms.BindingSource
    Friend WithEvents BdsModel As System.Windows.Forms.BindingSource
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents LblListModel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridLayers As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents CbModel As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnImporte As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CbLineWeight As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents ACIColorList As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CheckLocked As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CheckFreeze As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CheckActive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ContextMenuGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxSelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSelNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSelInverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrpOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptImportItem As Infragistics.Win.UltraWinEditors.UltraOptionSet
End Class
