<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFImportCatalogue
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
        Dim UltraListViewItem5 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem(Nothing, New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing)}, Nothing)
        Dim UltraListViewSubItemColumn5 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Status")
        Dim UltraListViewSubItemColumn6 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("NbItems")
        Dim UltraListViewSubItemColumn7 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("NbAdd")
        Dim UltraListViewItem6 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem(Nothing, Nothing, Nothing)
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Arrêter l'importation", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim ProgressBarAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Recherche une base de donnée SELREVEL", Infragistics.Win.ToolTipImage.Info, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Importation des données", Infragistics.Win.ToolTipImage.Default, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Recherche une base de donnée SELREVEL", Infragistics.Win.ToolTipImage.Info, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFImportCatalogue))
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Création d'une nouvelle base de donnée Catalogue SELREVEL", Infragistics.Win.ToolTipImage.Info, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LvwStatus = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LwOption = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStop = New Infragistics.Win.Misc.UltraButton()
        Me.ProgressBar = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.BtnDataSource = New Infragistics.Win.Misc.UltraButton()
        Me.ChpDataSource = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDataSource = New Infragistics.Win.Misc.UltraLabel()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.BtnImport = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.BtnDataCible = New Infragistics.Win.Misc.UltraButton()
        Me.BtnNewCatalogue = New Infragistics.Win.Misc.UltraButton()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.LblDataCible = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpDataCible = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.LwOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDataSource, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(484, 269)
        '
        'LvwStatus
        '
        Me.LvwStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraListViewItem5.Key = "11"
        Me.LvwStatus.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem5})
        Me.LvwStatus.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.LvwStatus.ItemSettings.DefaultImage = My.Resources.Resources.Clip
        Me.LvwStatus.ItemSettings.HideSelection = False
        Me.LvwStatus.Location = New System.Drawing.Point(3, 7)
        Me.LvwStatus.MainColumn.Text = "Traitement"
        Me.LvwStatus.MainColumn.VisiblePositionInDetailsView = 0
        Me.LvwStatus.MainColumn.Width = 250
        Me.LvwStatus.Name = "LvwStatus"
        Me.LvwStatus.Size = New System.Drawing.Size(478, 259)
        UltraListViewSubItemColumn5.Key = "Status"
        UltraListViewSubItemColumn5.Text = "Status"
        UltraListViewSubItemColumn5.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn5.Width = 75
        UltraListViewSubItemColumn6.Key = "NbItems"
        UltraListViewSubItemColumn6.Text = "Traité"
        UltraListViewSubItemColumn6.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn6.Width = 65
        UltraListViewSubItemColumn7.Key = "NbAdd"
        UltraListViewSubItemColumn7.Text = "Additionné"
        UltraListViewSubItemColumn7.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn7.Width = 65
        Me.LvwStatus.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn5, UltraListViewSubItemColumn6, UltraListViewSubItemColumn7})
        Me.LvwStatus.TabIndex = 0
        Me.LvwStatus.Text = "UltraListView"
        Me.LvwStatus.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LvwStatus.ViewSettingsDetails.AllowColumnMoving = False
        Me.LvwStatus.ViewSettingsDetails.AllowColumnSizing = False
        Me.LvwStatus.ViewSettingsDetails.AllowColumnSorting = False
        Me.LvwStatus.ViewSettingsDetails.ColumnsShowSortIndicators = False
        Me.LvwStatus.ViewSettingsDetails.FullRowSelect = True
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.LwOption)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(484, 269)
        '
        'LwOption
        '
        Me.LwOption.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraListViewItem6.Key = "11"
        Me.LwOption.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem6})
        Me.LwOption.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.LwOption.ItemSettings.DefaultImage = My.Resources.Resources.Clip
        Me.LwOption.ItemSettings.HideSelection = False
        Me.LwOption.Location = New System.Drawing.Point(3, 5)
        Me.LwOption.MainColumn.DataType = GetType(String)
        Me.LwOption.MainColumn.Text = "Import"
        Me.LwOption.MainColumn.VisiblePositionInDetailsView = 0
        Me.LwOption.MainColumn.Width = 450
        Me.LwOption.Name = "LwOption"
        Me.LwOption.Size = New System.Drawing.Size(478, 284)
        Me.LwOption.TabIndex = 1
        Me.LwOption.Text = "ImportOptions"
        Me.LwOption.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LwOption.ViewSettingsDetails.AllowColumnMoving = False
        Me.LwOption.ViewSettingsDetails.AllowColumnSizing = False
        Me.LwOption.ViewSettingsDetails.AllowColumnSorting = False
        Me.LwOption.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.LwOption.ViewSettingsDetails.ColumnsShowSortIndicators = False
        Me.LwOption.ViewSettingsDetails.FullRowSelect = True
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 390)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(78, 24)
        Me.BtnAnnuler.TabIndex = 44
        Me.BtnAnnuler.Text = "Annuler"
        UltraToolTipInfo7.ToolTipText = "Annuler"
        UltraToolTipInfo7.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo7)
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnOk.Location = New System.Drawing.Point(422, 390)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(78, 24)
        Me.BtnOk.TabIndex = 43
        Me.BtnOk.Text = "Ok"
        UltraToolTipInfo8.ToolTipText = "Fermer"
        UltraToolTipInfo8.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo8)
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStop
        '
        Me.BtnStop.AcceptsFocus = False
        Me.BtnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnStop.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnStop.Enabled = False
        Me.BtnStop.Location = New System.Drawing.Point(96, 390)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.Size = New System.Drawing.Size(312, 24)
        Me.BtnStop.TabIndex = 45
        Me.BtnStop.Text = "Arrêter"
        UltraToolTipInfo9.ToolTipText = "Arrêter l'importation"
        UltraToolTipInfo9.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnStop, UltraToolTipInfo9)
        Me.BtnStop.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ProgressBar
        '
        Me.ProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        ProgressBarAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ProgressBarAppearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ProgressBarAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ProgressBar.FillAppearance = ProgressBarAppearance
        Me.ProgressBar.Location = New System.Drawing.Point(12, 362)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(488, 20)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        Me.ProgressBar.TabIndex = 46
        Me.ProgressBar.Text = "[Formatted]"
        Me.ProgressBar.Value = 50
        '
        'BtnDataSource
        '
        Me.BtnDataSource.AcceptsFocus = False
        Me.BtnDataSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.BtnDataSource.Appearance = Appearance5
        Me.BtnDataSource.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnDataSource.Location = New System.Drawing.Point(468, 9)
        Me.BtnDataSource.Name = "BtnDataSource"
        Me.BtnDataSource.Size = New System.Drawing.Size(32, 21)
        Me.BtnDataSource.TabIndex = 47
        UltraToolTipInfo10.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo10.ToolTipText = "Recherche une base de donnée SELREVEL"
        UltraToolTipInfo10.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnDataSource, UltraToolTipInfo10)
        Me.BtnDataSource.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpDataSource
        '
        Me.ChpDataSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDataSource.Location = New System.Drawing.Point(106, 9)
        Me.ChpDataSource.Name = "ChpDataSource"
        Me.ChpDataSource.ReadOnly = True
        Me.ChpDataSource.Size = New System.Drawing.Size(356, 21)
        Me.ChpDataSource.TabIndex = 48
        '
        'LblDataSource
        '
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblDataSource.Appearance = Appearance1
        Me.LblDataSource.Location = New System.Drawing.Point(12, 9)
        Me.LblDataSource.Name = "LblDataSource"
        Me.LblDataSource.Size = New System.Drawing.Size(88, 21)
        Me.LblDataSource.TabIndex = 49
        Me.LblDataSource.Text = "Base Source"
        '
        'BtnImport
        '
        Me.BtnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnImport.Location = New System.Drawing.Point(31, 316)
        Me.BtnImport.Name = "BtnImport"
        Me.BtnImport.Size = New System.Drawing.Size(312, 24)
        Me.BtnImport.TabIndex = 50
        Me.BtnImport.Text = "&Import"
        UltraToolTipInfo11.ToolTipText = "Importation des données"
        UltraToolTipInfo11.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnImport, UltraToolTipInfo11)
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
        Appearance2.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance2.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.BtnDataCible.Appearance = Appearance2
        Me.BtnDataCible.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnDataCible.Location = New System.Drawing.Point(468, 34)
        Me.BtnDataCible.Name = "BtnDataCible"
        Me.BtnDataCible.Size = New System.Drawing.Size(32, 21)
        Me.BtnDataCible.TabIndex = 53
        UltraToolTipInfo12.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo12.ToolTipText = "Recherche une base de donnée SELREVEL"
        UltraToolTipInfo12.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnDataCible, UltraToolTipInfo12)
        Me.BtnDataCible.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnNewCatalogue
        '
        Me.BtnNewCatalogue.AcceptsFocus = False
        Me.BtnNewCatalogue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.BtnNewCatalogue.Appearance = Appearance3
        Me.BtnNewCatalogue.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnNewCatalogue.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BtnNewCatalogue.Location = New System.Drawing.Point(430, 34)
        Me.BtnNewCatalogue.Name = "BtnNewCatalogue"
        Me.BtnNewCatalogue.Size = New System.Drawing.Size(32, 21)
        Me.BtnNewCatalogue.TabIndex = 56
        UltraToolTipInfo13.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo13.ToolTipText = "Création d'une nouvelle base de donnée Catalogue SELREVEL"
        UltraToolTipInfo13.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnNewCatalogue, UltraToolTipInfo13)
        Me.BtnNewCatalogue.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Location = New System.Drawing.Point(12, 61)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(488, 295)
        Me.Tab.TabIndex = 52
        UltraTab5.Key = "Controle"
        UltraTab5.TabPage = Me.UltraTabPageControl1
        UltraTab5.Text = "Import"
        UltraTab6.Key = "Options"
        UltraTab6.TabPage = Me.UltraTabPageControl2
        UltraTab6.Text = "Options"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab5, UltraTab6})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(484, 269)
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
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Middle"
        Me.LblDataCible.Appearance = Appearance4
        Me.LblDataCible.Location = New System.Drawing.Point(12, 34)
        Me.LblDataCible.Name = "LblDataCible"
        Me.LblDataCible.Size = New System.Drawing.Size(88, 21)
        Me.LblDataCible.TabIndex = 55
        Me.LblDataCible.Text = "Base Cible"
        '
        'ChpDataCible
        '
        Me.ChpDataCible.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDataCible.Location = New System.Drawing.Point(106, 34)
        Me.ChpDataCible.Name = "ChpDataCible"
        Me.ChpDataCible.ReadOnly = True
        Me.ChpDataCible.Size = New System.Drawing.Size(318, 21)
        Me.ChpDataCible.TabIndex = 54
        '
        'CFImportCatalogue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(512, 426)
        Me.Controls.Add(Me.BtnNewCatalogue)
        Me.Controls.Add(Me.LblDataCible)
        Me.Controls.Add(Me.ChpDataCible)
        Me.Controls.Add(Me.BtnDataCible)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnImport)
        Me.Controls.Add(Me.LblDataSource)
        Me.Controls.Add(Me.ChpDataSource)
        Me.Controls.Add(Me.BtnDataSource)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.BtnStop)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximumSize = New System.Drawing.Size(520, 1000)
        Me.MinimumSize = New System.Drawing.Size(520, 450)
        Me.Name = "CFImportCatalogue"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.LwOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDataSource, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents BtnDataSource As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDataSource As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDataSource As Infragistics.Win.Misc.UltraLabel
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
    Friend WithEvents BtnNewCatalogue As Infragistics.Win.Misc.UltraButton

End Class
