<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFImportDatas
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem(Nothing, New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing)}, Nothing)
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Status")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("NbItems")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("NbAdd")
        Dim UltraListViewItem2 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem(Nothing, Nothing, Nothing)
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Arrêter l'importation", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Recherche une base de donnée SELREVEL", Infragistics.Win.ToolTipImage.Info, "Action:", Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Importation des données", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFImportDatas))
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Recherche une base de donnée SELREVEL", Infragistics.Win.ToolTipImage.Info, "Action:", Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LvwStatus = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.OptImportsAlls = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.LwOption = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStop = New Infragistics.Win.Misc.UltraButton()
        Me.ProgressBar = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.BtnDatasource = New Infragistics.Win.Misc.UltraButton()
        Me.ChpDatasource = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDatasource = New Infragistics.Win.Misc.UltraLabel()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.BtnImport = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.BtnDataCible = New Infragistics.Win.Misc.UltraButton()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.LblDataCible = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpDataCible = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.OptImportsAlls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LwOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDatasource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        CType(Me.ChpDataCible, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.LvwStatus)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(514, 252)
        '
        'LvwStatus
        '
        Me.LvwStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraListViewItem1.Key = "11"
        Me.LvwStatus.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem1})
        Me.LvwStatus.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.LvwStatus.ItemSettings.DefaultImage = My.Resources.Resources.Clip
        Me.LvwStatus.ItemSettings.HideSelection = False
        Me.LvwStatus.Location = New System.Drawing.Point(3, 7)
        Me.LvwStatus.MainColumn.Text = "Traitement"
        Me.LvwStatus.MainColumn.VisiblePositionInDetailsView = 0
        Me.LvwStatus.MainColumn.Width = 250
        Me.LvwStatus.Name = "LvwStatus"
        Me.LvwStatus.Size = New System.Drawing.Size(508, 242)
        UltraListViewSubItemColumn1.Key = "Status"
        UltraListViewSubItemColumn1.Text = "Status"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn1.Width = 75
        UltraListViewSubItemColumn2.Key = "NbItems"
        UltraListViewSubItemColumn2.Text = "Traité(s)"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn2.Width = 65
        UltraListViewSubItemColumn3.Key = "NbAdd"
        UltraListViewSubItemColumn3.Text = "Additionné(s)"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn3.Width = 70
        Me.LvwStatus.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3})
        Me.LvwStatus.TabIndex = 0
        Me.LvwStatus.Text = "UltraListView"
        Me.LvwStatus.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LvwStatus.ViewSettingsDetails.AllowColumnMoving = False
        Me.LvwStatus.ViewSettingsDetails.AllowColumnSizing = False
        Me.LvwStatus.ViewSettingsDetails.AllowColumnSorting = False
        Me.LvwStatus.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.HeadersAndItems
        Me.LvwStatus.ViewSettingsDetails.FullRowSelect = True
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.OptImportsAlls)
        Me.UltraTabPageControl2.Controls.Add(Me.LwOption)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(514, 252)
        '
        'OptImportsAlls
        '
        Me.OptImportsAlls.BackColor = System.Drawing.Color.Transparent
        Me.OptImportsAlls.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptImportsAlls.Location = New System.Drawing.Point(3, 10)
        Me.OptImportsAlls.Name = "OptImportsAlls"
        Me.OptImportsAlls.Size = New System.Drawing.Size(478, 15)
        Me.OptImportsAlls.TabIndex = 2
        Me.OptImportsAlls.Text = "Importe tous les élements (USER et SELREVEL)"
        '
        'LwOption
        '
        Me.LwOption.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraListViewItem2.Key = "11"
        Me.LwOption.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem2})
        Me.LwOption.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.LwOption.ItemSettings.DefaultImage = My.Resources.Resources.Clip
        Me.LwOption.ItemSettings.HideSelection = False
        Me.LwOption.Location = New System.Drawing.Point(3, 31)
        Me.LwOption.MainColumn.DataType = GetType(String)
        Me.LwOption.MainColumn.Text = "Import"
        Me.LwOption.MainColumn.VisiblePositionInDetailsView = 0
        Me.LwOption.MainColumn.Width = 450
        Me.LwOption.Name = "LwOption"
        Me.LwOption.Size = New System.Drawing.Size(508, 245)
        Me.LwOption.TabIndex = 1
        Me.LwOption.Text = "ImportOptions"
        Me.LwOption.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LwOption.ViewSettingsDetails.AllowColumnMoving = False
        Me.LwOption.ViewSettingsDetails.AllowColumnSizing = False
        Me.LwOption.ViewSettingsDetails.AllowColumnSorting = False
        Me.LwOption.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.LwOption.ViewSettingsDetails.ColumnHeadersVisible = False
        Me.LwOption.ViewSettingsDetails.ColumnsShowSortIndicators = False
        Me.LwOption.ViewSettingsDetails.FullRowSelect = True
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 375)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(78, 24)
        Me.BtnAnnuler.TabIndex = 44
        Me.BtnAnnuler.Text = "Annuler"
        UltraToolTipInfo4.ToolTipText = "Annuler"
        UltraToolTipInfo4.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo4)
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnOk.Location = New System.Drawing.Point(452, 375)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(78, 24)
        Me.BtnOk.TabIndex = 43
        Me.BtnOk.Text = "Ok"
        UltraToolTipInfo5.ToolTipText = "Fermer"
        UltraToolTipInfo5.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo5)
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStop
        '
        Me.BtnStop.AcceptsFocus = False
        Me.BtnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnStop.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnStop.Enabled = False
        Me.BtnStop.Location = New System.Drawing.Point(96, 375)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.Size = New System.Drawing.Size(312, 24)
        Me.BtnStop.TabIndex = 45
        Me.BtnStop.Text = "Arrêter"
        UltraToolTipInfo6.ToolTipText = "Arrêter l'importation"
        UltraToolTipInfo6.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnStop, UltraToolTipInfo6)
        Me.BtnStop.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ProgressBar
        '
        Me.ProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ProgressBar.FillAppearance = Appearance7
        Me.ProgressBar.Location = New System.Drawing.Point(12, 347)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(518, 20)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        Me.ProgressBar.TabIndex = 46
        Me.ProgressBar.Text = "[Formatted]"
        Me.ProgressBar.Value = 50
        '
        'BtnDatasource
        '
        Me.BtnDatasource.AcceptsFocus = False
        Me.BtnDatasource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance8.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.BtnDatasource.Appearance = Appearance8
        Me.BtnDatasource.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnDatasource.Location = New System.Drawing.Point(498, 9)
        Me.BtnDatasource.Name = "BtnDatasource"
        Me.BtnDatasource.Size = New System.Drawing.Size(32, 21)
        Me.BtnDatasource.TabIndex = 47
        UltraToolTipInfo7.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo7.ToolTipText = "Recherche une base de donnée SELREVEL"
        UltraToolTipInfo7.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnDatasource, UltraToolTipInfo7)
        Me.BtnDatasource.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpDatasource
        '
        Me.ChpDatasource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDatasource.Location = New System.Drawing.Point(106, 9)
        Me.ChpDatasource.Name = "ChpDatasource"
        Me.ChpDatasource.ReadOnly = True
        Me.ChpDatasource.Size = New System.Drawing.Size(386, 21)
        Me.ChpDatasource.TabIndex = 48
        '
        'LblDatasource
        '
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblDatasource.Appearance = Appearance1
        Me.LblDatasource.Location = New System.Drawing.Point(12, 9)
        Me.LblDatasource.Name = "LblDatasource"
        Me.LblDatasource.Size = New System.Drawing.Size(88, 21)
        Me.LblDatasource.TabIndex = 49
        Me.LblDatasource.Text = "Base Source"
        '
        'BtnImport
        '
        Me.BtnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnImport.Location = New System.Drawing.Point(31, 301)
        Me.BtnImport.Name = "BtnImport"
        Me.BtnImport.Size = New System.Drawing.Size(312, 24)
        Me.BtnImport.TabIndex = 50
        Me.BtnImport.Text = "&Import"
        UltraToolTipInfo8.ToolTipText = "Importation des données"
        UltraToolTipInfo8.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnImport, UltraToolTipInfo8)
        Me.BtnImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'BtnDataCible
        '
        Me.BtnDataCible.AcceptsFocus = False
        Me.BtnDataCible.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.BtnDataCible.Appearance = Appearance2
        Me.BtnDataCible.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnDataCible.Enabled = False
        Me.BtnDataCible.Location = New System.Drawing.Point(498, 36)
        Me.BtnDataCible.Name = "BtnDataCible"
        Me.BtnDataCible.Size = New System.Drawing.Size(32, 21)
        Me.BtnDataCible.TabIndex = 57
        UltraToolTipInfo1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo1.ToolTipText = "Recherche une base de donnée SELREVEL"
        UltraToolTipInfo1.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnDataCible, UltraToolTipInfo1)
        Me.BtnDataCible.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Location = New System.Drawing.Point(12, 63)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(518, 278)
        Me.Tab.TabIndex = 52
        UltraTab1.Key = "Controle"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Import"
        UltraTab2.Key = "Options"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Options"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(514, 252)
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "Ctrl_0")
        Me.ImageList.Images.SetKeyName(1, "Ctrl_1")
        Me.ImageList.Images.SetKeyName(2, "Ctrl_2")
        Me.ImageList.Images.SetKeyName(3, "Ctrl_3")
        Me.ImageList.Images.SetKeyName(4, "Ctrl_Info")
        Me.ImageList.Images.SetKeyName(5, "Ctrl_Import")
        Me.ImageList.Images.SetKeyName(6, "Ctrl_Stop")
        Me.ImageList.Images.SetKeyName(7, "Ctrl_db")
        Me.ImageList.Images.SetKeyName(8, "Ctrl_SaveData")
        Me.ImageList.Images.SetKeyName(9, "Ctrl_DataSaved")
        '
        'LblDataCible
        '
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblDataCible.Appearance = Appearance3
        Me.LblDataCible.Location = New System.Drawing.Point(12, 36)
        Me.LblDataCible.Name = "LblDataCible"
        Me.LblDataCible.Size = New System.Drawing.Size(88, 21)
        Me.LblDataCible.TabIndex = 59
        Me.LblDataCible.Text = "Base Cible"
        '
        'ChpDataCible
        '
        Me.ChpDataCible.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDataCible.Location = New System.Drawing.Point(106, 36)
        Me.ChpDataCible.Name = "ChpDataCible"
        Me.ChpDataCible.ReadOnly = True
        Me.ChpDataCible.Size = New System.Drawing.Size(386, 21)
        Me.ChpDataCible.TabIndex = 58
        '
        'CFImportDatas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(534, 411)
        Me.Controls.Add(Me.LblDataCible)
        Me.Controls.Add(Me.ChpDataCible)
        Me.Controls.Add(Me.BtnDataCible)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnImport)
        Me.Controls.Add(Me.LblDatasource)
        Me.Controls.Add(Me.ChpDatasource)
        Me.Controls.Add(Me.BtnDatasource)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.BtnStop)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(750, 1000)
        Me.MinimumSize = New System.Drawing.Size(550, 450)
        Me.Name = "CFImportDatas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.OptImportsAlls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LwOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDatasource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        CType(Me.ChpDataCible, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LvwStatus As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStop As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ProgressBar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents BtnDatasource As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDatasource As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDatasource As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LwOption As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents LblDataCible As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpDataCible As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnDataCible As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptImportsAlls As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
