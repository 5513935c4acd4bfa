Partial Class CFAcRedefBlock
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim UltraListViewSubItemColumn15 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("FoundFileBlock")
		Dim UltraListViewSubItemColumn16 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Status")
		Dim UltraListViewSubItemColumn17 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("FoundBlock")
		Dim UltraListViewSubItemColumn18 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("BlockType")
		Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("FileDate")
		Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Status")
		Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("BlockName")
		Dim UltraListViewSubItemColumn4 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("BlockType")
		Dim UltraListViewSubItemColumn5 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("DwgFileDate")
		Dim UltraListViewSubItemColumn12 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("IncludeSubFolders")
		Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprimer un dossier de recherche", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ajouter un dossier de recherche", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
		Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
		Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
		Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcRedefBlock))
		Dim UltraStatusPanel8 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
		Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
		Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
		Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
		Me.CkIncludeSubFolders = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
		Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
		Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox()
		Me.UltraPanel10 = New Infragistics.Win.Misc.UltraPanel()
		Me.OptIncludeBlockInFile = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
		Me.UltraPanel9 = New Infragistics.Win.Misc.UltraPanel()
		Me.OptIncludeSearchList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
		Me.OptIncludeSubFolder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
		Me.OptIncludeAppPathFolder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
		Me.UltraPanel8 = New Infragistics.Win.Misc.UltraPanel()
		Me.ChpPathBlockFiles = New System.Windows.Forms.TextBox()
		Me.LblDirRecherche = New System.Windows.Forms.Label()
		Me.BtnPathBlockFiles = New Infragistics.Win.Misc.UltraButton()
		Me.LwMain = New Infragistics.Win.UltraWinListView.UltraListView()
		Me.CtxListView = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.TsExcludeBloc = New System.Windows.Forms.ToolStripMenuItem()
		Me.TsExcludeFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.TsSelAlls = New System.Windows.Forms.ToolStripMenuItem()
		Me.TsSelNone = New System.Windows.Forms.ToolStripMenuItem()
		Me.TsSelInverse = New System.Windows.Forms.ToolStripMenuItem()
		Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
		Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
		Me.UltraPanel4 = New Infragistics.Win.Misc.UltraPanel()
		Me.UltraPanel6 = New Infragistics.Win.Misc.UltraPanel()
		Me.BtnRemoveExcludeFile = New Infragistics.Win.Misc.UltraButton()
		Me.BtnAddExcludeFile = New Infragistics.Win.Misc.UltraButton()
		Me.LblExcludde = New Infragistics.Win.Misc.UltraLabel()
		Me.LwExcludeFile = New Infragistics.Win.UltraWinListView.UltraListView()
		Me.ExclusionSplitter = New Infragistics.Win.Misc.UltraSplitter()
		Me.UltraPanel5 = New Infragistics.Win.Misc.UltraPanel()
		Me.LwExcludeBlock = New Infragistics.Win.UltraWinListView.UltraListView()
		Me.BtnRemoveExcludeBlock = New Infragistics.Win.Misc.UltraButton()
		Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
		Me.BtnAddExcludeBlock = New Infragistics.Win.Misc.UltraButton()
		Me.UltraPanel2 = New Infragistics.Win.Misc.UltraPanel()
		Me.LblSearchFileBlocks = New Infragistics.Win.Misc.UltraLabel()
		Me.LwSearchFilesAndBlocks = New Infragistics.Win.UltraWinListView.UltraListView()
		Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
		Me.BtnFindExtBlocks = New Infragistics.Win.Misc.UltraButton()
		Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
		Me.UltraPanel3 = New Infragistics.Win.Misc.UltraPanel()
		Me.LwSearchFolderPath = New Infragistics.Win.UltraWinListView.UltraListView()
		Me.CtxListFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.TsAddFolder = New System.Windows.Forms.ToolStripMenuItem()
		Me.TsRemoveFolder = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.TsIncludeSubFolder = New System.Windows.Forms.ToolStripMenuItem()
		Me.UltraPanel7 = New Infragistics.Win.Misc.UltraPanel()
		Me.BtnRemoveFolder = New Infragistics.Win.Misc.UltraButton()
		Me.BtnAddFolder = New Infragistics.Win.Misc.UltraButton()
		Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
		Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
		Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
		Me.BtnRechercher = New Infragistics.Win.Misc.UltraButton()
		Me.LblStatus = New Infragistics.Win.Misc.UltraLabel()
		Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
		Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
		Me.Tabs = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
		Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
		CType(Me.CkIncludeSubFolders, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraTabPageControl1.SuspendLayout()
		CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GrpOptions.SuspendLayout()
		Me.UltraPanel10.ClientArea.SuspendLayout()
		Me.UltraPanel10.SuspendLayout()
		CType(Me.OptIncludeBlockInFile, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraPanel9.ClientArea.SuspendLayout()
		Me.UltraPanel9.SuspendLayout()
		CType(Me.OptIncludeSearchList, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OptIncludeSubFolder, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OptIncludeAppPathFolder, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraPanel8.ClientArea.SuspendLayout()
		Me.UltraPanel8.SuspendLayout()
		CType(Me.LwMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.CtxListView.SuspendLayout()
		Me.UltraTabPageControl3.SuspendLayout()
		Me.UltraPanel4.ClientArea.SuspendLayout()
		Me.UltraPanel4.SuspendLayout()
		Me.UltraPanel6.ClientArea.SuspendLayout()
		Me.UltraPanel6.SuspendLayout()
		CType(Me.LwExcludeFile, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraPanel5.ClientArea.SuspendLayout()
		Me.UltraPanel5.SuspendLayout()
		CType(Me.LwExcludeBlock, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraPanel2.ClientArea.SuspendLayout()
		Me.UltraPanel2.SuspendLayout()
		CType(Me.LwSearchFilesAndBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraPanel1.ClientArea.SuspendLayout()
		Me.UltraPanel1.SuspendLayout()
		Me.UltraTabPageControl2.SuspendLayout()
		Me.UltraPanel3.ClientArea.SuspendLayout()
		Me.UltraPanel3.SuspendLayout()
		CType(Me.LwSearchFolderPath, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.CtxListFolder.SuspendLayout()
		Me.UltraPanel7.ClientArea.SuspendLayout()
		Me.UltraPanel7.SuspendLayout()
		CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Tabs, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Tabs.SuspendLayout()
		Me.SuspendLayout()
		'
		'CkIncludeSubFolders
		'
		Me.CkIncludeSubFolders.Location = New System.Drawing.Point(6, 3)
		Me.CkIncludeSubFolders.Name = "CkIncludeSubFolders"
		Me.CkIncludeSubFolders.Size = New System.Drawing.Size(115, 20)
		Me.CkIncludeSubFolders.TabIndex = 0
		Me.CkIncludeSubFolders.Text = "Inclure"
		Me.CkIncludeSubFolders.Visible = False
		'
		'UltraTabPageControl1
		'
		Me.UltraTabPageControl1.Controls.Add(Me.GrpOptions)
		Me.UltraTabPageControl1.Controls.Add(Me.LwMain)
		Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
		Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
		Me.UltraTabPageControl1.Size = New System.Drawing.Size(601, 342)
		'
		'GrpOptions
		'
		Me.GrpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance1.BackColor = System.Drawing.Color.Transparent
		Me.GrpOptions.Appearance = Appearance1
		Appearance44.BackColor = System.Drawing.Color.Transparent
		Me.GrpOptions.ContentAreaAppearance = Appearance44
		Me.GrpOptions.Controls.Add(Me.UltraPanel10)
		Me.GrpOptions.Controls.Add(Me.UltraPanel9)
		Me.GrpOptions.Controls.Add(Me.UltraPanel8)
		Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Appearance45.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
		Me.GrpOptions.HeaderAppearance = Appearance45
		Me.GrpOptions.Location = New System.Drawing.Point(5, 5)
		Me.GrpOptions.Name = "GrpOptions"
		Me.GrpOptions.Size = New System.Drawing.Size(592, 121)
		Me.GrpOptions.TabIndex = 1
		Me.GrpOptions.Text = "Dossiers / Options"
		Me.GrpOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
		'
		'UltraPanel10
		'
		'
		'UltraPanel10.ClientArea
		'
		Me.UltraPanel10.ClientArea.Controls.Add(Me.OptIncludeBlockInFile)
		Me.UltraPanel10.Dock = System.Windows.Forms.DockStyle.Fill
		Me.UltraPanel10.Location = New System.Drawing.Point(297, 50)
		Me.UltraPanel10.Name = "UltraPanel10"
		Me.UltraPanel10.Size = New System.Drawing.Size(293, 69)
		Me.UltraPanel10.TabIndex = 2
		'
		'OptIncludeBlockInFile
		'
		Me.OptIncludeBlockInFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.OptIncludeBlockInFile.BackColor = System.Drawing.Color.Transparent
		Me.OptIncludeBlockInFile.BackColorInternal = System.Drawing.Color.Transparent
		Me.OptIncludeBlockInFile.Location = New System.Drawing.Point(5, 6)
		Me.OptIncludeBlockInFile.Name = "OptIncludeBlockInFile"
		Me.OptIncludeBlockInFile.Size = New System.Drawing.Size(285, 19)
		Me.StatusBar.SetStatusBarText(Me.OptIncludeBlockInFile, "dans la recherche, inclure les blocs contenu dans les fichiers dwg")
		Me.OptIncludeBlockInFile.TabIndex = 45
		Me.OptIncludeBlockInFile.Text = "Inclure les blocs contenu dans les fichiers dwg"
		'
		'UltraPanel9
		'
		'
		'UltraPanel9.ClientArea
		'
		Me.UltraPanel9.ClientArea.Controls.Add(Me.OptIncludeSearchList)
		Me.UltraPanel9.ClientArea.Controls.Add(Me.OptIncludeSubFolder)
		Me.UltraPanel9.ClientArea.Controls.Add(Me.OptIncludeAppPathFolder)
		Me.UltraPanel9.Dock = System.Windows.Forms.DockStyle.Left
		Me.UltraPanel9.Location = New System.Drawing.Point(2, 50)
		Me.UltraPanel9.Name = "UltraPanel9"
		Me.UltraPanel9.Size = New System.Drawing.Size(295, 69)
		Me.UltraPanel9.TabIndex = 1
		'
		'OptIncludeSearchList
		'
		Me.OptIncludeSearchList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.OptIncludeSearchList.BackColor = System.Drawing.Color.Transparent
		Me.OptIncludeSearchList.BackColorInternal = System.Drawing.Color.Transparent
		Me.OptIncludeSearchList.Location = New System.Drawing.Point(10, 45)
		Me.OptIncludeSearchList.Name = "OptIncludeSearchList"
		Me.OptIncludeSearchList.Size = New System.Drawing.Size(268, 19)
		Me.OptIncludeSearchList.TabIndex = 44
		Me.OptIncludeSearchList.Text = "Inclure les dossiers de la liste de recherche"
		'
		'OptIncludeSubFolder
		'
		Me.OptIncludeSubFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.OptIncludeSubFolder.BackColor = System.Drawing.Color.Transparent
		Me.OptIncludeSubFolder.BackColorInternal = System.Drawing.Color.Transparent
		Me.OptIncludeSubFolder.Location = New System.Drawing.Point(10, 6)
		Me.OptIncludeSubFolder.Name = "OptIncludeSubFolder"
		Me.OptIncludeSubFolder.Size = New System.Drawing.Size(268, 19)
		Me.OptIncludeSubFolder.TabIndex = 43
		Me.OptIncludeSubFolder.Text = "Inclure les sous-dossiers"
		'
		'OptIncludeAppPathFolder
		'
		Me.OptIncludeAppPathFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.OptIncludeAppPathFolder.BackColor = System.Drawing.Color.Transparent
		Me.OptIncludeAppPathFolder.BackColorInternal = System.Drawing.Color.Transparent
		Me.OptIncludeAppPathFolder.Location = New System.Drawing.Point(10, 25)
		Me.OptIncludeAppPathFolder.Name = "OptIncludeAppPathFolder"
		Me.OptIncludeAppPathFolder.Size = New System.Drawing.Size(268, 19)
		Me.OptIncludeAppPathFolder.TabIndex = 0
		Me.OptIncludeAppPathFolder.Text = "Inclure le dossier SELREVEL dans la recherche"
		'
		'UltraPanel8
		'
		'
		'UltraPanel8.ClientArea
		'
		Me.UltraPanel8.ClientArea.Controls.Add(Me.ChpPathBlockFiles)
		Me.UltraPanel8.ClientArea.Controls.Add(Me.LblDirRecherche)
		Me.UltraPanel8.ClientArea.Controls.Add(Me.BtnPathBlockFiles)
		Me.UltraPanel8.Dock = System.Windows.Forms.DockStyle.Top
		Me.UltraPanel8.Location = New System.Drawing.Point(2, 18)
		Me.UltraPanel8.Name = "UltraPanel8"
		Me.UltraPanel8.Size = New System.Drawing.Size(588, 32)
		Me.UltraPanel8.TabIndex = 0
		'
		'ChpPathBlockFiles
		'
		Me.ChpPathBlockFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChpPathBlockFiles.Location = New System.Drawing.Point(188, 6)
		Me.ChpPathBlockFiles.Name = "ChpPathBlockFiles"
		Me.ChpPathBlockFiles.Size = New System.Drawing.Size(366, 20)
		Me.ChpPathBlockFiles.TabIndex = 44
		Me.ChpPathBlockFiles.Text = "C:\"
		'
		'LblDirRecherche
		'
		Me.LblDirRecherche.BackColor = System.Drawing.Color.Transparent
		Me.LblDirRecherche.Location = New System.Drawing.Point(7, 6)
		Me.LblDirRecherche.Name = "LblDirRecherche"
		Me.LblDirRecherche.Size = New System.Drawing.Size(175, 20)
		Me.LblDirRecherche.TabIndex = 40
		Me.LblDirRecherche.Text = "Dossier de Recherche principal"
		Me.LblDirRecherche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'BtnPathBlockFiles
		'
		Me.BtnPathBlockFiles.AcceptsFocus = False
		Me.BtnPathBlockFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance46.Image = CType(resources.GetObject("Appearance7.Image"), Object)
		Appearance46.ImageHAlign = Infragistics.Win.HAlign.Center
		Appearance46.ImageVAlign = Infragistics.Win.VAlign.Middle
		Me.BtnPathBlockFiles.Appearance = Appearance46
		Me.BtnPathBlockFiles.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnPathBlockFiles.Location = New System.Drawing.Point(560, 6)
		Me.BtnPathBlockFiles.Name = "BtnPathBlockFiles"
		Me.BtnPathBlockFiles.ShowFocusRect = False
		Me.BtnPathBlockFiles.ShowOutline = False
		Me.BtnPathBlockFiles.Size = New System.Drawing.Size(27, 21)
		Me.BtnPathBlockFiles.TabIndex = 42
		Me.BtnPathBlockFiles.TabStop = False
		Me.BtnPathBlockFiles.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'LwMain
		'
		Me.LwMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LwMain.ContextMenuStrip = Me.CtxListView
		Me.LwMain.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
		Me.LwMain.Location = New System.Drawing.Point(5, 132)
		Me.LwMain.MainColumn.Key = "ListBlock"
		Me.LwMain.MainColumn.Text = "Bloc à rechercher"
		Me.LwMain.MainColumn.VisiblePositionInDetailsView = 0
		Me.LwMain.MainColumn.Width = 200
		Me.LwMain.Name = "LwMain"
		Me.LwMain.Size = New System.Drawing.Size(592, 207)
		UltraListViewSubItemColumn15.Key = "FoundFileBlock"
		UltraListViewSubItemColumn15.Text = "Fichier trouvé"
		UltraListViewSubItemColumn15.VisiblePositionInDetailsView = 3
		UltraListViewSubItemColumn15.Width = 500
		UltraListViewSubItemColumn16.Key = "Status"
		UltraListViewSubItemColumn16.Text = "Status"
		UltraListViewSubItemColumn16.VisiblePositionInDetailsView = 5
		UltraListViewSubItemColumn17.Key = "FoundBlock"
		UltraListViewSubItemColumn17.Text = "Bloc Trouvé"
		UltraListViewSubItemColumn17.VisiblePositionInDetailsView = 2
		UltraListViewSubItemColumn17.Width = 300
		UltraListViewSubItemColumn18.Key = "BlockType"
		UltraListViewSubItemColumn18.Text = "Type de bloc"
		UltraListViewSubItemColumn18.VisiblePositionInDetailsView = 1
		UltraListViewSubItemColumn18.Width = 100
		UltraListViewSubItemColumn1.DataType = GetType(Date)
		UltraListViewSubItemColumn1.Key = "FileDate"
		UltraListViewSubItemColumn1.Text = "Date"
		UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 4
		UltraListViewSubItemColumn1.Width = 125
		Me.LwMain.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn15, UltraListViewSubItemColumn16, UltraListViewSubItemColumn17, UltraListViewSubItemColumn18, UltraListViewSubItemColumn1})
		Me.LwMain.TabIndex = 0
		Me.LwMain.Text = "Liste de Blocs"
		Me.LwMain.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
		Me.LwMain.ViewSettingsDetails.AllowColumnMoving = False
		Me.LwMain.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
		Me.LwMain.ViewSettingsDetails.ColumnAutoSizeMode = Infragistics.Win.UltraWinListView.ColumnAutoSizeMode.VisibleItems
		Me.LwMain.ViewSettingsDetails.FullRowSelect = True
		Me.LwMain.ViewSettingsDetails.ImageList = Me.ImageList
		'
		'CtxListView
		'
		Me.CtxListView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsExcludeBloc, Me.TsExcludeFile, Me.ToolStripSeparator1, Me.TsSelAlls, Me.TsSelNone, Me.TsSelInverse})
		Me.CtxListView.Name = "CtxListView"
		Me.CtxListView.Size = New System.Drawing.Size(166, 120)
		'
		'TsExcludeBloc
		'
		Me.TsExcludeBloc.Name = "TsExcludeBloc"
		Me.TsExcludeBloc.Size = New System.Drawing.Size(165, 22)
		Me.TsExcludeBloc.Text = "Exclure le Bloc"
		'
		'TsExcludeFile
		'
		Me.TsExcludeFile.Name = "TsExcludeFile"
		Me.TsExcludeFile.Size = New System.Drawing.Size(165, 22)
		Me.TsExcludeFile.Text = "Exclure le dossier"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(162, 6)
		'
		'TsSelAlls
		'
		Me.TsSelAlls.Name = "TsSelAlls"
		Me.TsSelAlls.Size = New System.Drawing.Size(165, 22)
		Me.TsSelAlls.Text = "Sélectionne Tout"
		'
		'TsSelNone
		'
		Me.TsSelNone.Name = "TsSelNone"
		Me.TsSelNone.Size = New System.Drawing.Size(165, 22)
		Me.TsSelNone.Text = "Aucune sélection"
		'
		'TsSelInverse
		'
		Me.TsSelInverse.Name = "TsSelInverse"
		Me.TsSelInverse.Size = New System.Drawing.Size(165, 22)
		Me.TsSelInverse.Text = "Sélection Inverse"
		'
		'ImageList
		'
		Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageList.Images.SetKeyName(0, "")
		Me.ImageList.Images.SetKeyName(1, "")
		Me.ImageList.Images.SetKeyName(2, "")
		Me.ImageList.Images.SetKeyName(3, "")
		Me.ImageList.Images.SetKeyName(4, "eventlogInfo.ico")
		Me.ImageList.Images.SetKeyName(5, "Clip07.ico")
		Me.ImageList.Images.SetKeyName(6, "PointGreen.ico")
		Me.ImageList.Images.SetKeyName(7, "PointRed.ico")
		Me.ImageList.Images.SetKeyName(8, "CtxModifie.ico")
		Me.ImageList.Images.SetKeyName(9, "Folder.ico")
		Me.ImageList.Images.SetKeyName(10, "SubFolders.ico")
		'
		'UltraTabPageControl3
		'
		Me.UltraTabPageControl3.Controls.Add(Me.UltraPanel4)
		Me.UltraTabPageControl3.Controls.Add(Me.UltraPanel2)
		Me.UltraTabPageControl3.Controls.Add(Me.UltraPanel1)
		Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
		Me.UltraTabPageControl3.Size = New System.Drawing.Size(601, 342)
		'
		'UltraPanel4
		'
		Me.UltraPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		'
		'UltraPanel4.ClientArea
		'
		Me.UltraPanel4.ClientArea.Controls.Add(Me.UltraPanel6)
		Me.UltraPanel4.ClientArea.Controls.Add(Me.ExclusionSplitter)
		Me.UltraPanel4.ClientArea.Controls.Add(Me.UltraPanel5)
		Me.UltraPanel4.Location = New System.Drawing.Point(373, 3)
		Me.UltraPanel4.Name = "UltraPanel4"
		Me.UltraPanel4.Size = New System.Drawing.Size(222, 288)
		Me.UltraPanel4.TabIndex = 3
		'
		'UltraPanel6
		'
		'
		'UltraPanel6.ClientArea
		'
		Me.UltraPanel6.ClientArea.Controls.Add(Me.BtnRemoveExcludeFile)
		Me.UltraPanel6.ClientArea.Controls.Add(Me.BtnAddExcludeFile)
		Me.UltraPanel6.ClientArea.Controls.Add(Me.LblExcludde)
		Me.UltraPanel6.ClientArea.Controls.Add(Me.LwExcludeFile)
		Me.UltraPanel6.Dock = System.Windows.Forms.DockStyle.Fill
		Me.UltraPanel6.Location = New System.Drawing.Point(0, 136)
		Me.UltraPanel6.MinimumSize = New System.Drawing.Size(0, 125)
		Me.UltraPanel6.Name = "UltraPanel6"
		Me.UltraPanel6.Size = New System.Drawing.Size(222, 152)
		Me.UltraPanel6.TabIndex = 49
		'
		'BtnRemoveExcludeFile
		'
		Me.BtnRemoveExcludeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnRemoveExcludeFile.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnRemoveExcludeFile.Enabled = False
		Me.BtnRemoveExcludeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnRemoveExcludeFile.Location = New System.Drawing.Point(4, 102)
		Me.BtnRemoveExcludeFile.Name = "BtnRemoveExcludeFile"
		Me.BtnRemoveExcludeFile.Size = New System.Drawing.Size(23, 45)
		Me.BtnRemoveExcludeFile.TabIndex = 53
		Me.BtnRemoveExcludeFile.Text = "<"
		Me.BtnRemoveExcludeFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'BtnAddExcludeFile
		'
		Me.BtnAddExcludeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnAddExcludeFile.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnAddExcludeFile.Enabled = False
		Me.BtnAddExcludeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnAddExcludeFile.Location = New System.Drawing.Point(4, 25)
		Me.BtnAddExcludeFile.Name = "BtnAddExcludeFile"
		Me.BtnAddExcludeFile.Size = New System.Drawing.Size(23, 45)
		Me.BtnAddExcludeFile.TabIndex = 52
		Me.BtnAddExcludeFile.Text = ">"
		Me.BtnAddExcludeFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'LblExcludde
		'
		Me.LblExcludde.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWithGlassTop50
		Appearance6.BorderColor = System.Drawing.Color.Silver
		Appearance6.TextHAlignAsString = "Center"
		Appearance6.TextVAlignAsString = "Middle"
		Me.LblExcludde.Appearance = Appearance6
		Me.LblExcludde.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
		Me.LblExcludde.Location = New System.Drawing.Point(4, 3)
		Me.LblExcludde.Name = "LblExcludde"
		Me.LblExcludde.Size = New System.Drawing.Size(215, 19)
		Me.LblExcludde.TabIndex = 51
		Me.LblExcludde.Text = "Exclusion"
		'
		'LwExcludeFile
		'
		Me.LwExcludeFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LwExcludeFile.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
		Me.LwExcludeFile.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.[Single]
		Me.LwExcludeFile.Location = New System.Drawing.Point(31, 25)
		Me.LwExcludeFile.MainColumn.DataType = GetType(String)
		Me.LwExcludeFile.MainColumn.Key = "Files"
		Me.LwExcludeFile.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
		Me.LwExcludeFile.MainColumn.Text = "Fichiers"
		Me.LwExcludeFile.Name = "LwExcludeFile"
		Me.LwExcludeFile.Size = New System.Drawing.Size(188, 124)
		Me.LwExcludeFile.TabIndex = 50
		Me.LwExcludeFile.Text = "Liste d'exclusion"
		Me.LwExcludeFile.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		Me.LwExcludeFile.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.List
		Me.LwExcludeFile.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.Standard
		Me.LwExcludeFile.ViewSettingsList.ImageList = Me.ImageList
		Me.LwExcludeFile.ViewSettingsList.MultiColumn = False
		'
		'ExclusionSplitter
		'
		Me.ExclusionSplitter.BackColor = System.Drawing.Color.RoyalBlue
		Me.ExclusionSplitter.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded3
		Appearance7.BackColor = System.Drawing.Color.Black
		Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.None
		Me.ExclusionSplitter.ButtonAppearance = Appearance7
		Me.ExclusionSplitter.ButtonExtent = 100
		Me.ExclusionSplitter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
		Appearance8.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.ExclusionSplitter.CollapsedAppearance = Appearance8
		Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Appearance9.BackColor2 = System.Drawing.Color.Black
		Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
		Me.ExclusionSplitter.CollapsedButtonAppearance = Appearance9
		Me.ExclusionSplitter.Dock = System.Windows.Forms.DockStyle.Top
		Me.ExclusionSplitter.DragIndicatorColor = System.Drawing.Color.Blue
		Me.ExclusionSplitter.Location = New System.Drawing.Point(0, 123)
		Me.ExclusionSplitter.MinExtra = 20
		Me.ExclusionSplitter.MinSize = 150
		Me.ExclusionSplitter.Name = "ExclusionSplitter"
		Appearance10.BackColor = System.Drawing.Color.Red
		Appearance10.BackColor2 = System.Drawing.Color.White
		Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
		Me.ExclusionSplitter.PressedButtonAppearance = Appearance10
		Me.ExclusionSplitter.RestoreExtent = 97
		Me.ExclusionSplitter.Size = New System.Drawing.Size(222, 13)
		Me.ExclusionSplitter.TabIndex = 48
		'
		'UltraPanel5
		'
		'
		'UltraPanel5.ClientArea
		'
		Me.UltraPanel5.ClientArea.Controls.Add(Me.LwExcludeBlock)
		Me.UltraPanel5.ClientArea.Controls.Add(Me.BtnRemoveExcludeBlock)
		Me.UltraPanel5.ClientArea.Controls.Add(Me.UltraLabel1)
		Me.UltraPanel5.ClientArea.Controls.Add(Me.BtnAddExcludeBlock)
		Me.UltraPanel5.Dock = System.Windows.Forms.DockStyle.Top
		Me.UltraPanel5.Location = New System.Drawing.Point(0, 0)
		Me.UltraPanel5.Name = "UltraPanel5"
		Me.UltraPanel5.Size = New System.Drawing.Size(222, 123)
		Me.UltraPanel5.TabIndex = 0
		'
		'LwExcludeBlock
		'
		Me.LwExcludeBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LwExcludeBlock.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
		Me.LwExcludeBlock.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.[Single]
		Me.LwExcludeBlock.Location = New System.Drawing.Point(33, 24)
		Me.LwExcludeBlock.MainColumn.DataType = GetType(String)
		Me.LwExcludeBlock.MainColumn.Key = "Files"
		Me.LwExcludeBlock.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
		Me.LwExcludeBlock.MainColumn.Text = "Fichiers"
		Me.LwExcludeBlock.Name = "LwExcludeBlock"
		Me.LwExcludeBlock.Size = New System.Drawing.Size(186, 93)
		Me.LwExcludeBlock.TabIndex = 53
		Me.LwExcludeBlock.Text = "Liste d'exclusion"
		Me.LwExcludeBlock.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		Me.LwExcludeBlock.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.List
		Me.LwExcludeBlock.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.Standard
		Me.LwExcludeBlock.ViewSettingsList.ImageList = Me.ImageList
		Me.LwExcludeBlock.ViewSettingsList.MultiColumn = False
		'
		'BtnRemoveExcludeBlock
		'
		Me.BtnRemoveExcludeBlock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnRemoveExcludeBlock.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnRemoveExcludeBlock.Enabled = False
		Me.BtnRemoveExcludeBlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnRemoveExcludeBlock.Location = New System.Drawing.Point(4, 72)
		Me.BtnRemoveExcludeBlock.Name = "BtnRemoveExcludeBlock"
		Me.BtnRemoveExcludeBlock.Size = New System.Drawing.Size(23, 45)
		Me.BtnRemoveExcludeBlock.TabIndex = 50
		Me.BtnRemoveExcludeBlock.Text = "<"
		Me.BtnRemoveExcludeBlock.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'UltraLabel1
		'
		Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWithGlassTop50
		Appearance11.BorderColor = System.Drawing.Color.Silver
		Appearance11.TextHAlignAsString = "Center"
		Appearance11.TextVAlignAsString = "Middle"
		Me.UltraLabel1.Appearance = Appearance11
		Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
		Me.UltraLabel1.Location = New System.Drawing.Point(4, 3)
		Me.UltraLabel1.Name = "UltraLabel1"
		Me.UltraLabel1.Size = New System.Drawing.Size(215, 19)
		Me.UltraLabel1.TabIndex = 52
		Me.UltraLabel1.Text = "Exclusion"
		'
		'BtnAddExcludeBlock
		'
		Me.BtnAddExcludeBlock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnAddExcludeBlock.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnAddExcludeBlock.Enabled = False
		Me.BtnAddExcludeBlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnAddExcludeBlock.Location = New System.Drawing.Point(4, 24)
		Me.BtnAddExcludeBlock.Name = "BtnAddExcludeBlock"
		Me.BtnAddExcludeBlock.Size = New System.Drawing.Size(23, 45)
		Me.BtnAddExcludeBlock.TabIndex = 49
		Me.BtnAddExcludeBlock.Text = ">"
		Me.BtnAddExcludeBlock.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'UltraPanel2
		'
		Me.UltraPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		'
		'UltraPanel2.ClientArea
		'
		Me.UltraPanel2.ClientArea.Controls.Add(Me.LblSearchFileBlocks)
		Me.UltraPanel2.ClientArea.Controls.Add(Me.LwSearchFilesAndBlocks)
		Me.UltraPanel2.Location = New System.Drawing.Point(3, 3)
		Me.UltraPanel2.Name = "UltraPanel2"
		Me.UltraPanel2.Size = New System.Drawing.Size(368, 288)
		Me.UltraPanel2.TabIndex = 1
		'
		'LblSearchFileBlocks
		'
		Me.LblSearchFileBlocks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalWithGlassTop50
		Appearance12.BorderColor = System.Drawing.Color.Silver
		Appearance12.TextHAlignAsString = "Center"
		Appearance12.TextVAlignAsString = "Middle"
		Me.LblSearchFileBlocks.Appearance = Appearance12
		Me.LblSearchFileBlocks.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
		Me.LblSearchFileBlocks.Location = New System.Drawing.Point(3, 3)
		Me.LblSearchFileBlocks.Name = "LblSearchFileBlocks"
		Me.LblSearchFileBlocks.Size = New System.Drawing.Size(362, 21)
		Me.LblSearchFileBlocks.TabIndex = 5
		Me.LblSearchFileBlocks.Text = "Liste de recherche"
		'
		'LwSearchFilesAndBlocks
		'
		Me.LwSearchFilesAndBlocks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LwSearchFilesAndBlocks.ContextMenuStrip = Me.CtxListView
		Me.LwSearchFilesAndBlocks.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
		Me.LwSearchFilesAndBlocks.ItemSettings.DefaultImage = My.Resources.Resources.PointGreen
		Me.LwSearchFilesAndBlocks.Location = New System.Drawing.Point(3, 27)
		Me.LwSearchFilesAndBlocks.MainColumn.Key = "DwgFileName"
		Me.LwSearchFilesAndBlocks.MainColumn.Text = "Fichier dwg"
		Me.LwSearchFilesAndBlocks.MainColumn.VisiblePositionInDetailsView = 0
		Me.LwSearchFilesAndBlocks.MainColumn.Width = 200
		Me.LwSearchFilesAndBlocks.Name = "LwSearchFilesAndBlocks"
		Me.LwSearchFilesAndBlocks.Size = New System.Drawing.Size(362, 258)
		UltraListViewSubItemColumn2.Key = "Status"
		UltraListViewSubItemColumn2.Text = "Status"
		UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 5
		UltraListViewSubItemColumn3.Key = "BlockName"
		UltraListViewSubItemColumn3.Text = "Nom du Bloc"
		UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 1
		UltraListViewSubItemColumn3.Width = 200
		UltraListViewSubItemColumn4.Key = "BlockType"
		UltraListViewSubItemColumn4.Text = "Type de bloc"
		UltraListViewSubItemColumn4.VisiblePositionInDetailsView = 2
		UltraListViewSubItemColumn4.Width = 150
		UltraListViewSubItemColumn5.DataType = GetType(Date)
		UltraListViewSubItemColumn5.Key = "DwgFileDate"
		UltraListViewSubItemColumn5.Text = "Date"
		UltraListViewSubItemColumn5.VisiblePositionInDetailsView = 4
		UltraListViewSubItemColumn5.Width = 125
		Me.LwSearchFilesAndBlocks.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn2, UltraListViewSubItemColumn3, UltraListViewSubItemColumn4, UltraListViewSubItemColumn5})
		Me.LwSearchFilesAndBlocks.TabIndex = 4
		Me.LwSearchFilesAndBlocks.Text = "Liste de Blocs"
		Me.LwSearchFilesAndBlocks.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
		Me.LwSearchFilesAndBlocks.ViewSettingsDetails.AllowColumnMoving = False
		Me.LwSearchFilesAndBlocks.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
		Me.LwSearchFilesAndBlocks.ViewSettingsDetails.ColumnAutoSizeMode = Infragistics.Win.UltraWinListView.ColumnAutoSizeMode.VisibleItems
		Me.LwSearchFilesAndBlocks.ViewSettingsDetails.FullRowSelect = True
		Me.LwSearchFilesAndBlocks.ViewSettingsDetails.ImageList = Me.ImageList
		Me.LwSearchFilesAndBlocks.ViewSettingsIcons.ImageList = Me.ImageList
		Me.LwSearchFilesAndBlocks.ViewSettingsList.ImageList = Me.ImageList
		Me.LwSearchFilesAndBlocks.ViewSettingsThumbnails.ImageList = Me.ImageList
		Me.LwSearchFilesAndBlocks.ViewSettingsTiles.ImageList = Me.ImageList
		'
		'UltraPanel1
		'
		'
		'UltraPanel1.ClientArea
		'
		Me.UltraPanel1.ClientArea.Controls.Add(Me.BtnFindExtBlocks)
		Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.UltraPanel1.Location = New System.Drawing.Point(0, 297)
		Me.UltraPanel1.Name = "UltraPanel1"
		Me.UltraPanel1.Size = New System.Drawing.Size(601, 45)
		Me.UltraPanel1.TabIndex = 0
		'
		'BtnFindExtBlocks
		'
		Me.BtnFindExtBlocks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnFindExtBlocks.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnFindExtBlocks.Location = New System.Drawing.Point(5, 6)
		Me.BtnFindExtBlocks.Name = "BtnFindExtBlocks"
		Me.BtnFindExtBlocks.Size = New System.Drawing.Size(360, 32)
		Me.BtnFindExtBlocks.TabIndex = 47
		Me.BtnFindExtBlocks.Text = "&Recherche et constitue une liste de blocs"
		'
		'UltraTabPageControl2
		'
		Me.UltraTabPageControl2.Controls.Add(Me.UltraPanel3)
		Me.UltraTabPageControl2.Controls.Add(Me.UltraPanel7)
		Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
		Me.UltraTabPageControl2.Size = New System.Drawing.Size(601, 342)
		'
		'UltraPanel3
		'
		'
		'UltraPanel3.ClientArea
		'
		Me.UltraPanel3.ClientArea.Controls.Add(Me.LwSearchFolderPath)
		Me.UltraPanel3.Dock = System.Windows.Forms.DockStyle.Fill
		Me.UltraPanel3.Location = New System.Drawing.Point(0, 0)
		Me.UltraPanel3.Name = "UltraPanel3"
		Me.UltraPanel3.Size = New System.Drawing.Size(480, 342)
		Me.UltraPanel3.TabIndex = 1
		'
		'LwSearchFolderPath
		'
		Me.LwSearchFolderPath.ContextMenuStrip = Me.CtxListFolder
		Me.LwSearchFolderPath.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LwSearchFolderPath.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
		Me.LwSearchFolderPath.ItemSettings.DefaultImage = My.Resources.Resources.Dossier
		Me.LwSearchFolderPath.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.[Single]
		Me.LwSearchFolderPath.Location = New System.Drawing.Point(0, 0)
		Me.LwSearchFolderPath.MainColumn.DataType = GetType(String)
		Me.LwSearchFolderPath.MainColumn.Key = "SearchFolderPath"
		Me.LwSearchFolderPath.MainColumn.Text = "Dossiers de recherche"
		Me.LwSearchFolderPath.Name = "LwSearchFolderPath"
		Me.LwSearchFolderPath.Size = New System.Drawing.Size(480, 342)
		UltraListViewSubItemColumn12.DataType = GetType(Boolean)
		UltraListViewSubItemColumn12.EditorComponent = Me.CkIncludeSubFolders
		UltraListViewSubItemColumn12.Key = "IncludeSubFolders"
		UltraListViewSubItemColumn12.Text = "Inclure les sous-dossiers"
		UltraListViewSubItemColumn12.Width = 100
		Me.LwSearchFolderPath.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn12})
		Me.LwSearchFolderPath.TabIndex = 0
		Me.LwSearchFolderPath.Text = "Dossiers de recherche"
		Me.LwSearchFolderPath.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
		Me.LwSearchFolderPath.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
		Me.LwSearchFolderPath.ViewSettingsDetails.FullRowSelect = True
		Me.LwSearchFolderPath.ViewSettingsDetails.ImageList = Me.ImageList
		Me.LwSearchFolderPath.ViewSettingsList.ImageList = Me.ImageList
		'
		'CtxListFolder
		'
		Me.CtxListFolder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsAddFolder, Me.TsRemoveFolder, Me.ToolStripSeparator2, Me.TsIncludeSubFolder})
		Me.CtxListFolder.Name = "CtxListView"
		Me.CtxListFolder.Size = New System.Drawing.Size(202, 76)
		'
		'TsAddFolder
		'
		Me.TsAddFolder.Image = My.Resources.Resources.CtxNouveau
		Me.TsAddFolder.Name = "TsAddFolder"
		Me.TsAddFolder.Size = New System.Drawing.Size(201, 22)
		Me.TsAddFolder.Text = "Ajouter un dossier"
		'
		'TsRemoveFolder
		'
		Me.TsRemoveFolder.Image = My.Resources.Resources.CtxSupprimer
		Me.TsRemoveFolder.Name = "TsRemoveFolder"
		Me.TsRemoveFolder.Size = New System.Drawing.Size(201, 22)
		Me.TsRemoveFolder.Text = "Supprimer de la liste"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
		'
		'TsIncludeSubFolder
		'
		Me.TsIncludeSubFolder.Checked = True
		Me.TsIncludeSubFolder.CheckOnClick = True
		Me.TsIncludeSubFolder.CheckState = System.Windows.Forms.CheckState.Checked
		Me.TsIncludeSubFolder.Name = "TsIncludeSubFolder"
		Me.TsIncludeSubFolder.Size = New System.Drawing.Size(201, 22)
		Me.TsIncludeSubFolder.Text = "Inclure les sous-dossiers"
		Me.TsIncludeSubFolder.ToolTipText = "Inclure / Exclure les sous-dossiers"
		'
		'UltraPanel7
		'
		'
		'UltraPanel7.ClientArea
		'
		Me.UltraPanel7.ClientArea.Controls.Add(Me.BtnRemoveFolder)
		Me.UltraPanel7.ClientArea.Controls.Add(Me.BtnAddFolder)
		Me.UltraPanel7.ClientArea.Controls.Add(Me.CkIncludeSubFolders)
		Me.UltraPanel7.Dock = System.Windows.Forms.DockStyle.Right
		Me.UltraPanel7.Location = New System.Drawing.Point(480, 0)
		Me.UltraPanel7.Name = "UltraPanel7"
		Me.UltraPanel7.Size = New System.Drawing.Size(121, 342)
		Me.UltraPanel7.TabIndex = 2
		'
		'BtnRemoveFolder
		'
		Appearance43.Image = My.Resources.Resources.CtxSupprimer
		Me.BtnRemoveFolder.Appearance = Appearance43
		Me.BtnRemoveFolder.Location = New System.Drawing.Point(6, 65)
		Me.BtnRemoveFolder.Name = "BtnRemoveFolder"
		Me.BtnRemoveFolder.Size = New System.Drawing.Size(109, 30)
		Me.BtnRemoveFolder.TabIndex = 2
		Me.BtnRemoveFolder.Text = "Supprimer"
		UltraToolTipInfo2.ToolTipText = "Supprimer un dossier de recherche"
		Me.UltraToolTipManager.SetUltraToolTip(Me.BtnRemoveFolder, UltraToolTipInfo2)
		'
		'BtnAddFolder
		'
		Appearance2.Image = My.Resources.Resources.CtxNouveau
		Me.BtnAddFolder.Appearance = Appearance2
		Me.BtnAddFolder.Location = New System.Drawing.Point(6, 29)
		Me.BtnAddFolder.Name = "BtnAddFolder"
		Me.BtnAddFolder.Size = New System.Drawing.Size(109, 30)
		Me.BtnAddFolder.TabIndex = 1
		Me.BtnAddFolder.Text = "Ajouter"
		UltraToolTipInfo1.ToolTipText = "Ajouter un dossier de recherche"
		Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAddFolder, UltraToolTipInfo1)
		'
		'BtnAnnuler
		'
		Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.BtnAnnuler.Location = New System.Drawing.Point(5, 407)
		Me.BtnAnnuler.Name = "BtnAnnuler"
		Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
		Me.BtnAnnuler.TabIndex = 9
		Me.BtnAnnuler.Text = "&Annuler"
		'
		'BtnOk
		'
		Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.BtnOk.Location = New System.Drawing.Point(514, 407)
		Me.BtnOk.Name = "BtnOk"
		Me.BtnOk.Size = New System.Drawing.Size(96, 32)
		Me.BtnOk.TabIndex = 8
		Me.BtnOk.Text = "O&k"
		'
		'BtnAppliquer
		'
		Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnAppliquer.Location = New System.Drawing.Point(411, 407)
		Me.BtnAppliquer.Name = "BtnAppliquer"
		Me.BtnAppliquer.Size = New System.Drawing.Size(97, 32)
		Me.BtnAppliquer.TabIndex = 44
		Me.BtnAppliquer.Text = "&Appliquer"
		'
		'BtnRechercher
		'
		Me.BtnRechercher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnRechercher.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
		Me.BtnRechercher.Location = New System.Drawing.Point(107, 407)
		Me.BtnRechercher.Name = "BtnRechercher"
		Me.BtnRechercher.Size = New System.Drawing.Size(298, 32)
		Me.BtnRechercher.TabIndex = 45
		Me.BtnRechercher.Text = "&Rechercher"
		'
		'LblStatus
		'
		Me.LblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance3.TextVAlignAsString = "Middle"
		Me.LblStatus.Appearance = Appearance3
		Me.LblStatus.BackColorInternal = System.Drawing.Color.Transparent
		Me.LblStatus.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
		Me.LblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
		Me.LblStatus.Location = New System.Drawing.Point(5, 379)
		Me.LblStatus.Name = "LblStatus"
		Me.LblStatus.Size = New System.Drawing.Size(605, 20)
		Me.LblStatus.TabIndex = 46
		'
		'UltraToolTipManager
		'
		Me.UltraToolTipManager.ContainingControl = Me
		'
		'StatusBar
		'
		Appearance4.BackColor = System.Drawing.Color.Transparent
		Me.StatusBar.Appearance = Appearance4
		Me.StatusBar.Location = New System.Drawing.Point(0, 443)
		Me.StatusBar.Name = "StatusBar"
		Appearance5.BackColor = System.Drawing.Color.Transparent
		Me.StatusBar.PanelAppearance = Appearance5
		UltraStatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
		UltraStatusPanel4.Padding = New System.Drawing.Size(1, 0)
		UltraStatusPanel4.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Empty
		UltraStatusPanel4.Width = 20
		UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
		UltraStatusPanel1.Key = "Status"
		UltraStatusPanel1.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
		Appearance30.Image = CType(resources.GetObject("Appearance5.Image"), Object)
		Appearance30.TextHAlignAsString = "Right"
		UltraStatusPanel3.Appearance = Appearance30
		UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
		UltraStatusPanel3.Key = "Added"
		UltraStatusPanel3.ToolTipText = "Blocs"
		UltraStatusPanel8.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
		UltraStatusPanel8.Key = "ProgressBar"
		Appearance32.BackColor = System.Drawing.Color.Transparent
		UltraStatusPanel8.ProgressBarInfo.Appearance = Appearance32
		UltraStatusPanel8.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.SegmentedPartial
		UltraStatusPanel8.ProgressBarInfo.Value = 50
		UltraStatusPanel8.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Progress
		UltraStatusPanel8.Width = 150
		Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel4, UltraStatusPanel1, UltraStatusPanel3, UltraStatusPanel8})
		Me.StatusBar.Size = New System.Drawing.Size(614, 23)
		Me.StatusBar.TabIndex = 49
		Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
		'
		'Tabs
		'
		Me.Tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Tabs.Controls.Add(Me.UltraTabSharedControlsPage1)
		Me.Tabs.Controls.Add(Me.UltraTabPageControl1)
		Me.Tabs.Controls.Add(Me.UltraTabPageControl3)
		Me.Tabs.Controls.Add(Me.UltraTabPageControl2)
		Me.Tabs.Location = New System.Drawing.Point(5, 5)
		Me.Tabs.Name = "Tabs"
		Me.Tabs.SharedControlsPage = Me.UltraTabSharedControlsPage1
		Me.Tabs.Size = New System.Drawing.Size(605, 368)
		Me.Tabs.TabIndex = 50
		UltraTab1.Key = "Main"
		UltraTab1.TabPage = Me.UltraTabPageControl1
		UltraTab1.Text = "Listes / Options"
		UltraTab1.ToolTipText = "Listes et options de recherche"
		UltraTab2.Key = "Exclude"
		UltraTab2.TabPage = Me.UltraTabPageControl3
		UltraTab2.Text = "Liste de recherche / Exlusions"
		UltraTab2.ToolTipText = "Listes des exclusions de blocs ou fichiers"
		UltraTab3.TabPage = Me.UltraTabPageControl2
		UltraTab3.Text = "Liste des dossiers de recherche"
		Me.Tabs.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
		Me.Tabs.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
		'
		'UltraTabSharedControlsPage1
		'
		Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
		Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(601, 342)
		'
		'CFAcRedefBlock
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(614, 466)
		Me.Controls.Add(Me.Tabs)
		Me.Controls.Add(Me.StatusBar)
		Me.Controls.Add(Me.LblStatus)
		Me.Controls.Add(Me.BtnRechercher)
		Me.Controls.Add(Me.BtnAppliquer)
		Me.Controls.Add(Me.BtnAnnuler)
		Me.Controls.Add(Me.BtnOk)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
		Me.MinimumSize = New System.Drawing.Size(630, 500)
		Me.Name = "CFAcRedefBlock"
		Me.Text = "Redéfinition de Blocs"
		CType(Me.CkIncludeSubFolders, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl1.ResumeLayout(False)
		CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GrpOptions.ResumeLayout(False)
		Me.UltraPanel10.ClientArea.ResumeLayout(False)
		Me.UltraPanel10.ResumeLayout(False)
		CType(Me.OptIncludeBlockInFile, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraPanel9.ClientArea.ResumeLayout(False)
		Me.UltraPanel9.ResumeLayout(False)
		CType(Me.OptIncludeSearchList, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.OptIncludeSubFolder, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.OptIncludeAppPathFolder, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraPanel8.ClientArea.ResumeLayout(False)
		Me.UltraPanel8.ClientArea.PerformLayout()
		Me.UltraPanel8.ResumeLayout(False)
		CType(Me.LwMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.CtxListView.ResumeLayout(False)
		Me.UltraTabPageControl3.ResumeLayout(False)
		Me.UltraPanel4.ClientArea.ResumeLayout(False)
		Me.UltraPanel4.ResumeLayout(False)
		Me.UltraPanel6.ClientArea.ResumeLayout(False)
		Me.UltraPanel6.ResumeLayout(False)
		CType(Me.LwExcludeFile, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraPanel5.ClientArea.ResumeLayout(False)
		Me.UltraPanel5.ResumeLayout(False)
		CType(Me.LwExcludeBlock, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraPanel2.ClientArea.ResumeLayout(False)
		Me.UltraPanel2.ResumeLayout(False)
		CType(Me.LwSearchFilesAndBlocks, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraPanel1.ClientArea.ResumeLayout(False)
		Me.UltraPanel1.ResumeLayout(False)
		Me.UltraTabPageControl2.ResumeLayout(False)
		Me.UltraPanel3.ClientArea.ResumeLayout(False)
		Me.UltraPanel3.ResumeLayout(False)
		CType(Me.LwSearchFolderPath, System.ComponentModel.ISupportInitialize).EndInit()
		Me.CtxListFolder.ResumeLayout(False)
		Me.UltraPanel7.ClientArea.ResumeLayout(False)
		Me.UltraPanel7.ResumeLayout(False)
		CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tabs, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Tabs.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
