Partial Class CFClient
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "

    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sCom_CodePostal", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CodePostal")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ville", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Canton")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pays")
        Dim appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sCom_CodePostal", -1)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CodePostal")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ville", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Canton")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pays")
        Dim appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sCom_CodePostal", -1)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("id")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CodePostal", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ville")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Canton")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pays")
        Dim appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraSplitter = New Infragistics.Win.Misc.UltraSplitter
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel
        Me.ChpNoClient = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BdsClient = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_Datas = New TelreNex.DsDatas
        Me.ChpCanton = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblCanton = New Infragistics.Win.Misc.UltraLabel
        Me.LblVille = New Infragistics.Win.Misc.UltraLabel
        Me.ChpCodePostal = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblAdresse2 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCodePostal = New Infragistics.Win.Misc.UltraLabel
        Me.ChpAdresse2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChpAdresse = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblAdresse1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblAdresse = New Infragistics.Win.Misc.UltraLabel
        Me.ChpAdresse1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChpProfession = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblProfession = New Infragistics.Win.Misc.UltraLabel
        Me.ChpPrenom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChpVille = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.LblPrenom = New Infragistics.Win.Misc.UltraLabel
        Me.CbEntête = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.ChpNom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblNom = New Infragistics.Win.Misc.UltraLabel
        Me.LblNoClient = New Infragistics.Win.Misc.UltraLabel
        Me.CbVille = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.CbCodePostal = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.LblEntête = New Infragistics.Win.Misc.UltraLabel
        Me.UltraPanel2 = New Infragistics.Win.Misc.UltraPanel
        Me.LblEmail = New Infragistics.Win.Misc.UltraLabel
        Me.LblTel = New Infragistics.Win.Misc.UltraLabel
        Me.ChpTel = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblDateNaissance = New Infragistics.Win.Misc.UltraLabel
        Me.LblFax = New Infragistics.Win.Misc.UltraLabel
        Me.ChpDateNaissance = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.ChpFax = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CbPays = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.BdsCodePays = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblNatel = New Infragistics.Win.Misc.UltraLabel
        Me.LblPays = New Infragistics.Win.Misc.UltraLabel
        Me.ChpNatel = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CbIndice = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.ChpEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblIndice = New Infragistics.Win.Misc.UltraLabel
        Me.LblURL = New Infragistics.Win.Misc.UltraLabel
        Me.LblCatégorie = New Infragistics.Win.Misc.UltraLabel
        Me.ChpURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CbCatégorie = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.LkURL = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ChpDateModification = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.ChpDateSaisie = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.LblDateModification = New Infragistics.Win.Misc.UltraLabel
        Me.LblDateSaisie = New Infragistics.Win.Misc.UltraLabel
        Me.LblCommentaires = New Infragistics.Win.Misc.UltraLabel
        Me.ChpCommentaires = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BdnClient = New System.Windows.Forms.BindingNavigator(Me.components)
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
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnSaveItem = New System.Windows.Forms.ToolStripButton
        Me.BdnEscItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnImporte = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.BdnFdClearAllFilter = New System.Windows.Forms.ToolStripButton
        Me.BdnImprime = New System.Windows.Forms.ToolStripButton
        Me.TsOptListClients = New System.Windows.Forms.ToolStripDropDownButton
        Me.TsDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDetailContacts = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDetailAffaires = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDetailContactsAffaires = New System.Windows.Forms.ToolStripMenuItem
        Me.TsContacts = New System.Windows.Forms.ToolStripMenuItem
        Me.TsAffaires = New System.Windows.Forms.ToolStripMenuItem
        Me.GrpDétail = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.PanelDétail = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.GridClient = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.CtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxNew = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxErase = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxEraseFilters = New System.Windows.Forms.ToolStripMenuItem
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTextEditor2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraComboEditor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTextEditor3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraComboEditor2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraComboEditor3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraFormattedLinkLabel1 = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.UltraTextEditor4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor5 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraCombo1 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UltraCombo2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.GridContacts = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsContact = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridObjet = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsObjet = New System.Windows.Forms.BindingSource(Me.components)
        Me.SCom_ClientTableAdapter = New TelreNex.DsDatasTableAdapters.sCom_ClientTableAdapter
        Me.SCom_ContactTableAdapter = New TelreNex.DsDatasTableAdapters.sCom_ContactTableAdapter
        Me.SCom_ObjetTableAdapter = New TelreNex.DsDatasTableAdapters.sCom_ObjetTableAdapter
        Me.SCom_CodePostalTableAdapter = New TelreNex.DsDatasTableAdapters.sCom_CodePostalTableAdapter
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        CType(Me.ChpNoClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Datas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpCanton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpCodePostal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpAdresse2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpAdresse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpAdresse1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpProfession, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpPrenom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpVille, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbEntête, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbVille, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbCodePostal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraPanel2.ClientArea.SuspendLayout()
        Me.UltraPanel2.SuspendLayout()
        CType(Me.ChpTel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDateNaissance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbPays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsCodePays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNatel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbIndice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbCatégorie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.ChpDateModification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDateSaisie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpCommentaires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdnClient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BdnClient.SuspendLayout()
        CType(Me.GrpDétail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDétail.SuspendLayout()
        Me.PanelDétail.SuspendLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        CType(Me.GridClient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CtxMenuStrip.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        CType(Me.UltraTextEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UltraCombo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCombo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridObjet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsObjet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraSplitter)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraPanel1)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraPanel2)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(872, 278)
        '
        'UltraSplitter
        '
        Me.UltraSplitter.BackColor = System.Drawing.Color.RoyalBlue
        Me.UltraSplitter.BorderStyle = CType(16, Infragistics.Win.UIElementBorderStyle)
        appearance1.BackColor = System.Drawing.Color.Black
        appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraSplitter.ButtonAppearance = appearance1
        Me.UltraSplitter.ButtonExtent = 100
        Me.UltraSplitter.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        appearance2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.UltraSplitter.CollapsedAppearance = appearance2
        appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        appearance3.BackColor2 = System.Drawing.Color.Black
        appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraSplitter.CollapsedButtonAppearance = appearance3
        Me.UltraSplitter.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraSplitter.DragIndicatorColor = System.Drawing.Color.Blue
        Me.UltraSplitter.Location = New System.Drawing.Point(459, 0)
        Me.UltraSplitter.MinExtra = 100
        Me.UltraSplitter.MinSize = 300
        Me.UltraSplitter.Name = "UltraSplitter"
        appearance4.BackColor = System.Drawing.Color.Red
        appearance4.BackColor2 = System.Drawing.Color.White
        appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraSplitter.PressedButtonAppearance = appearance4
        Me.UltraSplitter.RestoreExtent = 400
        Me.UltraSplitter.Size = New System.Drawing.Size(13, 278)
        Me.UltraSplitter.TabIndex = 44
        '
        'UltraPanel1
        '
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpNoClient)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpCanton)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblCanton)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblVille)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpCodePostal)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblAdresse2)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblCodePostal)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpAdresse2)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpAdresse)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblAdresse1)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblAdresse)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpAdresse1)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpProfession)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblProfession)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpPrenom)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpVille)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblPrenom)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.CbEntête)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.ChpNom)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblNom)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblNoClient)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.CbVille)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.CbCodePostal)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.LblEntête)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(472, 278)
        Me.UltraPanel1.TabIndex = 43
        '
        'ChpNoClient
        '
        Me.ChpNoClient.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "NoClient", True))
        Me.ChpNoClient.Location = New System.Drawing.Point(113, 8)
        Me.ChpNoClient.Name = "ChpNoClient"
        Me.ChpNoClient.ReadOnly = True
        Me.ChpNoClient.Size = New System.Drawing.Size(126, 21)
        Me.ChpNoClient.TabIndex = 1
        '
        'BdsClient
        '
        Me.BdsClient.DataMember = "sCom_Client"
        Me.BdsClient.DataSource = Me.Ds_Datas
        '
        'Ds_Datas
        '
        Me.Ds_Datas.DataSetName = "DsDatas"
        Me.Ds_Datas.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ChpCanton
        '
        Me.ChpCanton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpCanton.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Canton", True))
        Me.ChpCanton.Location = New System.Drawing.Point(283, 250)
        Me.ChpCanton.Name = "ChpCanton"
        Me.ChpCanton.Size = New System.Drawing.Size(173, 21)
        Me.ChpCanton.TabIndex = 22
        '
        'LblCanton
        '
        appearance5.TextVAlignAsString = "Middle"
        Me.LblCanton.Appearance = appearance5
        Me.LblCanton.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCanton.Location = New System.Drawing.Point(217, 250)
        Me.LblCanton.Name = "LblCanton"
        Me.LblCanton.Size = New System.Drawing.Size(60, 21)
        Me.LblCanton.TabIndex = 21
        Me.LblCanton.Text = "Canton"
        '
        'LblVille
        '
        appearance6.TextVAlignAsString = "Middle"
        Me.LblVille.Appearance = appearance6
        Me.LblVille.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblVille.Location = New System.Drawing.Point(7, 224)
        Me.LblVille.Name = "LblVille"
        Me.LblVille.Size = New System.Drawing.Size(100, 21)
        Me.LblVille.TabIndex = 17
        Me.LblVille.Text = "Ville"
        '
        'ChpCodePostal
        '
        Me.ChpCodePostal.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "CodePostal", True))
        Me.ChpCodePostal.Location = New System.Drawing.Point(113, 251)
        Me.ChpCodePostal.Name = "ChpCodePostal"
        Me.ChpCodePostal.Size = New System.Drawing.Size(100, 21)
        Me.ChpCodePostal.TabIndex = 20
        '
        'LblAdresse2
        '
        appearance7.TextVAlignAsString = "Middle"
        Me.LblAdresse2.Appearance = appearance7
        Me.LblAdresse2.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblAdresse2.Location = New System.Drawing.Point(7, 197)
        Me.LblAdresse2.Name = "LblAdresse2"
        Me.LblAdresse2.Size = New System.Drawing.Size(100, 21)
        Me.LblAdresse2.TabIndex = 15
        Me.LblAdresse2.Text = "Adresse 2"
        '
        'LblCodePostal
        '
        appearance8.TextVAlignAsString = "Middle"
        Me.LblCodePostal.Appearance = appearance8
        Me.LblCodePostal.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCodePostal.Location = New System.Drawing.Point(7, 251)
        Me.LblCodePostal.Name = "LblCodePostal"
        Me.LblCodePostal.Size = New System.Drawing.Size(100, 21)
        Me.LblCodePostal.TabIndex = 19
        Me.LblCodePostal.Text = "Code Postal"
        '
        'ChpAdresse2
        '
        Me.ChpAdresse2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpAdresse2.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Adresse2", True))
        Me.ChpAdresse2.Location = New System.Drawing.Point(113, 197)
        Me.ChpAdresse2.Name = "ChpAdresse2"
        Me.ChpAdresse2.Size = New System.Drawing.Size(343, 21)
        Me.ChpAdresse2.TabIndex = 16
        '
        'ChpAdresse
        '
        Me.ChpAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpAdresse.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Adresse", True))
        Me.ChpAdresse.Location = New System.Drawing.Point(113, 143)
        Me.ChpAdresse.Name = "ChpAdresse"
        Me.ChpAdresse.Size = New System.Drawing.Size(343, 21)
        Me.ChpAdresse.TabIndex = 12
        '
        'LblAdresse1
        '
        appearance9.TextVAlignAsString = "Middle"
        Me.LblAdresse1.Appearance = appearance9
        Me.LblAdresse1.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblAdresse1.Location = New System.Drawing.Point(7, 170)
        Me.LblAdresse1.Name = "LblAdresse1"
        Me.LblAdresse1.Size = New System.Drawing.Size(100, 21)
        Me.LblAdresse1.TabIndex = 13
        Me.LblAdresse1.Text = "Adresse 1"
        '
        'LblAdresse
        '
        appearance10.TextVAlignAsString = "Middle"
        Me.LblAdresse.Appearance = appearance10
        Me.LblAdresse.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblAdresse.Location = New System.Drawing.Point(7, 143)
        Me.LblAdresse.Name = "LblAdresse"
        Me.LblAdresse.Size = New System.Drawing.Size(100, 21)
        Me.LblAdresse.TabIndex = 11
        Me.LblAdresse.Text = "Adresse"
        '
        'ChpAdresse1
        '
        Me.ChpAdresse1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpAdresse1.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Adresse1", True))
        Me.ChpAdresse1.Location = New System.Drawing.Point(113, 170)
        Me.ChpAdresse1.Name = "ChpAdresse1"
        Me.ChpAdresse1.Size = New System.Drawing.Size(343, 21)
        Me.ChpAdresse1.TabIndex = 14
        '
        'ChpProfession
        '
        Me.ChpProfession.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpProfession.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Profession", True))
        Me.ChpProfession.Location = New System.Drawing.Point(113, 116)
        Me.ChpProfession.Name = "ChpProfession"
        Me.ChpProfession.Size = New System.Drawing.Size(343, 21)
        Me.ChpProfession.TabIndex = 10
        '
        'LblProfession
        '
        appearance11.TextVAlignAsString = "Middle"
        Me.LblProfession.Appearance = appearance11
        Me.LblProfession.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblProfession.Location = New System.Drawing.Point(7, 116)
        Me.LblProfession.Name = "LblProfession"
        Me.LblProfession.Size = New System.Drawing.Size(100, 21)
        Me.LblProfession.TabIndex = 9
        Me.LblProfession.Text = "Profession"
        '
        'ChpPrenom
        '
        Me.ChpPrenom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpPrenom.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Prenom", True))
        Me.ChpPrenom.Location = New System.Drawing.Point(113, 89)
        Me.ChpPrenom.Name = "ChpPrenom"
        Me.ChpPrenom.Size = New System.Drawing.Size(343, 21)
        Me.ChpPrenom.TabIndex = 8
        '
        'ChpVille
        '
        Me.ChpVille.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpVille.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Ville", True))
        Me.ChpVille.DataMember = "sCom_CodePostal"
        Me.ChpVille.DataSource = Me.Ds_Datas
        appearance12.BackColor = System.Drawing.SystemColors.Window
        appearance12.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.ChpVille.DisplayLayout.Appearance = appearance12
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.MinWidth = 100
        UltraGridColumn3.Width = 200
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn5.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        Me.ChpVille.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.ChpVille.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ChpVille.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        appearance13.BackColor = System.Drawing.SystemColors.ActiveBorder
        appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.ChpVille.DisplayLayout.GroupByBox.Appearance = appearance13
        appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ChpVille.DisplayLayout.GroupByBox.BandLabelAppearance = appearance14
        Me.ChpVille.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        appearance15.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance15.BackColor2 = System.Drawing.SystemColors.Control
        appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ChpVille.DisplayLayout.GroupByBox.PromptAppearance = appearance15
        Me.ChpVille.DisplayLayout.MaxColScrollRegions = 1
        Me.ChpVille.DisplayLayout.MaxRowScrollRegions = 1
        appearance16.BackColor = System.Drawing.SystemColors.Window
        appearance16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChpVille.DisplayLayout.Override.ActiveCellAppearance = appearance16
        appearance17.BackColor = System.Drawing.SystemColors.Highlight
        appearance17.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ChpVille.DisplayLayout.Override.ActiveRowAppearance = appearance17
        Me.ChpVille.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ChpVille.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        appearance18.BackColor = System.Drawing.SystemColors.Window
        Me.ChpVille.DisplayLayout.Override.CardAreaAppearance = appearance18
        appearance19.BorderColor = System.Drawing.Color.Silver
        appearance19.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.ChpVille.DisplayLayout.Override.CellAppearance = appearance19
        Me.ChpVille.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ChpVille.DisplayLayout.Override.CellPadding = 0
        appearance20.BackColor = System.Drawing.SystemColors.Control
        appearance20.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        appearance20.BorderColor = System.Drawing.SystemColors.Window
        Me.ChpVille.DisplayLayout.Override.GroupByRowAppearance = appearance20
        appearance21.TextHAlignAsString = "Left"
        Me.ChpVille.DisplayLayout.Override.HeaderAppearance = appearance21
        Me.ChpVille.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.ChpVille.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommandButton
        appearance22.BackColor = System.Drawing.SystemColors.Window
        appearance22.BorderColor = System.Drawing.Color.Silver
        Me.ChpVille.DisplayLayout.Override.RowAppearance = appearance22
        Me.ChpVille.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        appearance23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ChpVille.DisplayLayout.Override.TemplateAddRowAppearance = appearance23
        Me.ChpVille.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ChpVille.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ChpVille.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.ChpVille.DisplayMember = "Ville"
        Me.ChpVille.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpVille.Location = New System.Drawing.Point(113, 224)
        Me.ChpVille.MaxDropDownItems = 20
        Me.ChpVille.Name = "ChpVille"
        Me.ChpVille.Size = New System.Drawing.Size(343, 22)
        Me.ChpVille.TabIndex = 18
        Me.ChpVille.ValueMember = "Ville"
        '
        'LblPrenom
        '
        appearance24.TextVAlignAsString = "Middle"
        Me.LblPrenom.Appearance = appearance24
        Me.LblPrenom.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPrenom.Location = New System.Drawing.Point(7, 89)
        Me.LblPrenom.Name = "LblPrenom"
        Me.LblPrenom.Size = New System.Drawing.Size(100, 21)
        Me.LblPrenom.TabIndex = 7
        Me.LblPrenom.Text = "Prenom"
        '
        'CbEntête
        '
        Me.CbEntête.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbEntête.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Entête", True))
        Me.CbEntête.Location = New System.Drawing.Point(113, 34)
        Me.CbEntête.Name = "CbEntête"
        Me.CbEntête.Size = New System.Drawing.Size(343, 21)
        Me.CbEntête.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbEntête.TabIndex = 4
        '
        'ChpNom
        '
        Me.ChpNom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpNom.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Nom", True))
        Me.ChpNom.Location = New System.Drawing.Point(113, 62)
        Me.ChpNom.Name = "ChpNom"
        Me.ChpNom.Size = New System.Drawing.Size(343, 21)
        Me.ChpNom.TabIndex = 6
        '
        'LblNom
        '
        appearance25.TextVAlignAsString = "Middle"
        Me.LblNom.Appearance = appearance25
        Me.LblNom.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNom.Location = New System.Drawing.Point(7, 62)
        Me.LblNom.Name = "LblNom"
        Me.LblNom.Size = New System.Drawing.Size(100, 21)
        Me.LblNom.TabIndex = 5
        Me.LblNom.Text = "Nom"
        '
        'LblNoClient
        '
        appearance26.TextVAlignAsString = "Middle"
        Me.LblNoClient.Appearance = appearance26
        Me.LblNoClient.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNoClient.Location = New System.Drawing.Point(7, 8)
        Me.LblNoClient.Name = "LblNoClient"
        Me.LblNoClient.Size = New System.Drawing.Size(100, 21)
        Me.LblNoClient.TabIndex = 0
        Me.LblNoClient.Text = "NoClient / Objet"
        '
        'CbVille
        '
        Me.CbVille.DataMember = "sCom_CodePostal"
        Me.CbVille.DataSource = Me.Ds_Datas
        appearance27.BackColor = System.Drawing.SystemColors.Window
        appearance27.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbVille.DisplayLayout.Appearance = appearance27
        Me.CbVille.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn11.Header.VisiblePosition = 0
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn12.Header.VisiblePosition = 1
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn13.Header.VisiblePosition = 2
        UltraGridColumn13.MinWidth = 100
        UltraGridColumn13.Width = 200
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn14.Header.VisiblePosition = 4
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn15.Header.VisiblePosition = 3
        UltraGridColumn15.Hidden = True
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15})
        Me.CbVille.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.CbVille.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbVille.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        appearance28.BackColor = System.Drawing.SystemColors.ActiveBorder
        appearance28.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance28.BorderColor = System.Drawing.SystemColors.Window
        Me.CbVille.DisplayLayout.GroupByBox.Appearance = appearance28
        appearance29.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbVille.DisplayLayout.GroupByBox.BandLabelAppearance = appearance29
        Me.CbVille.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        appearance30.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance30.BackColor2 = System.Drawing.SystemColors.Control
        appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbVille.DisplayLayout.GroupByBox.PromptAppearance = appearance30
        Me.CbVille.DisplayLayout.MaxColScrollRegions = 1
        Me.CbVille.DisplayLayout.MaxRowScrollRegions = 1
        appearance31.BackColor = System.Drawing.SystemColors.Window
        appearance31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbVille.DisplayLayout.Override.ActiveCellAppearance = appearance31
        appearance32.BackColor = System.Drawing.SystemColors.Highlight
        appearance32.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbVille.DisplayLayout.Override.ActiveRowAppearance = appearance32
        Me.CbVille.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbVille.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        appearance33.BackColor = System.Drawing.SystemColors.Window
        Me.CbVille.DisplayLayout.Override.CardAreaAppearance = appearance33
        appearance34.BorderColor = System.Drawing.Color.Silver
        appearance34.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbVille.DisplayLayout.Override.CellAppearance = appearance34
        Me.CbVille.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbVille.DisplayLayout.Override.CellPadding = 0
        appearance35.BackColor = System.Drawing.SystemColors.Control
        appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        appearance35.BorderColor = System.Drawing.SystemColors.Window
        Me.CbVille.DisplayLayout.Override.GroupByRowAppearance = appearance35
        appearance36.TextHAlignAsString = "Left"
        Me.CbVille.DisplayLayout.Override.HeaderAppearance = appearance36
        Me.CbVille.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CbVille.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommandButton
        appearance37.BackColor = System.Drawing.SystemColors.Window
        appearance37.BorderColor = System.Drawing.Color.Silver
        Me.CbVille.DisplayLayout.Override.RowAppearance = appearance37
        Me.CbVille.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        appearance38.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbVille.DisplayLayout.Override.TemplateAddRowAppearance = appearance38
        Me.CbVille.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbVille.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbVille.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbVille.DisplayMember = "Ville"
        Me.CbVille.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbVille.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbVille.LimitToList = True
        Me.CbVille.Location = New System.Drawing.Point(245, 7)
        Me.CbVille.MaxDropDownItems = 20
        Me.CbVille.Name = "CbVille"
        Me.CbVille.Size = New System.Drawing.Size(80, 22)
        Me.CbVille.TabIndex = 2
        Me.CbVille.ValueMember = "Ville"
        Me.CbVille.Visible = False
        '
        'CbCodePostal
        '
        Me.CbCodePostal.DataMember = "sCom_CodePostal"
        Me.CbCodePostal.DataSource = Me.Ds_Datas
        appearance39.BackColor = System.Drawing.SystemColors.Window
        appearance39.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbCodePostal.DisplayLayout.Appearance = appearance39
        Me.CbCodePostal.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn21.Header.VisiblePosition = 0
        UltraGridColumn21.Hidden = True
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn22.Header.VisiblePosition = 1
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn23.Header.VisiblePosition = 2
        UltraGridColumn23.MinWidth = 100
        UltraGridColumn23.Width = 200
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn24.Header.VisiblePosition = 4
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn25.Header.VisiblePosition = 3
        UltraGridColumn25.Hidden = True
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25})
        Me.CbCodePostal.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.CbCodePostal.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbCodePostal.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        appearance40.BackColor = System.Drawing.SystemColors.ActiveBorder
        appearance40.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance40.BorderColor = System.Drawing.SystemColors.Window
        Me.CbCodePostal.DisplayLayout.GroupByBox.Appearance = appearance40
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

  
#End Region
End Class
