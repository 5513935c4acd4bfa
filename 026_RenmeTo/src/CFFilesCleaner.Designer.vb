<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFFilesCleaner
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ApplyFilter")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFFilesCleaner))
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ClearFilter")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Filtre les extentions de fichiers", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ajouter une extension de fichier au filtre", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enlever un Filtre", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Filtre par défaut pour autocad", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Folder")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Dossier racine de recherche", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("inclure les sous-dossiers", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("NewFilter")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton5 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ClearFilter")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ajouter un Filtre de recherche / example: *.log ou as*.* etc...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nettoyer le ou les dossiers selon le filtre.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.Default)
        Me.LwRegistre = New Infragistics.Win.UltraWinListView.UltraListView
        Me.LwFilter = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.CkCheckBoxFrom = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.LwToCleaner = New Infragistics.Win.UltraWinListView.UltraListView
        Me.BtnAdd = New Infragistics.Win.Misc.UltraButton
        Me.BtnRemove = New Infragistics.Win.Misc.UltraButton
        Me.BtnDefault = New Infragistics.Win.Misc.UltraButton
        Me.BtnClose = New Infragistics.Win.Misc.UltraButton
        Me.ChpFolder = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.CkIncludeSubFolder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ChpNewFilter = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.GrpMain = New Infragistics.Win.Misc.UltraGroupBox
        Me.BtnExecute = New Infragistics.Win.Misc.UltraButton
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.LwRegistre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LwFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkCheckBoxFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LwToCleaner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkIncludeSubFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNewFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'LwRegistre
        '
        Me.LwRegistre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LwRegistre.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance1.BackColor = System.Drawing.Color.Silver
        Me.LwRegistre.ItemSettings.SelectedAppearance = Appearance1
        Me.LwRegistre.Location = New System.Drawing.Point(5, 99)
        Me.LwRegistre.MainColumn.AutoSizeMode = Infragistics.Win.UltraWinListView.ColumnAutoSizeMode.AutoSize
        Me.LwRegistre.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
        Me.LwRegistre.Name = "LwRegistre"
        Me.LwRegistre.Size = New System.Drawing.Size(255, 168)
        Me.LwRegistre.TabIndex = 14
        Me.LwRegistre.Text = "Lw"
        Me.LwRegistre.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LwRegistre.ViewSettingsDetails.AllowColumnMoving = False
        Me.LwRegistre.ViewSettingsDetails.AllowColumnSizing = False
        Me.LwRegistre.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.LwRegistre.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.LwRegistre.ViewSettingsDetails.FullRowSelect = True
        Me.LwRegistre.ViewSettingsList.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.LwRegistre.ViewSettingsList.MultiColumn = False
        '
        'LwFilter
        '
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        EditorButton1.Appearance = Appearance2
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        EditorButton1.Key = "ApplyFilter"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        EditorButton2.Appearance = Appearance3
        EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        EditorButton2.Key = "ClearFilter"
        Me.LwFilter.ButtonsRight.Add(EditorButton1)
        Me.LwFilter.ButtonsRight.Add(EditorButton2)
        Me.LwFilter.Location = New System.Drawing.Point(5, 75)
        Me.LwFilter.Name = "LwFilter"
        Me.LwFilter.Size = New System.Drawing.Size(255, 21)
        Me.LwFilter.TabIndex = 15
        UltraToolTipInfo5.ToolTipText = "Filtre les extentions de fichiers"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.LwFilter, UltraToolTipInfo5)
        '
        'CkCheckBoxFrom
        '
        Me.CkCheckBoxFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CkCheckBoxFrom.BackColor = System.Drawing.Color.Transparent
        Me.CkCheckBoxFrom.BackColorInternal = System.Drawing.Color.Transparent
        Me.CkCheckBoxFrom.Checked = True
        Me.CkCheckBoxFrom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkCheckBoxFrom.Location = New System.Drawing.Point(5, 273)
        Me.CkCheckBoxFrom.Name = "CkCheckBoxFrom"
        Me.CkCheckBoxFrom.Size = New System.Drawing.Size(255, 26)
        Me.CkCheckBoxFrom.TabIndex = 16
        Me.CkCheckBoxFrom.Text = "Active/Désactive la case à cocher"
        '
        'LwToCleaner
        '
        Me.LwToCleaner.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LwToCleaner.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.Color.Silver
        Me.LwToCleaner.ItemSettings.SelectedAppearance = Appearance4
        Me.LwToCleaner.Location = New System.Drawing.Point(359, 99)
        Me.LwToCleaner.MainColumn.AutoSizeMode = Infragistics.Win.UltraWinListView.ColumnAutoSizeMode.AutoSize
        Me.LwToCleaner.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
        Me.LwToCleaner.Name = "LwToCleaner"
        Me.LwToCleaner.Size = New System.Drawing.Size(222, 168)
        Me.LwToCleaner.TabIndex = 17
        Me.LwToCleaner.Text = "Lw"
        Me.LwToCleaner.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LwToCleaner.ViewSettingsDetails.AllowColumnMoving = False
        Me.LwToCleaner.ViewSettingsDetails.AllowColumnSizing = False
        Me.LwToCleaner.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.LwToCleaner.ViewSettingsDetails.FullRowSelect = True
        Me.LwToCleaner.ViewSettingsList.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.LwToCleaner.ViewSettingsList.MultiColumn = False
        '
        'BtnAdd
        '
        Me.BtnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAdd.Enabled = False
        Me.BtnAdd.Location = New System.Drawing.Point(266, 126)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(87, 31)
        Me.BtnAdd.TabIndex = 18
        Me.BtnAdd.Text = "&Ajouter >"
        UltraToolTipInfo6.ToolTipText = "Ajouter une extension de fichier au filtre"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAdd, UltraToolTipInfo6)
        '
        'BtnRemove
        '
        Me.BtnRemove.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnRemove.Enabled = False
        Me.BtnRemove.Location = New System.Drawing.Point(266, 163)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(87, 31)
        Me.BtnRemove.TabIndex = 19
        Me.BtnRemove.Text = "&Enlever <"
        UltraToolTipInfo7.ToolTipText = "Enlever un Filtre"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnRemove, UltraToolTipInfo7)
        '
        'BtnDefault
        '
        Me.BtnDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDefault.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnDefault.Location = New System.Drawing.Point(266, 236)
        Me.BtnDefault.Name = "BtnDefault"
        Me.BtnDefault.Size = New System.Drawing.Size(87, 31)
        Me.BtnDefault.TabIndex = 20
        Me.BtnDefault.Text = "&Défaut"
        UltraToolTipInfo8.ToolTipText = "Filtre par défaut pour autocad"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnDefault, UltraToolTipInfo8)
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnClose.Location = New System.Drawing.Point(502, 313)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(87, 31)
        Me.BtnClose.TabIndex = 22
        Me.BtnClose.Text = "&Fermer"
        UltraToolTipInfo1.ToolTipText = "Fermer"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnClose, UltraToolTipInfo1)
        '
        'ChpFolder
        '
        Me.ChpFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        EditorButton3.Appearance = Appearance5
        EditorButton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        EditorButton3.Key = "Folder"
        Me.ChpFolder.ButtonsRight.Add(EditorButton3)
        Me.ChpFolder.Location = New System.Drawing.Point(5, 21)
        Me.ChpFolder.Name = "ChpFolder"
        Me.ChpFolder.NullText = "C:\"
        Me.ChpFolder.Size = New System.Drawing.Size(576, 21)
        Me.ChpFolder.TabIndex = 24
        Me.ChpFolder.Text = "C:\"
        UltraToolTipInfo2.ToolTipText = "Dossier racine de recherche"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpFolder, UltraToolTipInfo2)
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'CkIncludeSubFolder
        '
        Me.CkIncludeSubFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkIncludeSubFolder.BackColor = System.Drawing.Color.Transparent
        Me.CkIncludeSubFolder.BackColorInternal = System.Drawing.Color.Transparent
        Me.CkIncludeSubFolder.Checked = True
        Me.CkIncludeSubFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkIncludeSubFolder.Location = New System.Drawing.Point(5, 43)
        Me.CkIncludeSubFolder.Name = "CkIncludeSubFolder"
        Me.CkIncludeSubFolder.Size = New System.Drawing.Size(232, 26)
        Me.CkIncludeSubFolder.TabIndex = 25
        Me.CkIncludeSubFolder.Text = "Inclure les sous-dossiers"
        UltraToolTipInfo3.ToolTipText = "inclure les sous-dossiers"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.CkIncludeSubFolder, UltraToolTipInfo3)
        '
        'ChpNewFilter
        '
        Me.ChpNewFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        EditorButton4.Appearance = Appearance6
        EditorButton4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        EditorButton4.Enabled = False
        EditorButton4.Key = "NewFilter"
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        EditorButton5.Appearance = Appearance7
        EditorButton5.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        EditorButton5.Key = "ClearFilter"
        Me.ChpNewFilter.ButtonsRight.Add(EditorButton4)
        Me.ChpNewFilter.ButtonsRight.Add(EditorButton5)
        Me.ChpNewFilter.Location = New System.Drawing.Point(359, 75)
        Me.ChpNewFilter.Name = "ChpNewFilter"
        Me.ChpNewFilter.Size = New System.Drawing.Size(222, 21)
        Me.ChpNewFilter.TabIndex = 26
        UltraToolTipInfo4.ToolTipText = "Ajouter un Filtre de recherche / example: *.log ou as*.* etc..."
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpNewFilter, UltraToolTipInfo4)
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 350)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.NumLock
        UltraStatusPanel1.Width = 20
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        UltraStatusPanel3.Key = "ProgressBar"
        Appearance8.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel3.ProgressBarInfo.Appearance = Appearance8
        UltraStatusPanel3.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        UltraStatusPanel3.ProgressBarInfo.Value = 50
        UltraStatusPanel3.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
        UltraStatusPanel3.Width = 200
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3})
        Me.StatusBar.Size = New System.Drawing.Size(592, 23)
        Me.StatusBar.TabIndex = 27
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'GrpMain
        '
        Me.GrpMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpMain.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Center
        Appearance9.BackColor = System.Drawing.Color.Silver
        Me.GrpMain.ContentAreaAppearance = Appearance9
        Me.GrpMain.Controls.Add(Me.ChpFolder)
        Me.GrpMain.Controls.Add(Me.LwRegistre)
        Me.GrpMain.Controls.Add(Me.ChpNewFilter)
        Me.GrpMain.Controls.Add(Me.LwFilter)
        Me.GrpMain.Controls.Add(Me.CkIncludeSubFolder)
        Me.GrpMain.Controls.Add(Me.CkCheckBoxFrom)
        Me.GrpMain.Controls.Add(Me.LwToCleaner)
        Me.GrpMain.Controls.Add(Me.BtnAdd)
        Me.GrpMain.Controls.Add(Me.BtnRemove)
        Me.GrpMain.Controls.Add(Me.BtnDefault)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.Gray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.GrpMain.HeaderAppearance = Appearance10
        Me.GrpMain.Location = New System.Drawing.Point(3, 3)
        Me.GrpMain.Name = "GrpMain"
        Me.GrpMain.Size = New System.Drawing.Size(586, 304)
        Me.GrpMain.TabIndex = 28
        Me.GrpMain.Text = "Filtres et dossier"
        Me.GrpMain.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.ListBox
        '
        'BtnExecute
        '
        Me.BtnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnExecute.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnExecute.Enabled = False
        Me.BtnExecute.Location = New System.Drawing.Point(3, 313)
        Me.BtnExecute.Name = "BtnExecute"
        Me.BtnExecute.Size = New System.Drawing.Size(87, 31)
        Me.BtnExecute.TabIndex = 29
        Me.BtnExecute.Text = "&Nettoyer"
        UltraToolTipInfo9.ToolTipText = "Nettoyer le ou les dossiers selon le filtre."
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnExecute, UltraToolTipInfo9)
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'CFFilesCleaner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(592, 373)
        Me.Controls.Add(Me.BtnExecute)
        Me.Controls.Add(Me.GrpMain)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.BtnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "CFFilesCleaner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Nettoyeur de fichiers temporaires et résiduels"
        CType(Me.LwRegistre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LwFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkCheckBoxFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LwToCleaner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkIncludeSubFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNewFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpMain.ResumeLayout(False)
        Me.GrpMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LwRegistre As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents LwFilter As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CkCheckBoxFrom As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LwToCleaner As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents BtnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnDefault As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpFolder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CkIncludeSubFolder As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpNewFilter As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents GrpMain As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnExecute As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
End Class
