<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFCtrlOptions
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Size")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("LastWriteTime")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Name")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFCtrlOptions))
        Dim UltraToolbar3 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MainToolBar")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("CtrlTool")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelAll")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelInverse")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelNothing")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelAll")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelInverse")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SelNothing")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("CtrlTool")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CtrlOptions")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SetOptions")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CtrlOptions")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SetOptions")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GrpSelectDir = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptIncludeSdir = New System.Windows.Forms.CheckBox()
        Me.BtnFolderPath = New Infragistics.Win.Misc.UltraButton()
        Me.LstFolderPath = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptFolderPathBiblio = New System.Windows.Forms.CheckBox()
        Me.LblFolderPath = New System.Windows.Forms.Label()
        Me.LvwFiles = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CFCtrlOptions_Fill_Panel = New System.Windows.Forms.Panel()
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._CFCtrlOptions_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._CFCtrlOptions_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._CFCtrlOptions_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.GrpSelectDir, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSelectDir.SuspendLayout()
        CType(Me.LstFolderPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LvwFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CFCtrlOptions_Fill_Panel.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.BtnAppliquer.Location = New System.Drawing.Point(3, 343)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(88, 28)
        Me.BtnAppliquer.TabIndex = 4
        Me.BtnAppliquer.Text = "Appliquer"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(551, 344)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(88, 28)
        Me.BtnOk.TabIndex = 3
        Me.BtnOk.Text = "Fermer"
        '
        'GrpSelectDir
        '
        Me.GrpSelectDir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpSelectDir.ContentAreaAppearance = Appearance1
        Me.GrpSelectDir.Controls.Add(Me.OptIncludeSdir)
        Me.GrpSelectDir.Controls.Add(Me.BtnFolderPath)
        Me.GrpSelectDir.Controls.Add(Me.LstFolderPath)
        Me.GrpSelectDir.Controls.Add(Me.OptFolderPathBiblio)
        Me.GrpSelectDir.Controls.Add(Me.LblFolderPath)
        Me.GrpSelectDir.Location = New System.Drawing.Point(3, 3)
        Me.GrpSelectDir.Name = "GrpSelectDir"
        Me.GrpSelectDir.Size = New System.Drawing.Size(638, 100)
        Me.GrpSelectDir.TabIndex = 5
        Me.GrpSelectDir.Text = "FolderPath à Explorer"
        Me.GrpSelectDir.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Standard
        '
        'OptIncludeSdir
        '
        Me.OptIncludeSdir.BackColor = System.Drawing.Color.Transparent
        Me.OptIncludeSdir.Checked = True
        Me.OptIncludeSdir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptIncludeSdir.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptIncludeSdir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptIncludeSdir.Location = New System.Drawing.Point(5, 42)
        Me.OptIncludeSdir.Name = "OptIncludeSdir"
        Me.OptIncludeSdir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptIncludeSdir.Size = New System.Drawing.Size(376, 21)
        Me.OptIncludeSdir.TabIndex = 4
        Me.OptIncludeSdir.TabStop = False
        Me.OptIncludeSdir.Text = "Inclure les sous-répertoires"
        Me.OptIncludeSdir.UseVisualStyleBackColor = False
        '
        'BtnFolderPath
        '
        Me.BtnFolderPath.AcceptsFocus = False
        Me.BtnFolderPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = My.Resources.Resources.open
        Me.BtnFolderPath.Appearance = Appearance2
        Me.BtnFolderPath.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.BtnFolderPath.Location = New System.Drawing.Point(603, 69)
        Me.BtnFolderPath.Name = "BtnFolderPath"
        Me.BtnFolderPath.Size = New System.Drawing.Size(26, 21)
        Me.BtnFolderPath.TabIndex = 3
        '
        'LstFolderPath
        '
        Me.LstFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstFolderPath.Location = New System.Drawing.Point(88, 69)
        Me.LstFolderPath.Name = "LstFolderPath"
        Me.LstFolderPath.Size = New System.Drawing.Size(509, 21)
        Me.LstFolderPath.TabIndex = 2
        '
        'OptFolderPathBiblio
        '
        Me.OptFolderPathBiblio.BackColor = System.Drawing.Color.Transparent
        Me.OptFolderPathBiblio.Checked = True
        Me.OptFolderPathBiblio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptFolderPathBiblio.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptFolderPathBiblio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptFolderPathBiblio.Location = New System.Drawing.Point(6, 21)
        Me.OptFolderPathBiblio.Name = "OptFolderPathBiblio"
        Me.OptFolderPathBiblio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptFolderPathBiblio.Size = New System.Drawing.Size(376, 21)
        Me.OptFolderPathBiblio.TabIndex = 0
        Me.OptFolderPathBiblio.TabStop = False
        Me.OptFolderPathBiblio.Text = "Rechercher à partir du FolderPath Bibliothèque"
        Me.OptFolderPathBiblio.UseVisualStyleBackColor = False
        '
        'LblFolderPath
        '
        Me.LblFolderPath.Location = New System.Drawing.Point(4, 72)
        Me.LblFolderPath.Name = "LblFolderPath"
        Me.LblFolderPath.Size = New System.Drawing.Size(78, 18)
        Me.LblFolderPath.TabIndex = 1
        Me.LblFolderPath.Text = "Dossier"
        Me.LblFolderPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LvwFiles
        '
        Me.LvwFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvwFiles.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.LvwFiles.Location = New System.Drawing.Point(3, 107)
        Me.LvwFiles.MainColumn.Key = "Dir"
        Me.LvwFiles.MainColumn.Text = "Dossier"
        Me.LvwFiles.MainColumn.VisiblePositionInDetailsView = 0
        Me.LvwFiles.MainColumn.Width = 250
        Me.LvwFiles.Name = "LvwFiles"
        Me.LvwFiles.Size = New System.Drawing.Size(638, 230)
        UltraListViewSubItemColumn1.Key = "Size"
        UltraListViewSubItemColumn1.Text = "Taille"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn1.Width = 75
        UltraListViewSubItemColumn2.Key = "LastWriteTime"
        UltraListViewSubItemColumn2.Text = "Date de Modification"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn3.Key = "Name"
        UltraListViewSubItemColumn3.Text = "Nom"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn3.Width = 190
        Me.LvwFiles.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3})
        Me.LvwFiles.TabIndex = 6
        Me.LvwFiles.Text = "LvwFiles"
        Me.LvwFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LvwFiles.ViewSettingsDetails.FullRowSelect = True
        Me.LvwFiles.ViewSettingsThumbnails.MaxLines = 3
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'CFCtrlOptions_Fill_Panel
        '
        Me.CFCtrlOptions_Fill_Panel.Controls.Add(Me.StatusBar)
        Me.CFCtrlOptions_Fill_Panel.Controls.Add(Me.GrpSelectDir)
        Me.CFCtrlOptions_Fill_Panel.Controls.Add(Me.LvwFiles)
        Me.CFCtrlOptions_Fill_Panel.Controls.Add(Me.BtnAppliquer)
        Me.CFCtrlOptions_Fill_Panel.Controls.Add(Me.BtnOk)
        Me.CFCtrlOptions_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CFCtrlOptions_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CFCtrlOptions_Fill_Panel.Location = New System.Drawing.Point(0, 26)
        Me.CFCtrlOptions_Fill_Panel.Name = "CFCtrlOptions_Fill_Panel"
        Me.CFCtrlOptions_Fill_Panel.Size = New System.Drawing.Size(642, 400)
        Me.CFCtrlOptions_Fill_Panel.TabIndex = 1
        '
        'StatusBar
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.StatusBar.Appearance = Appearance3
        Me.StatusBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.StatusBar.BorderStylePanel = Infragistics.Win.UIElementBorderStyle.None
        Me.StatusBar.Location = New System.Drawing.Point(0, 378)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.Key = "Status"
        UltraStatusPanel1.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.AutoStatusText
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1})
        Me.StatusBar.Size = New System.Drawing.Size(642, 22)
        Me.StatusBar.TabIndex = 7
        Me.StatusBar.Text = "StatusBar"
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Cursor")
        Me.ImageList1.Images.SetKeyName(1, "CheckNo")
        Me.ImageList1.Images.SetKeyName(2, "CheckBlack")
        Me.ImageList1.Images.SetKeyName(3, "CheckGreen")
        Me.ImageList1.Images.SetKeyName(4, "CheckRed")
        Me.ImageList1.Images.SetKeyName(5, "SelNothing")
        Me.ImageList1.Images.SetKeyName(6, "SelAll")
        Me.ImageList1.Images.SetKeyName(7, "SelInverse")
        Me.ImageList1.Images.SetKeyName(8, "Action")
        Me.ImageList1.Images.SetKeyName(9, "SetOptions")
        '
        'ToolBar
        '
        Me.ToolBar.DesignerFlags = 1
        Me.ToolBar.DockWithinContainer = Me
        Me.ToolBar.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.ToolBar.ImageListSmall = Me.ImageList1
        Me.ToolBar.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar3.DockedColumn = 0
        UltraToolbar3.DockedRow = 0
        UltraToolbar3.IsMainMenuBar = True
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar3.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, ButtonTool1, ButtonTool2, ButtonTool3})
        UltraToolbar3.Text = "ToolBar"
        Me.ToolBar.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar3})
        Appearance4.Image = "SelAll"
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool4.SharedPropsInternal.Caption = "SelAll"
        ButtonTool4.SharedPropsInternal.StatusText = "Sélectionner Tout"
        ButtonTool4.SharedPropsInternal.ToolTipText = "Sélectionner Tout"
        Appearance5.Image = "SelInverse"
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool5.SharedPropsInternal.Caption = "SelInverse"
        ButtonTool5.SharedPropsInternal.StatusText = "Inverse la Sélection"
        ButtonTool5.SharedPropsInternal.ToolTipText = "Inverse la Sélection"
        Appearance6.Image = "SelNothing"
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool6.SharedPropsInternal.Caption = "SelNothing"
        ButtonTool6.SharedPropsInternal.StatusText = "Tout Desélectionner"
        ButtonTool6.SharedPropsInternal.ToolTipText = "Tout Desélectionner"
        PopupMenuTool2.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.None
        Appearance7.Image = "Action"
        PopupMenuTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        PopupMenuTool2.SharedPropsInternal.Caption = "Action"
        PopupMenuTool2.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        PopupMenuTool2.SharedPropsInternal.ToolTipText = "Contrôle les Options"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8})
        Appearance8.Image = "SelNothing"
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool9.SharedPropsInternal.Caption = "Contrôle les options"
        ButtonTool9.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool9.SharedPropsInternal.StatusText = "Liste les Symboles sans options d'intertion"
        ButtonTool9.SharedPropsInternal.ToolTipText = "Liste les Symboles sans options d'intertion"
        Appearance9.Image = "SetOptions"
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance9
        ButtonTool10.SharedPropsInternal.Caption = "SetOptions"
        ButtonTool10.SharedPropsInternal.Enabled = False
        ButtonTool10.SharedPropsInternal.StatusText = "Ajoute les options d'insertion à la sélection"
        ButtonTool10.SharedPropsInternal.ToolTipText = "Ajoute les options d'insertion à la sélection"
        Me.ToolBar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, ButtonTool6, PopupMenuTool2, ButtonTool9, ButtonTool10})
        '
        '_CFCtrlOptions_Toolbars_Dock_Area_Left
        '
        Me._CFCtrlOptions_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._CFCtrlOptions_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._CFCtrlOptions_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._CFCtrlOptions_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CFCtrlOptions_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 26)
        Me._CFCtrlOptions_Toolbars_Dock_Area_Left.Name = "_CFCtrlOptions_Toolbars_Dock_Area_Left"
        Me._CFCtrlOptions_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 400)
        Me._CFCtrlOptions_Toolbars_Dock_Area_Left.ToolbarsManager = Me.ToolBar
        '
        '_CFCtrlOptions_Toolbars_Dock_Area_Right
        '
        Me._CFCtrlOptions_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._CFCtrlOptions_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._CFCtrlOptions_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._CFCtrlOptions_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CFCtrlOptions_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(642, 26)
        Me._CFCtrlOptions_Toolbars_Dock_Area_Right.Name = "_CFCtrlOptions_Toolbars_Dock_Area_Right"
        Me._CFCtrlOptions_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 400)
        Me._CFCtrlOptions_Toolbars_Dock_Area_Right.ToolbarsManager = Me.ToolBar
        '
        '_CFCtrlOptions_Toolbars_Dock_Area_Top
        '
        Me._CFCtrlOptions_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._CFCtrlOptions_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._CFCtrlOptions_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._CFCtrlOptions_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CFCtrlOptions_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._CFCtrlOptions_Toolbars_Dock_Area_Top.Name = "_CFCtrlOptions_Toolbars_Dock_Area_Top"
        Me._CFCtrlOptions_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(642, 26)
        Me._CFCtrlOptions_Toolbars_Dock_Area_Top.ToolbarsManager = Me.ToolBar
        '
        '_CFCtrlOptions_Toolbars_Dock_Area_Bottom
        '
        Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 426)
        Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom.Name = "_CFCtrlOptions_Toolbars_Dock_Area_Bottom"
        Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(642, 0)
        Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.ToolBar
        '
        'CFCtrlOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(642, 426)
        Me.Controls.Add(Me.CFCtrlOptions_Fill_Panel)
        Me.Controls.Add(Me._CFCtrlOptions_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._CFCtrlOptions_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._CFCtrlOptions_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._CFCtrlOptions_Toolbars_Dock_Area_Top)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(650, 450)
        Me.Name = "CFCtrlOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Contrôle les options d'insertion"
        CType(Me.GrpSelectDir, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSelectDir.ResumeLayout(False)
        Me.GrpSelectDir.PerformLayout()
        CType(Me.LstFolderPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LvwFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CFCtrlOptions_Fill_Panel.ResumeLayout(False)
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpSelectDir As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnFolderPath As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LstFolderPath As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents OptFolderPathBiblio As System.Windows.Forms.CheckBox
    Friend WithEvents LblFolderPath As System.Windows.Forms.Label
    Friend WithEvents LvwFiles As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Public WithEvents OptIncludeSdir As System.Windows.Forms.CheckBox
    Friend WithEvents CFCtrlOptions_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents _CFCtrlOptions_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _CFCtrlOptions_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _CFCtrlOptions_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _CFCtrlOptions_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ToolBar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager

End Class
