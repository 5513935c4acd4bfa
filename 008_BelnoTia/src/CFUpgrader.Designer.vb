<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFUpgrader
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFUpgrader))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ResetMRUSource")
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ResetMRUCible")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("Even", 8192391)
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("Odd", 8216610)
        Dim UltraListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("C:\", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem("Updated", Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing)}, Nothing)
        Dim UltraListViewItem2 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("D:\", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem("Updated", Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing), New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing)}, Nothing)
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Format")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Folder")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Date")
        Me.OptBackupFile = New System.Windows.Forms.CheckBox()
        Me.BtnOpenPathCible = New System.Windows.Forms.Button()
        Me.OptOverrideFile = New System.Windows.Forms.CheckBox()
        Me.BtnPathCible = New System.Windows.Forms.Button()
        Me.BtnOpenPathSource = New System.Windows.Forms.Button()
        Me.OptIncludeSubFolder = New System.Windows.Forms.CheckBox()
        Me.BtnPathSource = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnAppliquer = New System.Windows.Forms.Button()
        Me.BtnSelectByCheck = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnSelectInverse = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSelectAll = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSelectNone = New Infragistics.Win.Misc.UltraButton()
        Me.BtnRechercheFiles = New Infragistics.Win.Misc.UltraButton()
        Me.BtnUpgradeFiles = New Infragistics.Win.Misc.UltraButton()
        Me.CbSourcePath = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbCiblePath = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CkDateInf = New System.Windows.Forms.CheckBox()
        Me.OptPolylignes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptLineWidth = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptEntities = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptRefBlocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptPurgeBlocks = New System.Windows.Forms.CheckBox()
        Me.OptDeleteLayouts = New System.Windows.Forms.CheckBox()
        Me.OptPurgeLayers = New System.Windows.Forms.CheckBox()
        Me.OptPurgeAlls = New System.Windows.Forms.CheckBox()
        Me.OptCibleEqualSource = New System.Windows.Forms.CheckBox()
        Me.OptBlockUnit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.GrpFolderSource = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GrpFolderCible = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GrpTypeFiles = New Infragistics.Win.Misc.UltraGroupBox()
        Me.PanelTypeFiles = New System.Windows.Forms.Panel()
        Me.RbDWT = New System.Windows.Forms.RadioButton()
        Me.RbDWG = New System.Windows.Forms.RadioButton()
        Me.DateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.LvwFiles = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.ContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsOpenFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsSelectNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsSelectInverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelListView = New System.Windows.Forms.Panel()
        Me.PanelToolBar = New System.Windows.Forms.Panel()
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.TbFolders = New System.Windows.Forms.TabPage()
        Me.TbOptions = New System.Windows.Forms.TabPage()
        Me.PanelOptions = New System.Windows.Forms.Panel()
        Me.LstBlockUnits = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.PanelPreview = New System.Windows.Forms.Panel()
        Me.LblPreviewStatus = New System.Windows.Forms.Label()
        Me.DwgPreview = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        CType(Me.BtnSelectByCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbSourcePath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbCiblePath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptPolylignes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptEntities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptRefBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptBlockUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        CType(Me.GrpFolderSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFolderSource.SuspendLayout()
        CType(Me.GrpFolderCible, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFolderCible.SuspendLayout()
        CType(Me.GrpTypeFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTypeFiles.SuspendLayout()
        Me.PanelTypeFiles.SuspendLayout()
        CType(Me.LvwFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip.SuspendLayout()
        Me.PanelListView.SuspendLayout()
        Me.PanelToolBar.SuspendLayout()
        Me.TabMain.SuspendLayout()
        Me.TbFolders.SuspendLayout()
        Me.TbOptions.SuspendLayout()
        Me.PanelOptions.SuspendLayout()
        CType(Me.LstBlockUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptBackupFile
        '
        Me.OptBackupFile.AutoSize = True
        Me.OptBackupFile.BackColor = System.Drawing.Color.Transparent
        Me.OptBackupFile.Location = New System.Drawing.Point(191, 53)
        Me.OptBackupFile.Name = "OptBackupFile"
        Me.OptBackupFile.Size = New System.Drawing.Size(105, 17)
        Me.OptBackupFile.TabIndex = 6
        Me.OptBackupFile.Text = "Créer un backup"
        Me.ToolTip1.SetToolTip(Me.OptBackupFile, "Créer un backup (.bak)")
        Me.OptBackupFile.UseVisualStyleBackColor = False
        '
        'BtnOpenPathCible
        '
        Me.BtnOpenPathCible.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOpenPathCible.Image = CType(resources.GetObject("BtnOpenPathCible.Image"), System.Drawing.Image)
        Me.BtnOpenPathCible.Location = New System.Drawing.Point(464, 25)
        Me.BtnOpenPathCible.Name = "BtnOpenPathCible"
        Me.BtnOpenPathCible.Size = New System.Drawing.Size(44, 24)
        Me.BtnOpenPathCible.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.BtnOpenPathCible, "Ouvrir le dossier de destination")
        Me.BtnOpenPathCible.UseVisualStyleBackColor = True
        '
        'OptOverrideFile
        '
        Me.OptOverrideFile.AutoSize = True
        Me.OptOverrideFile.BackColor = System.Drawing.Color.Transparent
        Me.OptOverrideFile.Checked = True
        Me.OptOverrideFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptOverrideFile.Enabled = False
        Me.OptOverrideFile.Location = New System.Drawing.Point(9, 53)
        Me.OptOverrideFile.Name = "OptOverrideFile"
        Me.OptOverrideFile.Size = New System.Drawing.Size(158, 17)
        Me.OptOverrideFile.TabIndex = 4
        Me.OptOverrideFile.Text = "Ecraser les fichiers existants"
        Me.ToolTip1.SetToolTip(Me.OptOverrideFile, "Ecraser les fichiers existants")
        Me.OptOverrideFile.UseVisualStyleBackColor = False
        '
        'BtnPathCible
        '
        Me.BtnPathCible.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathCible.Image = CType(resources.GetObject("BtnPathCible.Image"), System.Drawing.Image)
        Me.BtnPathCible.Location = New System.Drawing.Point(513, 25)
        Me.BtnPathCible.Name = "BtnPathCible"
        Me.BtnPathCible.Size = New System.Drawing.Size(44, 24)
        Me.BtnPathCible.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.BtnPathCible, "Recherche le dossier de destination")
        Me.BtnPathCible.UseVisualStyleBackColor = True
        '
        'BtnOpenPathSource
        '
        Me.BtnOpenPathSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOpenPathSource.Image = CType(resources.GetObject("BtnOpenPathSource.Image"), System.Drawing.Image)
        Me.BtnOpenPathSource.Location = New System.Drawing.Point(465, 25)
        Me.BtnOpenPathSource.Name = "BtnOpenPathSource"
        Me.BtnOpenPathSource.Size = New System.Drawing.Size(43, 24)
        Me.BtnOpenPathSource.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.BtnOpenPathSource, "Ouvrir le dossier source")
        Me.BtnOpenPathSource.UseVisualStyleBackColor = True
        '
        'OptIncludeSubFolder
        '
        Me.OptIncludeSubFolder.AutoSize = True
        Me.OptIncludeSubFolder.Location = New System.Drawing.Point(8, 52)
        Me.OptIncludeSubFolder.Name = "OptIncludeSubFolder"
        Me.OptIncludeSubFolder.Size = New System.Drawing.Size(140, 17)
        Me.OptIncludeSubFolder.TabIndex = 2
        Me.OptIncludeSubFolder.Text = "Inclure les sous-dossiers"
        Me.OptIncludeSubFolder.UseVisualStyleBackColor = True
        '
        'BtnPathSource
        '
        Me.BtnPathSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPathSource.Image = CType(resources.GetObject("BtnPathSource.Image"), System.Drawing.Image)
        Me.BtnPathSource.Location = New System.Drawing.Point(514, 25)
        Me.BtnPathSource.Name = "BtnPathSource"
        Me.BtnPathSource.Size = New System.Drawing.Size(43, 24)
        Me.BtnPathSource.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.BtnPathSource, "Recherche le dossier source")
        Me.BtnPathSource.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(5, 508)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 25)
        Me.BtnCancel.TabIndex = 20
        Me.BtnCancel.Text = "Annuler"
        Me.ToolTip1.SetToolTip(Me.BtnCancel, "Annuler")
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.Location = New System.Drawing.Point(480, 508)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(100, 25)
        Me.BtnAppliquer.TabIndex = 23
        Me.BtnAppliquer.Text = "Appliquer"
        Me.ToolTip1.SetToolTip(Me.BtnAppliquer, "Appliquer les valeurs")
        Me.BtnAppliquer.UseVisualStyleBackColor = True
        '
        'BtnSelectByCheck
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSelectByCheck.Appearance = Appearance1
        Me.BtnSelectByCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSelectByCheck.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSelectByCheck.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.BtnSelectByCheck.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelectByCheck.Location = New System.Drawing.Point(3, 3)
        Me.BtnSelectByCheck.Name = "BtnSelectByCheck"
        Me.BtnSelectByCheck.Size = New System.Drawing.Size(77, 37)
        Me.BtnSelectByCheck.TabIndex = 0
        Me.BtnSelectByCheck.TabStop = False
        Me.BtnSelectByCheck.Text = "Sélection"
        Me.ToolTip1.SetToolTip(Me.BtnSelectByCheck, "Sélection des fichiers à mettre à niveau par case à cocher")
        '
        'BtnSelectInverse
        '
        Me.BtnSelectInverse.AcceptsFocus = False
        Me.BtnSelectInverse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.BtnSelectInverse.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelectInverse.Location = New System.Drawing.Point(250, 3)
        Me.BtnSelectInverse.Name = "BtnSelectInverse"
        Me.BtnSelectInverse.ShowFocusRect = False
        Me.BtnSelectInverse.Size = New System.Drawing.Size(85, 37)
        Me.BtnSelectInverse.TabIndex = 3
        Me.BtnSelectInverse.Text = "Inverse"
        Me.ToolTip1.SetToolTip(Me.BtnSelectInverse, "Sélection Inverse")
        Me.BtnSelectInverse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnSelectAll
        '
        Me.BtnSelectAll.AcceptsFocus = False
        Me.BtnSelectAll.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.BtnSelectAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelectAll.Location = New System.Drawing.Point(165, 3)
        Me.BtnSelectAll.Name = "BtnSelectAll"
        Me.BtnSelectAll.ShowFocusRect = False
        Me.BtnSelectAll.Size = New System.Drawing.Size(85, 37)
        Me.BtnSelectAll.TabIndex = 2
        Me.BtnSelectAll.Text = "Tous"
        Me.ToolTip1.SetToolTip(Me.BtnSelectAll, "Sélectionne Tous")
        Me.BtnSelectAll.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnSelectNone
        '
        Me.BtnSelectNone.AcceptsFocus = False
        Me.BtnSelectNone.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.BtnSelectNone.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelectNone.Location = New System.Drawing.Point(80, 3)
        Me.BtnSelectNone.Name = "BtnSelectNone"
        Me.BtnSelectNone.ShowFocusRect = False
        Me.BtnSelectNone.Size = New System.Drawing.Size(85, 37)
        Me.BtnSelectNone.TabIndex = 1
        Me.BtnSelectNone.Text = "Aucun"
        Me.ToolTip1.SetToolTip(Me.BtnSelectNone, "Sélectionne Aucun")
        Me.BtnSelectNone.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnRechercheFiles
        '
        Me.BtnRechercheFiles.AcceptsFocus = False
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnRechercheFiles.Appearance = Appearance2
        Me.BtnRechercheFiles.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.BtnRechercheFiles.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnRechercheFiles.Location = New System.Drawing.Point(335, 3)
        Me.BtnRechercheFiles.Name = "BtnRechercheFiles"
        Me.BtnRechercheFiles.ShowFocusRect = False
        Me.BtnRechercheFiles.Size = New System.Drawing.Size(100, 37)
        Me.BtnRechercheFiles.TabIndex = 4
        Me.BtnRechercheFiles.Text = "Recherche "
        Me.ToolTip1.SetToolTip(Me.BtnRechercheFiles, "Recherche les fichiers du dossier source...")
        Me.BtnRechercheFiles.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnUpgradeFiles
        '
        Me.BtnUpgradeFiles.AcceptsFocus = False
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Me.BtnUpgradeFiles.Appearance = Appearance3
        Me.BtnUpgradeFiles.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.BtnUpgradeFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnUpgradeFiles.Location = New System.Drawing.Point(435, 3)
        Me.BtnUpgradeFiles.Name = "BtnUpgradeFiles"
        Me.BtnUpgradeFiles.ShowFocusRect = False
        Me.BtnUpgradeFiles.Size = New System.Drawing.Size(130, 37)
        Me.BtnUpgradeFiles.TabIndex = 5
        Me.BtnUpgradeFiles.Text = "Mettre à niveau"
        Me.ToolTip1.SetToolTip(Me.BtnUpgradeFiles, "Mettre à niveau les fichiers sélectionnés...")
        Me.BtnUpgradeFiles.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CbSourcePath
        '
        Me.CbSourcePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbSourcePath.AutoSize = False
        EditorButton1.Key = "ResetMRUSource"
        EditorButton1.Text = "Reset"
        Me.CbSourcePath.ButtonsRight.Add(EditorButton1)
        Me.CbSourcePath.Location = New System.Drawing.Point(8, 26)
        Me.CbSourcePath.MaxMRUItems = 8
        Me.CbSourcePath.Name = "CbSourcePath"
        Me.CbSourcePath.Size = New System.Drawing.Size(451, 21)
        Me.CbSourcePath.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.CbSourcePath, "Dossier source")
        '
        'CbCiblePath
        '
        Me.CbCiblePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbCiblePath.AutoSize = False
        EditorButton2.Key = "ResetMRUCible"
        EditorButton2.Text = "Reset"
        Me.CbCiblePath.ButtonsRight.Add(EditorButton2)
        Me.CbCiblePath.Location = New System.Drawing.Point(8, 26)
        Me.CbCiblePath.MaxMRUItems = 8
        Me.CbCiblePath.Name = "CbCiblePath"
        Me.CbCiblePath.Size = New System.Drawing.Size(451, 21)
        Me.CbCiblePath.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.CbCiblePath, "Dossier cible")
        '
        'CkDateInf
        '
        Me.CkDateInf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkDateInf.BackColor = System.Drawing.Color.Transparent
        Me.CkDateInf.Location = New System.Drawing.Point(265, 5)
        Me.CkDateInf.Name = "CkDateInf"
        Me.CkDateInf.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CkDateInf.Size = New System.Drawing.Size(140, 22)
        Me.CkDateInf.TabIndex = 3
        Me.CkDateInf.Text = "Inférieur à la date du :"
        Me.ToolTip1.SetToolTip(Me.CkDateInf, "Filtre les fichiers inférieur à la date du")
        Me.CkDateInf.UseVisualStyleBackColor = False
        '
        'OptPolylignes
        '
        Me.OptPolylignes.BackColor = System.Drawing.Color.Transparent
        Me.OptPolylignes.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptPolylignes.Location = New System.Drawing.Point(4, 179)
        Me.OptPolylignes.Name = "OptPolylignes"
        Me.OptPolylignes.Size = New System.Drawing.Size(259, 18)
        Me.OptPolylignes.TabIndex = 6
        Me.OptPolylignes.Text = "Largeur globale des Polylignes > 0"
        Me.ToolTip1.SetToolTip(Me.OptPolylignes, "Largeur globale des Polylignes > 0")
        '
        'OptLineWidth
        '
        Me.OptLineWidth.BackColor = System.Drawing.Color.Transparent
        Me.OptLineWidth.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptLineWidth.Location = New System.Drawing.Point(4, 155)
        Me.OptLineWidth.Name = "OptLineWidth"
        Me.OptLineWidth.Size = New System.Drawing.Size(259, 18)
        Me.OptLineWidth.TabIndex = 5
        Me.OptLineWidth.Text = "Epaisseur de ligne DuCalque"
        Me.ToolTip1.SetToolTip(Me.OptLineWidth, "Epaisseur de ligne DuCalque")
        '
        'OptEntities
        '
        Me.OptEntities.BackColor = System.Drawing.Color.Transparent
        Me.OptEntities.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptEntities.Location = New System.Drawing.Point(4, 107)
        Me.OptEntities.Name = "OptEntities"
        Me.OptEntities.Size = New System.Drawing.Size(259, 18)
        Me.OptEntities.TabIndex = 3
        Me.OptEntities.Text = "Traitement des Entités"
        Me.ToolTip1.SetToolTip(Me.OptEntities, "Traitement des Entités : Entités Dubloc, épaisseur de ligne, Largeur globale des " & _
        "Polylignes > 0 etc...")
        '
        'OptRefBlocks
        '
        Me.OptRefBlocks.BackColor = System.Drawing.Color.Transparent
        Me.OptRefBlocks.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptRefBlocks.Location = New System.Drawing.Point(4, 131)
        Me.OptRefBlocks.Name = "OptRefBlocks"
        Me.OptRefBlocks.Size = New System.Drawing.Size(259, 18)
        Me.OptRefBlocks.TabIndex = 4
        Me.OptRefBlocks.Text = "Traitement des  blocs imbriqués"
        Me.ToolTip1.SetToolTip(Me.OptRefBlocks, "Traitement des  blocs imbriqués : Entités Dubloc, épaisseur de ligne, Largeur glob" & _
                "ale des Polylignes > 0 etc...")
        '
        'OptPurgeBlocks
        '
        Me.OptPurgeBlocks.AutoSize = True
        Me.OptPurgeBlocks.Location = New System.Drawing.Point(4, 51)
        Me.OptPurgeBlocks.Name = "OptPurgeBlocks"
        Me.OptPurgeBlocks.Size = New System.Drawing.Size(98, 17)
        Me.OptPurgeBlocks.TabIndex = 1
        Me.OptPurgeBlocks.Text = "Purge les blocs"
        Me.ToolTip1.SetToolTip(Me.OptPurgeBlocks, "Purge les blocs")
        Me.OptPurgeBlocks.UseVisualStyleBackColor = True
        '
        'OptDeleteLayouts
        '
        Me.OptDeleteLayouts.AutoSize = True
        Me.OptDeleteLayouts.Location = New System.Drawing.Point(4, 84)
        Me.OptDeleteLayouts.Name = "OptDeleteLayouts"
        Me.OptDeleteLayouts.Size = New System.Drawing.Size(184, 17)
        Me.OptDeleteLayouts.TabIndex = 2
        Me.OptDeleteLayouts.Text = "Supprime toutes les présentations"
        Me.ToolTip1.SetToolTip(Me.OptDeleteLayouts, "Supprime toutes les présentations")
        Me.OptDeleteLayouts.UseVisualStyleBackColor = True
        '
        'OptPurgeLayers
        '
        Me.OptPurgeLayers.AutoSize = True
        Me.OptPurgeLayers.Location = New System.Drawing.Point(4, 28)
        Me.OptPurgeLayers.Name = "OptPurgeLayers"
        Me.OptPurgeLayers.Size = New System.Drawing.Size(110, 17)
        Me.OptPurgeLayers.TabIndex = 0
        Me.OptPurgeLayers.Text = "Purge les calques"
        Me.ToolTip1.SetToolTip(Me.OptPurgeLayers, "Purge les calques")
        Me.OptPurgeLayers.UseVisualStyleBackColor = True
        '
        'OptPurgeAlls
        '
        Me.OptPurgeAlls.AutoSize = True
        Me.OptPurgeAlls.Location = New System.Drawing.Point(4, 5)
        Me.OptPurgeAlls.Name = "OptPurgeAlls"
        Me.OptPurgeAlls.Size = New System.Drawing.Size(77, 17)
        Me.OptPurgeAlls.TabIndex = 7
        Me.OptPurgeAlls.Text = "Purge tous"
        Me.OptPurgeAlls.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.OptPurgeAlls, "Purge tous")
        Me.OptPurgeAlls.UseVisualStyleBackColor = True
        '
        'OptCibleEqualSource
        '
        Me.OptCibleEqualSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptCibleEqualSource.AutoSize = True
        Me.OptCibleEqualSource.Location = New System.Drawing.Point(291, 52)
        Me.OptCibleEqualSource.Name = "OptCibleEqualSource"
        Me.OptCibleEqualSource.Size = New System.Drawing.Size(168, 17)
        Me.OptCibleEqualSource.TabIndex = 7
        Me.OptCibleEqualSource.Text = "Dossier cible = Dossier source"
        Me.ToolTip1.SetToolTip(Me.OptCibleEqualSource, "Dossier cible dans le même dossier source")
        Me.OptCibleEqualSource.UseVisualStyleBackColor = True
        '
        'OptBlockUnit
        '
        Me.OptBlockUnit.BackColor = System.Drawing.Color.Transparent
        Me.OptBlockUnit.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptBlockUnit.Location = New System.Drawing.Point(4, 202)
        Me.OptBlockUnit.Name = "OptBlockUnit"
        Me.OptBlockUnit.Size = New System.Drawing.Size(98, 18)
        Me.OptBlockUnit.TabIndex = 8
        Me.OptBlockUnit.Text = "Unité de bloc"
        Me.ToolTip1.SetToolTip(Me.OptBlockUnit, "Change l'unité de bloc des blocs sans unité")
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status, Me.ProgressBar})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 536)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(584, 25)
        Me.StatusStrip.TabIndex = 24
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'Status
        '
        Me.Status.AutoSize = False
        Me.Status.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.Status.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(417, 20)
        Me.Status.Spring = True
        Me.Status.Text = "..."
        Me.Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar
        '
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(150, 19)
        Me.ProgressBar.Value = 50
        '
        'GrpFolderSource
        '
        Me.GrpFolderSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.GrpFolderSource.ContentAreaAppearance = Appearance7
        Me.GrpFolderSource.Controls.Add(Me.OptCibleEqualSource)
        Me.GrpFolderSource.Controls.Add(Me.CbSourcePath)
        Me.GrpFolderSource.Controls.Add(Me.BtnOpenPathSource)
        Me.GrpFolderSource.Controls.Add(Me.OptIncludeSubFolder)
        Me.GrpFolderSource.Controls.Add(Me.BtnPathSource)
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.GrpFolderSource.HeaderAppearance = Appearance8
        Me.GrpFolderSource.Location = New System.Drawing.Point(6, 6)
        Me.GrpFolderSource.Name = "GrpFolderSource"
        Me.GrpFolderSource.Size = New System.Drawing.Size(564, 75)
        Me.GrpFolderSource.TabIndex = 26
        Me.GrpFolderSource.Text = "Dossier source"
        Me.GrpFolderSource.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'GrpFolderCible
        '
        Me.GrpFolderCible.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.GrpFolderCible.ContentAreaAppearance = Appearance4
        Me.GrpFolderCible.Controls.Add(Me.CbCiblePath)
        Me.GrpFolderCible.Controls.Add(Me.OptBackupFile)
        Me.GrpFolderCible.Controls.Add(Me.BtnOpenPathCible)
        Me.GrpFolderCible.Controls.Add(Me.BtnPathCible)
        Me.GrpFolderCible.Controls.Add(Me.OptOverrideFile)
        Appearance5.BackColor = System.Drawing.Color.Lime
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.GrpFolderCible.HeaderAppearance = Appearance5
        Me.GrpFolderCible.Location = New System.Drawing.Point(6, 87)
        Me.GrpFolderCible.Name = "GrpFolderCible"
        Me.GrpFolderCible.Size = New System.Drawing.Size(564, 75)
        Me.GrpFolderCible.TabIndex = 27
        Me.GrpFolderCible.Text = "Dossier de destination"
        Me.GrpFolderCible.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'GrpTypeFiles
        '
        Me.GrpTypeFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.GrpTypeFiles.ContentAreaAppearance = Appearance6
        Me.GrpTypeFiles.ContentPadding.Left = 5
        Me.GrpTypeFiles.Controls.Add(Me.PanelTypeFiles)
        Appearance13.BackColor = System.Drawing.Color.Silver
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GrpTypeFiles.HeaderAppearance = Appearance13
        Me.GrpTypeFiles.Location = New System.Drawing.Point(6, 168)
        Me.GrpTypeFiles.Name = "GrpTypeFiles"
        Me.GrpTypeFiles.Size = New System.Drawing.Size(564, 70)
        Me.GrpTypeFiles.TabIndex = 28
        Me.GrpTypeFiles.Text = "Type de fichiers à rechercher"
        Me.GrpTypeFiles.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'PanelTypeFiles
        '
        Me.PanelTypeFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelTypeFiles.BackColor = System.Drawing.Color.Transparent
        Me.PanelTypeFiles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTypeFiles.Controls.Add(Me.RbDWT)
        Me.PanelTypeFiles.Controls.Add(Me.RbDWG)
        Me.PanelTypeFiles.Controls.Add(Me.CkDateInf)
        Me.PanelTypeFiles.Controls.Add(Me.DateTimePicker)
        Me.PanelTypeFiles.Location = New System.Drawing.Point(9, 25)
        Me.PanelTypeFiles.Name = "PanelTypeFiles"
        Me.PanelTypeFiles.Size = New System.Drawing.Size(547, 35)
        Me.PanelTypeFiles.TabIndex = 23
        '
        'RbDWT
        '
        Me.RbDWT.AutoSize = True
        Me.RbDWT.Location = New System.Drawing.Point(73, 8)
        Me.RbDWT.Name = "RbDWT"
        Me.RbDWT.Size = New System.Drawing.Size(44, 17)
        Me.RbDWT.TabIndex = 5
        Me.RbDWT.Text = "Dwt"
        Me.RbDWT.UseVisualStyleBackColor = True
        '
        'RbDWG
        '
        Me.RbDWG.AutoSize = True
        Me.RbDWG.Checked = True
        Me.RbDWG.Location = New System.Drawing.Point(12, 8)
        Me.RbDWG.Name = "RbDWG"
        Me.RbDWG.Size = New System.Drawing.Size(47, 17)
        Me.RbDWG.TabIndex = 4
        Me.RbDWG.TabStop = True
        Me.RbDWG.Text = "Dwg"
        Me.RbDWG.UseVisualStyleBackColor = True
        '
        'DateTimePicker
        '
        Me.DateTimePicker.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker.Location = New System.Drawing.Point(413, 6)
        Me.DateTimePicker.Name = "DateTimePicker"
        Me.DateTimePicker.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePicker.TabIndex = 2
        '
        'LvwFiles
        '
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LvwFiles.Appearances.Add(Appearance9)
        Me.LvwFiles.Appearances.Add(Appearance10)
        Me.LvwFiles.ContextMenuStrip = Me.ContextMenuStrip
        Me.LvwFiles.Dock = System.Windows.Forms.DockStyle.Fill
        UltraListViewItem1.Key = "1"
        UltraListViewItem2.Key = "2"
        Me.LvwFiles.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem1, UltraListViewItem2})
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance11.BorderColor = System.Drawing.Color.Red
        Me.LvwFiles.ItemSettings.ActiveAppearance = Appearance11
        Me.LvwFiles.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LvwFiles.ItemSettings.SelectedAppearance = Appearance12
        Me.LvwFiles.ItemSettings.SubItemsVisibleInToolTipByDefault = True
        Me.LvwFiles.Location = New System.Drawing.Point(3, 46)
        Me.LvwFiles.MainColumn.AllowMoving = Infragistics.Win.DefaultableBoolean.[False]
        Me.LvwFiles.MainColumn.AllowSizing = Infragistics.Win.DefaultableBoolean.[True]
        Me.LvwFiles.MainColumn.AutoSizeMode = Infragistics.Win.UltraWinListView.ColumnAutoSizeMode.VisibleItems
        Me.LvwFiles.MainColumn.DataType = GetType(String)
        Me.LvwFiles.MainColumn.Key = "Name"
        Me.LvwFiles.MainColumn.Text = "Nom"
        Me.LvwFiles.MainColumn.VisiblePositionInDetailsView = 0
        Me.LvwFiles.Name = "LvwFiles"
        Me.LvwFiles.Size = New System.Drawing.Size(568, 181)
        UltraListViewSubItemColumn1.DataType = GetType(String)
        UltraListViewSubItemColumn1.Key = "Format"
        UltraListViewSubItemColumn1.Text = "Format dwg"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn1.Width = 100
        UltraListViewSubItemColumn2.AllowSizing = Infragistics.Win.DefaultableBoolean.[True]
        UltraListViewSubItemColumn2.DataType = GetType(String)
        UltraListViewSubItemColumn2.Key = "Folder"
        UltraListViewSubItemColumn2.Text = "Dossier"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn3.AllowSizing = Infragistics.Win.DefaultableBoolean.[False]
        UltraListViewSubItemColumn3.DataType = GetType(Date)
        UltraListViewSubItemColumn3.Key = "Date"
        UltraListViewSubItemColumn3.Text = "Modifier le"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn3.Width = 75
        Me.LvwFiles.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3})
        Me.LvwFiles.TabIndex = 29
        Me.LvwFiles.Text = "Log"
        Me.LvwFiles.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.LvwFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LvwFiles.ViewSettingsDetails.AllowColumnMoving = False
        Me.LvwFiles.ViewSettingsDetails.AllowColumnSizing = False
        Me.LvwFiles.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.LvwFiles.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.LvwFiles.ViewSettingsDetails.FullRowSelect = True
        '
        'ContextMenuStrip
        '
        Me.ContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsOpenFile, Me.ToolStripSeparator1, Me.TsSelectAll, Me.TsSelectNone, Me.TsSelectInverse})
        Me.ContextMenuStrip.Name = "ContextMenuStrip"
        Me.ContextMenuStrip.Size = New System.Drawing.Size(172, 98)
        '
        'TsOpenFile
        '
        Me.TsOpenFile.Image = CType(resources.GetObject("TsOpenFile.Image"), System.Drawing.Image)
        Me.TsOpenFile.Name = "TsOpenFile"
        Me.TsOpenFile.Size = New System.Drawing.Size(171, 22)
        Me.TsOpenFile.Text = "Ouvrir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(168, 6)
        '
        'TsSelectAll
        '
        Me.TsSelectAll.Name = "TsSelectAll"
        Me.TsSelectAll.Size = New System.Drawing.Size(171, 22)
        Me.TsSelectAll.Text = "Sélectionne Tous"
        '
        'TsSelectNone
        '
        Me.TsSelectNone.Name = "TsSelectNone"
        Me.TsSelectNone.Size = New System.Drawing.Size(171, 22)
        Me.TsSelectNone.Text = "Sélectionne aucun"
        '
        'TsSelectInverse
        '
        Me.TsSelectInverse.Name = "TsSelectInverse"
        Me.TsSelectInverse.Size = New System.Drawing.Size(171, 22)
        Me.TsSelectInverse.Text = "Sélection Inverse"
        '
        'PanelListView
        '
        Me.PanelListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelListView.Controls.Add(Me.LvwFiles)
        Me.PanelListView.Controls.Add(Me.PanelToolBar)
        Me.PanelListView.Location = New System.Drawing.Point(4, 270)
        Me.PanelListView.Name = "PanelListView"
        Me.PanelListView.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelListView.Size = New System.Drawing.Size(576, 232)
        Me.PanelListView.TabIndex = 31
        '
        'PanelToolBar
        '
        Me.PanelToolBar.Controls.Add(Me.BtnUpgradeFiles)
        Me.PanelToolBar.Controls.Add(Me.BtnRechercheFiles)
        Me.PanelToolBar.Controls.Add(Me.BtnSelectInverse)
        Me.PanelToolBar.Controls.Add(Me.BtnSelectAll)
        Me.PanelToolBar.Controls.Add(Me.BtnSelectNone)
        Me.PanelToolBar.Controls.Add(Me.BtnSelectByCheck)
        Me.PanelToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelToolBar.Location = New System.Drawing.Point(3, 3)
        Me.PanelToolBar.Name = "PanelToolBar"
        Me.PanelToolBar.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelToolBar.Size = New System.Drawing.Size(568, 43)
        Me.PanelToolBar.TabIndex = 30
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TbFolders)
        Me.TabMain.Controls.Add(Me.TbOptions)
        Me.TabMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabMain.Location = New System.Drawing.Point(0, 0)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(584, 268)
        Me.TabMain.TabIndex = 34
        '
        'TbFolders
        '
        Me.TbFolders.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbFolders.Controls.Add(Me.GrpFolderSource)
        Me.TbFolders.Controls.Add(Me.GrpTypeFiles)
        Me.TbFolders.Controls.Add(Me.GrpFolderCible)
        Me.TbFolders.Location = New System.Drawing.Point(4, 22)
        Me.TbFolders.Name = "TbFolders"
        Me.TbFolders.Padding = New System.Windows.Forms.Padding(3)
        Me.TbFolders.Size = New System.Drawing.Size(576, 242)
        Me.TbFolders.TabIndex = 0
        Me.TbFolders.Text = "Dossiers"
        Me.TbFolders.ToolTipText = "Dossiers / Types de Fichiers"
        Me.TbFolders.UseVisualStyleBackColor = True
        '
        'TbOptions
        '
        Me.TbOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TbOptions.Controls.Add(Me.PanelOptions)
        Me.TbOptions.Controls.Add(Me.PanelPreview)
        Me.TbOptions.Location = New System.Drawing.Point(4, 22)
        Me.TbOptions.Name = "TbOptions"
        Me.TbOptions.Padding = New System.Windows.Forms.Padding(5)
        Me.TbOptions.Size = New System.Drawing.Size(576, 242)
        Me.TbOptions.TabIndex = 1
        Me.TbOptions.Text = "Options / Vignettes"
        Me.TbOptions.ToolTipText = "Options de mise à niveau"
        Me.TbOptions.UseVisualStyleBackColor = True
        '
        'PanelOptions
        '
        Me.PanelOptions.Controls.Add(Me.LstBlockUnits)
        Me.PanelOptions.Controls.Add(Me.OptBlockUnit)
        Me.PanelOptions.Controls.Add(Me.OptPurgeAlls)
        Me.PanelOptions.Controls.Add(Me.OptPolylignes)
        Me.PanelOptions.Controls.Add(Me.OptLineWidth)
        Me.PanelOptions.Controls.Add(Me.OptEntities)
        Me.PanelOptions.Controls.Add(Me.OptRefBlocks)
        Me.PanelOptions.Controls.Add(Me.OptPurgeLayers)
        Me.PanelOptions.Controls.Add(Me.OptPurgeBlocks)
        Me.PanelOptions.Controls.Add(Me.OptDeleteLayouts)
        Me.PanelOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelOptions.Location = New System.Drawing.Point(5, 5)
        Me.PanelOptions.Name = "PanelOptions"
        Me.PanelOptions.Size = New System.Drawing.Size(270, 230)
        Me.PanelOptions.TabIndex = 4
        '
        'LstBlockUnits
        '
        Me.LstBlockUnits.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstBlockUnits.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstBlockUnits.Location = New System.Drawing.Point(101, 199)
        Me.LstBlockUnits.Name = "LstBlockUnits"
        Me.LstBlockUnits.Size = New System.Drawing.Size(162, 21)
        Me.LstBlockUnits.TabIndex = 17
        '
        'PanelPreview
        '
        Me.PanelPreview.Controls.Add(Me.LblPreviewStatus)
        Me.PanelPreview.Controls.Add(Me.DwgPreview)
        Me.PanelPreview.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelPreview.Location = New System.Drawing.Point(275, 5)
        Me.PanelPreview.Name = "PanelPreview"
        Me.PanelPreview.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelPreview.Size = New System.Drawing.Size(294, 230)
        Me.PanelPreview.TabIndex = 3
        '
        'LblPreviewStatus
        '
        Me.LblPreviewStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblPreviewStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPreviewStatus.ForeColor = System.Drawing.Color.Red
        Me.LblPreviewStatus.Location = New System.Drawing.Point(5, 202)
        Me.LblPreviewStatus.Name = "LblPreviewStatus"
        Me.LblPreviewStatus.Padding = New System.Windows.Forms.Padding(5, 5, 0, 0)
        Me.LblPreviewStatus.Size = New System.Drawing.Size(284, 25)
        Me.LblPreviewStatus.TabIndex = 3
        Me.LblPreviewStatus.Text = "..."
        Me.LblPreviewStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DwgPreview
        '
        Me.DwgPreview.BorderShadowColor = System.Drawing.Color.Empty
        Me.DwgPreview.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.DwgPreview.Dock = System.Windows.Forms.DockStyle.Top
        Me.DwgPreview.Location = New System.Drawing.Point(5, 5)
        Me.DwgPreview.Name = "DwgPreview"
        Me.DwgPreview.ScaleImage = Infragistics.Win.ScaleImage.OnlyWhenNeeded
        Me.DwgPreview.Size = New System.Drawing.Size(284, 194)
        Me.DwgPreview.TabIndex = 2
        Me.DwgPreview.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        '
        'CFUpgrader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(584, 561)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.PanelListView)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 1000)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 600)
        Me.Name = "CFUpgrader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mise à niveau de fichiers Autocad"
        CType(Me.BtnSelectByCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbSourcePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbCiblePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptPolylignes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptEntities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptRefBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptBlockUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        CType(Me.GrpFolderSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFolderSource.ResumeLayout(False)
        Me.GrpFolderSource.PerformLayout()
        CType(Me.GrpFolderCible, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFolderCible.ResumeLayout(False)
        Me.GrpFolderCible.PerformLayout()
        CType(Me.GrpTypeFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTypeFiles.ResumeLayout(False)
        Me.PanelTypeFiles.ResumeLayout(False)
        Me.PanelTypeFiles.PerformLayout()
        CType(Me.LvwFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip.ResumeLayout(False)
        Me.PanelListView.ResumeLayout(False)
        Me.PanelToolBar.ResumeLayout(False)
        Me.TabMain.ResumeLayout(False)
        Me.TbFolders.ResumeLayout(False)
        Me.TbOptions.ResumeLayout(False)
        Me.PanelOptions.ResumeLayout(False)
        Me.PanelOptions.PerformLayout()
        CType(Me.LstBlockUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPreview.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents BtnPathCible As System.Windows.Forms.Button
    Private WithEvents BtnPathSource As System.Windows.Forms.Button
    Private WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents OptIncludeSubFolder As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnAppliquer As System.Windows.Forms.Button
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents Status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents OptOverrideFile As System.Windows.Forms.CheckBox
    Private WithEvents BtnOpenPathCible As System.Windows.Forms.Button
    Private WithEvents BtnOpenPathSource As System.Windows.Forms.Button
    Friend WithEvents OptBackupFile As System.Windows.Forms.CheckBox
    Friend WithEvents GrpFolderSource As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpFolderCible As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpTypeFiles As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents PanelTypeFiles As System.Windows.Forms.Panel
    Friend WithEvents LvwFiles As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents ContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TsOpenFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsSelectInverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelListView As System.Windows.Forms.Panel
    Friend WithEvents PanelToolBar As System.Windows.Forms.Panel
    Friend WithEvents BtnSelectByCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnSelectInverse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSelectAll As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSelectNone As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnUpgradeFiles As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnRechercheFiles As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CbSourcePath As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbCiblePath As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents DateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents CkDateInf As System.Windows.Forms.CheckBox
    Friend WithEvents RbDWT As System.Windows.Forms.RadioButton
    Friend WithEvents RbDWG As System.Windows.Forms.RadioButton
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TbFolders As System.Windows.Forms.TabPage
    Friend WithEvents TbOptions As System.Windows.Forms.TabPage
    Friend WithEvents OptDeleteLayouts As System.Windows.Forms.CheckBox
    Friend WithEvents OptPurgeBlocks As System.Windows.Forms.CheckBox
    Friend WithEvents PanelOptions As System.Windows.Forms.Panel
    Friend WithEvents PanelPreview As System.Windows.Forms.Panel
    Friend WithEvents LblPreviewStatus As System.Windows.Forms.Label
    Friend WithEvents DwgPreview As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents OptPolylignes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptLineWidth As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptEntities As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptRefBlocks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptPurgeAlls As System.Windows.Forms.CheckBox
    Friend WithEvents OptPurgeLayers As System.Windows.Forms.CheckBox
    Friend WithEvents OptCibleEqualSource As System.Windows.Forms.CheckBox
    Friend WithEvents OptBlockUnit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LstBlockUnits As Infragistics.Win.UltraWinEditors.UltraComboEditor

End Class
