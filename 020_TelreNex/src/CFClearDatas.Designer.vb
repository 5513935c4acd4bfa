Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFClearDatas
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
        Dim UltraListViewItem2 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem(Nothing, CType(Nothing, Infragistics.Win.UltraWinListView.UltraListViewSubItem()), Nothing)
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Nothing, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer", Nothing, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Arrêter l'importation", Nothing, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFClearDatas))
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Recherche une base de donnée SSAc", Infragistics.Win.ToolTipImage.Warning, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Importation des données", Nothing, "Action:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LvwStatus = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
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
        Me.BtnClearDatas = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.LwOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDatasource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.LvwStatus)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(484, 294)
        '
        'LvwStatus
        '
        Me.LvwStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvwStatus.ImageTransparentColor = System.Drawing.Color.Silver
        UltraListViewItem1.Key = "11"
        Me.LvwStatus.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem1})
        Me.LvwStatus.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.LvwStatus.ItemSettings.DefaultImage = My.Resources.Resources.Clip
        Me.LvwStatus.ItemSettings.HideSelection = False
        Me.LvwStatus.Location = New System.Drawing.Point(3, 7)
        Me.LvwStatus.MainColumn.Text = "Traitement"
        Me.LvwStatus.MainColumn.VisiblePositionInDetailsView = 0
        Me.LvwStatus.MainColumn.Width = 235
        Me.LvwStatus.Name = "LvwStatus"
        Me.LvwStatus.Size = New System.Drawing.Size(478, 284)
        UltraListViewSubItemColumn1.Key = "Status"
        UltraListViewSubItemColumn1.Text = "Status"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn1.Width = 75
        UltraListViewSubItemColumn2.Key = "NbItems"
        UltraListViewSubItemColumn2.Text = "Traité"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn2.Width = 65
        UltraListViewSubItemColumn3.Key = "NbAdd"
        UltraListViewSubItemColumn3.Text = "Supprimé(s)"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn3.Width = 75
        Me.LvwStatus.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3})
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
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(484, 294)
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
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 390)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(78, 24)
        Me.BtnAnnuler.TabIndex = 44
        Me.BtnAnnuler.Text = "Annuler"
        UltraToolTipInfo1.ToolTipText = "Annuler"
        UltraToolTipInfo1.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo1)
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(422, 390)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(78, 24)
        Me.BtnOk.TabIndex = 43
        Me.BtnOk.Text = "Ok"
        UltraToolTipInfo2.ToolTipText = "Fermer"
        UltraToolTipInfo2.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo2)
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStop
        '
        Me.BtnStop.AcceptsFocus = False
        Me.BtnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnStop.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnStop.Enabled = False
        Me.BtnStop.Location = New System.Drawing.Point(96, 390)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.Size = New System.Drawing.Size(312, 24)
        Me.BtnStop.TabIndex = 45
        Me.BtnStop.Text = "Arrêter"
        UltraToolTipInfo3.ToolTipText = "Arrêter l'importation"
        UltraToolTipInfo3.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnStop, UltraToolTipInfo3)
        Me.BtnStop.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ProgressBar
        '
        Me.ProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ProgressBar.FillAppearance = Appearance1
        Me.ProgressBar.Location = New System.Drawing.Point(12, 362)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(488, 20)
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
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Me.BtnDatasource.Appearance = Appearance2
        Me.BtnDatasource.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDatasource.ImageTransparentColor = System.Drawing.Color.Black
        Me.BtnDatasource.Location = New System.Drawing.Point(468, 9)
        Me.BtnDatasource.Name = "BtnDatasource"
        Me.BtnDatasource.Size = New System.Drawing.Size(32, 21)
        Me.BtnDatasource.TabIndex = 47
        UltraToolTipInfo4.ToolTipImage = Infragistics.Win.ToolTipImage.Warning
        UltraToolTipInfo4.ToolTipText = "Recherche une base de donnée SSAc"
        UltraToolTipInfo4.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnDatasource, UltraToolTipInfo4)
        Me.BtnDatasource.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpDatasource
        '
        Me.ChpDatasource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDatasource.Location = New System.Drawing.Point(106, 9)
        Me.ChpDatasource.Name = "ChpDatasource"
        Me.ChpDatasource.ReadOnly = True
        Me.ChpDatasource.Size = New System.Drawing.Size(356, 21)
        Me.ChpDatasource.TabIndex = 48
        '
        'LblDatasource
        '
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblDatasource.Appearance = Appearance3
        Me.LblDatasource.Location = New System.Drawing.Point(12, 9)
        Me.LblDatasource.Name = "LblDatasource"
        Me.LblDatasource.Size = New System.Drawing.Size(88, 21)
        Me.LblDatasource.TabIndex = 49
        Me.LblDatasource.Text = "Base Source"
        '
        'BtnClearDatas
        '
        Me.BtnClearDatas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClearDatas.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnClearDatas.Location = New System.Drawing.Point(31, 316)
        Me.BtnClearDatas.Name = "BtnClearDatas"
        Me.BtnClearDatas.Size = New System.Drawing.Size(312, 24)
        Me.BtnClearDatas.TabIndex = 50
        Me.BtnClearDatas.Text = "&Clear Datas"
        UltraToolTipInfo5.ToolTipText = "Importation des données"
        UltraToolTipInfo5.ToolTipTitle = "Action:"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnClearDatas, UltraToolTipInfo5)
        Me.BtnClearDatas.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Location = New System.Drawing.Point(12, 36)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(488, 320)
        Me.Tab.TabIndex = 52
        UltraTab2.Key = "Controle"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Import"
        UltraTab1.Key = "Options"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Options"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab1})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.MicrosoftWord
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(484, 294)
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "Ctrl_0")
        Me.ImageList.Images.SetKeyName(1, "Ctrl_1")
        Me.ImageList.Images.SetKeyName(2, "Ctrl_2")
        Me.ImageList.Images.SetKeyName(3, "Ctrl_3.ico")
        Me.ImageList.Images.SetKeyName(4, "Ctrl_Info")
        Me.ImageList.Images.SetKeyName(5, "Ctrl_Import")
        Me.ImageList.Images.SetKeyName(6, "Ctrl_Stop")
        Me.ImageList.Images.SetKeyName(7, "Ctrl_db")
        Me.ImageList.Images.SetKeyName(8, "Ctrl_SaveData")
        Me.ImageList.Images.SetKeyName(9, "Ctrl_DataSaved")
        '
        'CFClearDatas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(512, 426)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnClearDatas)
        Me.Controls.Add(Me.LblDatasource)
        Me.Controls.Add(Me.ChpDatasource)
        Me.Controls.Add(Me.BtnDatasource)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.BtnStop)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximumSize = New System.Drawing.Size(520, 1000)
        Me.MinimumSize = New System.Drawing.Size(520, 450)
        Me.Name = "CFClearDatas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Clear Datas"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.LvwStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.LwOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDatasource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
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
    Friend WithEvents BtnClearDatas As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LwOption As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
End Class
