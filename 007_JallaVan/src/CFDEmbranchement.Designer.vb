Partial Class CFDEmbranchement
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFDEmbranchement))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur X3", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur X2", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Diamètre", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Diamètre 1", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Hauteur", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur X1", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Change l'angle du coude", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Angle du coude", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraGridBand13 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("mCsl_Cotes", -1)
        Dim UltraGridColumn106 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Catégorie")
        Dim UltraGridColumn107 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Materiel", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn108 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn109 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn110 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn111 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("d")
        Dim UltraGridColumn112 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("d1")
        Dim UltraGridColumn113 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("A")
        Dim UltraGridColumn114 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("X1")
        Dim UltraGridColumn115 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("X2")
        Dim UltraGridColumn116 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("X3")
        Dim UltraGridColumn117 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("H0")
        Dim UltraGridColumn118 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("h")
        Dim UltraGridColumn119 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("h1")
        Dim UltraGridColumn120 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("K1")
        Dim UltraGridColumn121 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("K2")
        Dim UltraGridColumn122 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("K3")
        Dim UltraGridColumn123 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("r")
        Dim UltraGridColumn124 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Angle")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpValeurs = New Infragistics.Win.Misc.UltraGroupBox
        Me.BtnSaveCotes = New Infragistics.Win.Misc.UltraButton
        Me.Lbl_X3 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnPickX3 = New Infragistics.Win.Misc.UltraButton
        Me.Lbl_X2 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnPickX2 = New Infragistics.Win.Misc.UltraButton
        Me.Lbl_X1 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnPickX1 = New Infragistics.Win.Misc.UltraButton
        Me.Lbl_H = New Infragistics.Win.Misc.UltraLabel
        Me.BtnPickH = New Infragistics.Win.Misc.UltraButton
        Me.Lbl_d1 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnPickd1 = New Infragistics.Win.Misc.UltraButton
        Me.Lbl_D = New Infragistics.Win.Misc.UltraLabel
        Me.ChpX3 = New GaldaNex.TextBoxPlus
        Me.ChpX2 = New GaldaNex.TextBoxPlus
        Me.BtnPickD = New Infragistics.Win.Misc.UltraButton
        Me.ChpDiamètre = New GaldaNex.TextBoxPlus
        Me.ChpDiamètre1 = New GaldaNex.TextBoxPlus
        Me.ChpHauteur = New GaldaNex.TextBoxPlus
        Me.ChpX1 = New GaldaNex.TextBoxPlus
        Me.Lbld = New Infragistics.Win.Misc.UltraLabel
        Me.Lbld1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblX2 = New Infragistics.Win.Misc.UltraLabel
        Me.LblError = New Infragistics.Win.Misc.UltraLabel
        Me.TrackBar = New Infragistics.Win.UltraWinEditors.UltraTrackBar
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpScaleAxe = New GaldaNex.TextBoxPlus
        Me.LblScaleAxe = New Infragistics.Win.Misc.UltraLabel
        Me.ChkBlock = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ChkMarques = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GrpAspect = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptSetAspect = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.GrpAngle = New Infragistics.Win.Misc.UltraGroupBox
        Me.LblAngle = New Infragistics.Win.Misc.UltraLabel
        Me.OptSetX2 = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.ChpAngle = New GaldaNex.TextBoxPlus
        Me.PictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.BindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BDsAcDatas = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_Cotes = New TelreNex.DsAcDatas
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BtnDefValues = New System.Windows.Forms.ToolStripButton
        Me.BtnSetValues = New System.Windows.Forms.ToolStripButton
        Me.GridCotes = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.CtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxSupprimer = New System.Windows.Forms.ToolStripMenuItem
        Me.daCotes = New TelreNex.DsAcDatasTableAdapters.mCsl_CotesTableAdapter
        Me.UltraStatusBar1 = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpValeurs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpValeurs.SuspendLayout()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptions.SuspendLayout()
        CType(Me.ChkBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkMarques, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpAspect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpAspect.SuspendLayout()
        CType(Me.OptSetAspect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpAngle.SuspendLayout()
        CType(Me.OptSetX2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.BindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator.SuspendLayout()
        CType(Me.BDsAcDatas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Cotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.CtxMenuStrip.SuspendLayout()
        CType(Me.UltraStatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpValeurs)
        Me.UltraTabPageControl1.Controls.Add(Me.Lbld)
        Me.UltraTabPageControl1.Controls.Add(Me.Lbld1)
        Me.UltraTabPageControl1.Controls.Add(Me.LblX2)
        Me.UltraTabPageControl1.Controls.Add(Me.LblError)
        Me.UltraTabPageControl1.Controls.Add(Me.TrackBar)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpOptions)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpAspect)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpAngle)
        Me.UltraTabPageControl1.Controls.Add(Me.PictureBox)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(624, 309)
        '
        'GrpValeurs
        '
        Me.GrpValeurs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpValeurs.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Rectangle3D
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpValeurs.ContentAreaAppearance = Appearance1
        Me.GrpValeurs.Controls.Add(Me.BtnSaveCotes)
        Me.GrpValeurs.Controls.Add(Me.Lbl_X3)
        Me.GrpValeurs.Controls.Add(Me.BtnPickX3)
        Me.GrpValeurs.Controls.Add(Me.Lbl_X2)
        Me.GrpValeurs.Controls.Add(Me.BtnPickX2)
        Me.GrpValeurs.Controls.Add(Me.Lbl_X1)
        Me.GrpValeurs.Controls.Add(Me.BtnPickX1)
        Me.GrpValeurs.Controls.Add(Me.Lbl_H)
        Me.GrpValeurs.Controls.Add(Me.BtnPickH)
        Me.GrpValeurs.Controls.Add(Me.Lbl_d1)
        Me.GrpValeurs.Controls.Add(Me.BtnPickd1)
        Me.GrpValeurs.Controls.Add(Me.Lbl_D)
        Me.GrpValeurs.Controls.Add(Me.ChpX3)
        Me.GrpValeurs.Controls.Add(Me.ChpX2)
        Me.GrpValeurs.Controls.Add(Me.BtnPickD)
        Me.GrpValeurs.Controls.Add(Me.ChpDiamètre)
        Me.GrpValeurs.Controls.Add(Me.ChpDiamètre1)
        Me.GrpValeurs.Controls.Add(Me.ChpHauteur)
        Me.GrpValeurs.Controls.Add(Me.ChpX1)
        Me.GrpValeurs.Location = New System.Drawing.Point(465, 5)
        Me.GrpValeurs.Name = "GrpValeurs"
        Me.GrpValeurs.Size = New System.Drawing.Size(154, 301)
        Me.GrpValeurs.TabIndex = 0
        Me.GrpValeurs.Text = "Saisie des valeurs"
        Me.GrpValeurs.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'BtnSaveCotes
        '
        Me.BtnSaveCotes.AcceptsFocus = False
        Me.BtnSaveCotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Me.BtnSaveCotes.Appearance = Appearance2
        Me.BtnSaveCotes.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnSaveCotes.Location = New System.Drawing.Point(7, 260)
        Me.BtnSaveCotes.Name = "BtnSaveCotes"
        Me.BtnSaveCotes.ShowOutline = False
        Me.BtnSaveCotes.Size = New System.Drawing.Size(140, 35)
        Me.BtnSaveCotes.TabIndex = 19
        Me.BtnSaveCotes.Text = "&Sauvegarde Cotes"
        Me.BtnSaveCotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_X3
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_X3.Appearance = Appearance3
        Me.Lbl_X3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_X3.Location = New System.Drawing.Point(10, 166)
        Me.Lbl_X3.Name = "Lbl_X3"
        Me.Lbl_X3.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_X3.TabIndex = 0
        Me.Lbl_X3.Text = "X3"
        '
        'BtnPickX3
        '
        Me.BtnPickX3.AcceptsFocus = False
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickX3.Appearance = Appearance4
        Me.BtnPickX3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPickX3.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickX3.Enabled = False
        Me.BtnPickX3.Location = New System.Drawing.Point(122, 163)
        Me.BtnPickX3.Name = "BtnPickX3"
        Me.BtnPickX3.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickX3.TabIndex = 2
        Me.BtnPickX3.TabStop = False
        Me.BtnPickX3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_X2
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_X2.Appearance = Appearance5
        Me.Lbl_X2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_X2.Location = New System.Drawing.Point(10, 138)
        Me.Lbl_X2.Name = "Lbl_X2"
        Me.Lbl_X2.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_X2.TabIndex = 15
        Me.Lbl_X2.Text = "X2"
        '
        'BtnPickX2
        '
        Me.BtnPickX2.AcceptsFocus = False
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance6.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickX2.Appearance = Appearance6
        Me.BtnPickX2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPickX2.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickX2.Location = New System.Drawing.Point(122, 136)
        Me.BtnPickX2.Name = "BtnPickX2"
        Me.BtnPickX2.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickX2.TabIndex = 17
        Me.BtnPickX2.TabStop = False
        Me.BtnPickX2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_X1
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_X1.Appearance = Appearance7
        Me.Lbl_X1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_X1.Location = New System.Drawing.Point(10, 110)
        Me.Lbl_X1.Name = "Lbl_X1"
        Me.Lbl_X1.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_X1.TabIndex = 12
        Me.Lbl_X1.Text = "X1"
        '
        'BtnPickX1
        '
        Me.BtnPickX1.AcceptsFocus = False
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance8.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickX1.Appearance = Appearance8
        Me.BtnPickX1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPickX1.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickX1.Enabled = False
        Me.BtnPickX1.Location = New System.Drawing.Point(122, 108)
        Me.BtnPickX1.Name = "BtnPickX1"
        Me.BtnPickX1.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickX1.TabIndex = 14
        Me.BtnPickX1.TabStop = False
        Me.BtnPickX1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_H
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_H.Appearance = Appearance9
        Me.Lbl_H.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_H.Location = New System.Drawing.Point(10, 82)
        Me.Lbl_H.Name = "Lbl_H"
        Me.Lbl_H.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_H.TabIndex = 9
        Me.Lbl_H.Text = "H"
        '
        'BtnPickH
        '
        Me.BtnPickH.AcceptsFocus = False
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance10.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickH.Appearance = Appearance10
        Me.BtnPickH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPickH.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickH.Enabled = False
        Me.BtnPickH.Location = New System.Drawing.Point(122, 80)
        Me.BtnPickH.Name = "BtnPickH"
        Me.BtnPickH.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickH.TabIndex = 11
        Me.BtnPickH.TabStop = False
        Me.BtnPickH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_d1
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_d1.Appearance = Appearance11
        Me.Lbl_d1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_d1.Location = New System.Drawing.Point(10, 54)
        Me.Lbl_d1.Name = "Lbl_d1"
        Me.Lbl_d1.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_d1.TabIndex = 6
        Me.Lbl_d1.Text = "d1"
        '
        'BtnPickd1
        '
        Me.BtnPickd1.AcceptsFocus = False
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance12.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickd1.Appearance = Appearance12
        Me.BtnPickd1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPickd1.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickd1.Location = New System.Drawing.Point(122, 52)
        Me.BtnPickd1.Name = "BtnPickd1"
        Me.BtnPickd1.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickd1.TabIndex = 8
        Me.BtnPickd1.TabStop = False
        Me.BtnPickd1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_D
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_D.Appearance = Appearance13
        Me.Lbl_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_D.Location = New System.Drawing.Point(10, 26)
        Me.Lbl_D.Name = "Lbl_D"
        Me.Lbl_D.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_D.TabIndex = 1
        Me.Lbl_D.Text = "D"
        '
        'ChpX3
        '
        Me.ChpX3.BackColor = System.Drawing.SystemColors.Window
        Me.ChpX3.CustomNumFormat = "{0:0.00}"
        Me.ChpX3.Enabled = False
        Me.ChpX3.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX3.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpX3.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpX3.Format = GaldaNex.TextBoxPlus.FormatType.Cust
        Me.ChpX3.Location = New System.Drawing.Point(47, 166)
        Me.ChpX3.Name = "ChpX3"
        Me.ChpX3.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX3.Size = New System.Drawing.Size(69, 20)
        Me.ChpX3.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX3.TabIndex = 1
        Me.ChpX3.Text = "90.00"
        Me.ChpX3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX3.TextHold = "90.00"
        UltraToolTipInfo1.ToolTipText = "Valeur X3"
        UltraToolTipInfo1.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpX3, UltraToolTipInfo1)
        Me.ChpX3.Value = CType(90.0R, Object)
        '
        'ChpX2
        '
        Me.ChpX2.BackColor = System.Drawing.SystemColors.Window
        Me.ChpX2.CustomNumFormat = "{0:0.00}"
        Me.ChpX2.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX2.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpX2.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpX2.Format = GaldaNex.TextBoxPlus.FormatType.Cust
        Me.ChpX2.Location = New System.Drawing.Point(47, 138)
        Me.ChpX2.Name = "ChpX2"
        Me.ChpX2.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX2.Size = New System.Drawing.Size(69, 20)
        Me.ChpX2.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX2.TabIndex = 16
        Me.ChpX2.Text = "100.00"
        Me.ChpX2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX2.TextHold = "100.00"
        UltraToolTipInfo4.ToolTipText = "Valeur X2"
        UltraToolTipInfo4.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpX2, UltraToolTipInfo4)
        Me.ChpX2.Value = CType(100.0R, Object)
        '
        'BtnPickD
        '
        Me.BtnPickD.AcceptsFocus = False
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickD.Appearance = Appearance15
        Me.BtnPickD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPickD.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickD.Location = New System.Drawing.Point(122, 24)
        Me.BtnPickD.Name = "BtnPickD"
        Me.BtnPickD.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickD.TabIndex = 5
        Me.BtnPickD.TabStop = False
        Me.BtnPickD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpDiamètre
        '
        Me.ChpDiamètre.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDiamètre.CustomNumFormat = "{0:0.00}"
        Me.ChpDiamètre.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.Format = GaldaNex.TextBoxPlus.FormatType.Cust
        Me.ChpDiamètre.Location = New System.Drawing.Point(47, 26)
        Me.ChpDiamètre.Name = "ChpDiamètre"
        Me.ChpDiamètre.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.Size = New System.Drawing.Size(69, 20)
        Me.ChpDiamètre.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre.TabIndex = 3
        Me.ChpDiamètre.Text = "50.00"
        Me.ChpDiamètre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDiamètre.TextHold = "50.00"
        UltraToolTipInfo5.ToolTipText = "Diamètre"
        UltraToolTipInfo5.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDiamètre, UltraToolTipInfo5)
        Me.ChpDiamètre.Value = CType(50.0R, Object)
        '
        'ChpDiamètre1
        '
        Me.ChpDiamètre1.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDiamètre1.CustomNumFormat = "{0:0.00}"
        Me.ChpDiamètre1.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.Format = GaldaNex.TextBoxPlus.FormatType.Cust
        Me.ChpDiamètre1.Location = New System.Drawing.Point(47, 54)
        Me.ChpDiamètre1.Name = "ChpDiamètre1"
        Me.ChpDiamètre1.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.Size = New System.Drawing.Size(69, 20)
        Me.ChpDiamètre1.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre1.TabIndex = 7
        Me.ChpDiamètre1.Text = "90.00"
        Me.ChpDiamètre1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDiamètre1.TextHold = "90.00"
        UltraToolTipInfo6.ToolTipText = "Diamètre 1"
        UltraToolTipInfo6.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDiamètre1, UltraToolTipInfo6)
        Me.ChpDiamètre1.Value = CType(90.0R, Object)
        '
        'ChpHauteur
        '
        Me.ChpHauteur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpHauteur.CustomNumFormat = "{0:0.00}"
        Me.ChpHauteur.Enabled = False
        Me.ChpHauteur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpHauteur.Format = GaldaNex.TextBoxPlus.FormatType.Cust
        Me.ChpHauteur.Location = New System.Drawing.Point(47, 82)
        Me.ChpHauteur.Name = "ChpHauteur"
        Me.ChpHauteur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.Size = New System.Drawing.Size(69, 20)
        Me.ChpHauteur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpHauteur.TabIndex = 10
        Me.ChpHauteur.Text = "50.00"
        Me.ChpHauteur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpHauteur.TextHold = "50.00"
        UltraToolTipInfo7.ToolTipText = "Hauteur"
        UltraToolTipInfo7.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpHauteur, UltraToolTipInfo7)
        Me.ChpHauteur.Value = CType(50.0R, Object)
        '
        'ChpX1
        '
        Me.ChpX1.BackColor = System.Drawing.SystemColors.Window
        Me.ChpX1.CustomNumFormat = "{0:0.00}"
        Me.ChpX1.Enabled = False
        Me.ChpX1.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX1.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpX1.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpX1.Format = GaldaNex.TextBoxPlus.FormatType.Cust
        Me.ChpX1.Location = New System.Drawing.Point(47, 110)
        Me.ChpX1.Name = "ChpX1"
        Me.ChpX1.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX1.Size = New System.Drawing.Size(69, 20)
        Me.ChpX1.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX1.TabIndex = 13
        Me.ChpX1.Text = "90.00"
        Me.ChpX1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX1.TextHold = "90.00"
        UltraToolTipInfo8.ToolTipText = "Valeur X1"
        UltraToolTipInfo8.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpX1, UltraToolTipInfo8)
        Me.ChpX1.Value = CType(90.0R, Object)
        '
        'Lbld
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextVAlignAsString = "Middle"
        Me.Lbld.Appearance = Appearance16
        Me.Lbld.AutoSize = True
        Me.Lbld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbld.Location = New System.Drawing.Point(10, 12)
        Me.Lbld.Name = "Lbld"
        Me.Lbld.Size = New System.Drawing.Size(13, 15)
        Me.Lbld.TabIndex = 1
        Me.Lbld.Text = "D"
        '
        'Lbld1
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.TextHAlignAsString = "Center"
        Appearance17.TextVAlignAsString = "Middle"
        Me.Lbld1.Appearance = Appearance17
        Me.Lbld1.AutoSize = True
        Me.Lbld1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbld1.Location = New System.Drawing.Point(10, 34)
        Me.Lbld1.Name = "Lbld1"
        Me.Lbld1.Size = New System.Drawing.Size(16, 13)
        Me.Lbld1.TabIndex = 2
        Me.Lbld1.Text = "d1"
        '
        'LblX2
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.TextHAlignAsString = "Center"
        Appearance18.TextVAlignAsString = "Middle"
        Me.LblX2.Appearance = Appearance18
        Me.LblX2.AutoSize = True
        Me.LblX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblX2.Location = New System.Drawing.Point(10, 95)
        Me.LblX2.Name = "LblX2"
        Me.LblX2.Size = New System.Drawing.Size(20, 15)
        Me.LblX2.TabIndex = 5
        Me.LblX2.Text = "X2"
        '
        'LblError
        '
        Me.LblError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Appearance19.ForeColor = System.Drawing.Color.Red
        Appearance19.TextHAlignAsString = "Center"
        Appearance19.TextVAlignAsString = "Middle"
        Me.LblError.Appearance = Appearance19
        Me.LblError.Font = New System.Drawing.Font("Arial Black", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.Location = New System.Drawing.Point(10, 275)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(295, 25)
        Me.LblError.TabIndex = 7
        Me.LblError.Text = "Erreur Côtes"
        Me.LblError.Visible = False
        '
        'TrackBar
        '
        Me.TrackBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance20.BackColor2 = System.Drawing.Color.Gray
        Me.TrackBar.Appearance = Appearance20
        Me.TrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TrackBar.LargeChange = 50
        Me.TrackBar.Location = New System.Drawing.Point(306, 5)
        Me.TrackBar.MaxValue = 450
        Me.TrackBar.MinValue = -450
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar.Size = New System.Drawing.Size(22, 301)
        Me.TrackBar.SmallChange = 10
        Me.TrackBar.TabIndex = 9
        UltraToolTipInfo2.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo2.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo2.ToolTipText = "Change l'angle du coude"
        UltraToolTipInfo2.ToolTipTextFormatted = "Change l'angle du coude"
        UltraToolTipInfo2.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.TrackBar, UltraToolTipInfo2)
        Me.TrackBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.TrackBar.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.WindowsXP
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.ContentAreaAppearance = Appearance21
        Me.GrpOptions.Controls.Add(Me.ChpScaleAxe)
        Me.GrpOptions.Controls.Add(Me.LblScaleAxe)
        Me.GrpOptions.Controls.Add(Me.ChkBlock)
        Me.GrpOptions.Controls.Add(Me.ChkMarques)
        Me.GrpOptions.Location = New System.Drawing.Point(329, 210)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(130, 96)
        Me.GrpOptions.TabIndex = 12
        Me.GrpOptions.Text = "Autres Options"
        Me.GrpOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ChpScaleAxe
        '
        Me.ChpScaleAxe.BackColor = System.Drawing.SystemColors.Window
        Me.ChpScaleAxe.CustomNumFormat = ""
        Me.ChpScaleAxe.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.FormatNumType = GaldaNex.TextBoxPlus.NumType.Any
        Me.ChpScaleAxe.Location = New System.Drawing.Point(70, 70)
        Me.ChpScaleAxe.Name = "ChpScaleAxe"
        Me.ChpScaleAxe.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.Size = New System.Drawing.Size(55, 20)
        Me.ChpScaleAxe.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpScaleAxe.TabIndex = 0
        Me.ChpScaleAxe.Text = "1"
        Me.ChpScaleAxe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpScaleAxe.TextHold = "1"
        Me.ChpScaleAxe.Value = "1"
        '
        'LblScaleAxe
        '
        Appearance22.TextVAlignAsString = "Middle"
        Me.LblScaleAxe.Appearance = Appearance22
        Me.LblScaleAxe.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblScaleAxe.Location = New System.Drawing.Point(4, 70)
        Me.LblScaleAxe.Name = "LblScaleAxe"
        Me.LblScaleAxe.Size = New System.Drawing.Size(64, 20)
        Me.LblScaleAxe.TabIndex = 3
        Me.LblScaleAxe.Text = "Echelle Axe"
        '
        'ChkBlock
        '
        Me.ChkBlock.BackColor = System.Drawing.Color.Transparent
        Me.ChkBlock.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkBlock.Location = New System.Drawing.Point(4, 41)
        Me.ChkBlock.Name = "ChkBlock"
        Me.ChkBlock.Size = New System.Drawing.Size(118, 23)
        Me.ChkBlock.TabIndex = 2
        Me.ChkBlock.TabStop = False
        Me.ChkBlock.Text = "Convertir en Bloc"
        '
        'ChkMarques
        '
        Me.ChkMarques.BackColor = System.Drawing.Color.Transparent
        Me.ChkMarques.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkMarques.Location = New System.Drawing.Point(5, 21)
        Me.ChkMarques.Name = "ChkMarques"
        Me.ChkMarques.Size = New System.Drawing.Size(118, 23)
        Me.ChkMarques.TabIndex = 0
        Me.ChkMarques.TabStop = False
        Me.ChkMarques.Text = "Marques"
        '
        'GrpAspect
        '
        Me.GrpAspect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.Transparent
        Me.GrpAspect.ContentAreaAppearance = Appearance23
        Me.GrpAspect.Controls.Add(Me.OptSetAspect)
        Me.GrpAspect.Location = New System.Drawing.Point(329, 139)
        Me.GrpAspect.Name = "GrpAspect"
        Me.GrpAspect.Size = New System.Drawing.Size(130, 65)
        Me.GrpAspect.TabIndex = 11
        Me.GrpAspect.Text = "Aspect"
        Me.GrpAspect.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptSetAspect
        '
        Me.OptSetAspect.BackColor = System.Drawing.Color.Transparent
        Me.OptSetAspect.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSetAspect.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptSetAspect.CheckedIndex = 0
        Me.OptSetAspect.ItemOrigin = New System.Drawing.Point(5, 0)
        ValueListItem1.DataValue = CType(0, Short)
        ValueListItem1.DisplayText = "Ouvert"
        ValueListItem2.DataValue = CType(1, Short)
        ValueListItem2.DisplayText = "Fermer"
        Me.OptSetAspect.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.OptSetAspect.ItemSpacingVertical = 5
        Me.OptSetAspect.Location = New System.Drawing.Point(0, 21)
        Me.OptSetAspect.Name = "OptSetAspect"
        Me.OptSetAspect.Size = New System.Drawing.Size(122, 47)
        Me.OptSetAspect.TabIndex = 0
        Me.OptSetAspect.TabStop = False
        Me.OptSetAspect.Text = "Ouvert"
        '
        'GrpAngle
        '
        Me.GrpAngle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Me.GrpAngle.ContentAreaAppearance = Appearance24
        Me.GrpAngle.Controls.Add(Me.LblAngle)
        Me.GrpAngle.Controls.Add(Me.OptSetX2)
        Me.GrpAngle.Controls.Add(Me.ChpAngle)
        Me.GrpAngle.Location = New System.Drawing.Point(329, 5)
        Me.GrpAngle.Name = "GrpAngle"
        Me.GrpAngle.Size = New System.Drawing.Size(130, 130)
        Me.GrpAngle.TabIndex = 10
        Me.GrpAngle.Text = "Angle"
        Me.GrpAngle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'LblAngle
        '
        Appearance25.BackColor = System.Drawing.Color.Transparent
        Appearance25.TextHAlignAsString = "Left"
        Appearance25.TextVAlignAsString = "Middle"
        Me.LblAngle.Appearance = Appearance25
        Me.LblAngle.Location = New System.Drawing.Point(5, 22)
        Me.LblAngle.Name = "LblAngle"
        Me.LblAngle.Size = New System.Drawing.Size(57, 19)
        Me.LblAngle.TabIndex = 1
        Me.LblAngle.Text = "Angle >"
        '
        'OptSetX2
        '
        Me.OptSetX2.BackColor = System.Drawing.Color.Transparent
        Me.OptSetX2.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSetX2.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptSetX2.CheckedIndex = 0
        Me.OptSetX2.ItemOrigin = New System.Drawing.Point(5, 0)
        ValueListItem3.DataValue = CType(0, Short)
        ValueListItem3.DisplayText = "X2 / Angle >"
        ValueListItem4.DataValue = CType(1, Short)
        ValueListItem4.DisplayText = "X2 / Angle > = 0"
        Me.OptSetX2.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4})
        Me.OptSetX2.ItemSpacingVertical = 5
        Me.OptSetX2.Location = New System.Drawing.Point(5, 46)
        Me.OptSetX2.Name = "OptSetX2"
        Me.OptSetX2.Size = New System.Drawing.Size(118, 75)
        Me.OptSetX2.TabIndex = 1
        Me.OptSetX2.TabStop = False
        Me.OptSetX2.Text = "X2 / Angle >"
        '
        'ChpAngle
        '
        Me.ChpAngle.BackColor = System.Drawing.SystemColors.Window
        Me.ChpAngle.CustomNumFormat = "{0:0.00}"
        Me.ChpAngle.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpAngle.Format = GaldaNex.TextBoxPlus.FormatType.Cust
        Me.ChpAngle.Location = New System.Drawing.Point(68, 21)
        Me.ChpAngle.Name = "ChpAngle"
        Me.ChpAngle.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.Size = New System.Drawing.Size(55, 20)
        Me.ChpAngle.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpAngle.TabIndex = 2
        Me.ChpAngle.Text = "90.00"
        Me.ChpAngle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpAngle.TextHold = "90.00"
        UltraToolTipInfo3.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo3.ToolTipText = "Angle du coude"
        UltraToolTipInfo3.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpAngle, UltraToolTipInfo3)
        Me.ChpAngle.Value = CType(90.0R, Object)
        '
        'PictureBox
        '
        Me.PictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox.BackColor = System.Drawing.Color.White
        Me.PictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.PictureBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Me.PictureBox.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.ScaleImage = Infragistics.Win.ScaleImage.Never
        Me.PictureBox.Size = New System.Drawing.Size(300, 300)
        Me.PictureBox.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.BindingNavigator)
        Me.UltraTabPageControl2.Controls.Add(Me.GridCotes)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(624, 309)
        '
        'BindingNavigator
        '
        Me.BindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.BindingNavigator.BindingSource = Me.BDsAcDatas
        Me.BindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.BindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.BindingNavigatorSaveItem, Me.ToolStripSeparator2, Me.BtnDefValues, Me.BtnSetValues})
        Me.BindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator.Name = "BindingNavigator"
        Me.BindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator.Size = New System.Drawing.Size(624, 25)
        Me.BindingNavigator.TabIndex = 1
        Me.BindingNavigator.Text = "BindingNavigator"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Enabled = False
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Ajouter nouveau"
        '
        'BDsAcDatas
        '
        Me.BDsAcDatas.DataMember = "mCsl_Cotes"
        Me.BDsAcDatas.DataSource = Me.Ds_Cotes
        '
        'Ds_Cotes
        '
        Me.Ds_Cotes.DataSetName = "DsGraphics"
        Me.Ds_Cotes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(37, 22)
        Me.BindingNavigatorCountItem.Text = "de {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Nombre total d'éléments"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Supprimer"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Placer en premier"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Déplacer vers le haut"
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
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Déplacer vers le bas"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Placer en dernier"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorSaveItem
        '
        Me.BindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorSaveItem.Enabled = False
        Me.BindingNavigatorSaveItem.Image = CType(resources.GetObject("BindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorSaveItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorSaveItem.Name = "BindingNavigatorSaveItem"
        Me.BindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorSaveItem.Text = "&Enregistrer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BtnDefValues
        '
        Me.BtnDefValues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnDefValues.Image = CType(resources.GetObject("BtnDefValues.Image"), System.Drawing.Image)
        Me.BtnDefValues.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnDefValues.Name = "BtnDefValues"
        Me.BtnDefValues.Size = New System.Drawing.Size(23, 22)
        Me.BtnDefValues.Text = "Valeurs par défaut"
        Me.BtnDefValues.ToolTipText = "Elément sélectionné par défaut"
        '
        'BtnSetValues
        '
        Me.BtnSetValues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnSetValues.Image = CType(resources.GetObject("BtnSetValues.Image"), System.Drawing.Image)
        Me.BtnSetValues.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnSetValues.Name = "BtnSetValues"
        Me.BtnSetValues.Size = New System.Drawing.Size(23, 22)
        Me.BtnSetValues.Text = "SetValues"
        Me.BtnSetValues.ToolTipText = "Importe les valeurs"
        '
        'GridCotes
        '
        Me.GridCotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridCotes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn106.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn106.Header.Editor = Nothing
        UltraGridColumn106.Header.VisiblePosition = 0
        UltraGridColumn106.Hidden = True
        UltraGridColumn107.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn107.Header.Editor = Nothing
        UltraGridColumn107.Header.VisiblePosition = 1
        UltraGridColumn108.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn108.Header.Editor = Nothing
        UltraGridColumn108.Header.VisiblePosition = 2
        UltraGridColumn109.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn109.Header.Editor = Nothing
        UltraGridColumn109.Header.VisiblePosition = 3
        UltraGridColumn110.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn110.Header.Editor = Nothing
        UltraGridColumn110.Header.VisiblePosition = 4
        UltraGridColumn111.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn111.Header.Caption = "Diamètre"
        UltraGridColumn111.Header.Editor = Nothing
        UltraGridColumn111.Header.VisiblePosition = 6
        UltraGridColumn112.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn112.Header.Editor = Nothing
        UltraGridColumn112.Header.VisiblePosition = 7
        UltraGridColumn112.Hidden = True
        UltraGridColumn113.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn113.Header.Editor = Nothing
        UltraGridColumn113.Header.VisiblePosition = 8
        UltraGridColumn113.Hidden = True
        UltraGridColumn114.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn114.Header.Editor = Nothing
        UltraGridColumn114.Header.VisiblePosition = 9
        UltraGridColumn114.Hidden = True
        UltraGridColumn115.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn115.Header.Editor = Nothing
        UltraGridColumn115.Header.VisiblePosition = 10
        UltraGridColumn115.Hidden = True
        UltraGridColumn116.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn116.Header.Editor = Nothing
        UltraGridColumn116.Header.VisiblePosition = 11
        UltraGridColumn116.Hidden = True
        UltraGridColumn117.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn117.Header.Editor = Nothing
        UltraGridColumn117.Header.VisiblePosition = 12
        UltraGridColumn117.Hidden = True
        UltraGridColumn118.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn118.Header.Editor = Nothing
        UltraGridColumn118.Header.VisiblePosition = 13
        UltraGridColumn118.Hidden = True
        UltraGridColumn119.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn119.Header.Editor = Nothing
        UltraGridColumn119.Header.VisiblePosition = 14
        UltraGridColumn119.Hidden = True
        UltraGridColumn120.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn120.Header.Editor = Nothing
        UltraGridColumn120.Header.VisiblePosition = 15
        UltraGridColumn120.Hidden = True
        UltraGridColumn121.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn121.Header.Editor = Nothing
        UltraGridColumn121.Header.VisiblePosition = 16
        UltraGridColumn121.Hidden = True
        UltraGridColumn122.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn122.Header.Editor = Nothing
        UltraGridColumn122.Header.VisiblePosition = 17
        UltraGridColumn122.Hidden = True
        UltraGridColumn123.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn123.Header.Caption = "Rayon"
        UltraGridColumn123.Header.Editor = Nothing
        UltraGridColumn123.Header.VisiblePosition = 5
        UltraGridColumn124.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn124.Header.Editor = Nothing
        UltraGridColumn124.Header.VisiblePosition = 18
        UltraGridBand13.Columns.AddRange(New Object() {UltraGridColumn106, UltraGridColumn107, UltraGridColumn108, UltraGridColumn109, UltraGridColumn110, UltraGridColumn111, UltraGridColumn112, UltraGridColumn113, UltraGridColumn114, UltraGridColumn115, UltraGridColumn116, UltraGridColumn117, UltraGridColumn118, UltraGridColumn119, UltraGridColumn120, UltraGridColumn121, UltraGridColumn122, UltraGridColumn123, UltraGridColumn124})
        Me.GridCotes.DisplayLayout.BandsSerializer.Add(UltraGridBand13)
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridCotes.DisplayLayout.CaptionAppearance = Appearance26
        Me.GridCotes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridCotes.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
        Me.GridCotes.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.GridCotes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridCotes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.GridCotes.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.GridCotes.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridCotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCotes.Location = New System.Drawing.Point(5, 28)
        Me.GridCotes.Name = "GridCotes"
        Me.GridCotes.RowUpdateCancelAction = Infragistics.Win.UltraWinGrid.RowUpdateCancelAction.RetainDataAndActivation
        Me.GridCotes.Size = New System.Drawing.Size(616, 278)
        Me.GridCotes.TabIndex = 0
        Me.GridCotes.Text = "Liste de Cotes"
        Me.GridCotes.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Location = New System.Drawing.Point(5, 5)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(628, 335)
        Me.Tab.TabIndex = 3
        UltraTab1.Key = "Coude"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Embranchement"
        UltraTab2.Key = "Values"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Tableau de Cotes"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(624, 309)
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(533, 346)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 35)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAppliquer.Location = New System.Drawing.Point(427, 346)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(100, 35)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "A&ppliquer"
        Me.BtnAppliquer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 346)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(100, 35)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'CtxMenuStrip
        '
        Me.CtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxActualise, Me.ToolStripSeparator1, Me.CtxSupprimer})
        Me.CtxMenuStrip.Name = "CtxMenuStrip"
        Me.CtxMenuStrip.Size = New System.Drawing.Size(130, 54)
        '
        'CtxActualise
        '
        Me.CtxActualise.Image = CType(resources.GetObject("CtxActualise.Image"), System.Drawing.Image)
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Size = New System.Drawing.Size(129, 22)
        Me.CtxActualise.Text = "Actualise"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(126, 6)
        '
        'CtxSupprimer
        '
        Me.CtxSupprimer.Image = CType(resources.GetObject("CtxSupprimer.Image"), System.Drawing.Image)
        Me.CtxSupprimer.Name = "CtxSupprimer"
        Me.CtxSupprimer.Size = New System.Drawing.Size(129, 22)
        Me.CtxSupprimer.Text = "Supprimer"
        '
        'daCotes
        '
        Me.daCotes.ClearBeforeFill = True
        '
        'UltraStatusBar1
        '
        Me.UltraStatusBar1.Location = New System.Drawing.Point(0, 387)
        Me.UltraStatusBar1.Name = "UltraStatusBar1"
        Me.UltraStatusBar1.Size = New System.Drawing.Size(637, 23)
        Me.UltraStatusBar1.TabIndex = 4
        Me.UltraStatusBar1.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'CFDEmbranchement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(637, 410)
        Me.Controls.Add(Me.UltraStatusBar1)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 750)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(645, 437)
        Me.Name = "CFDEmbranchement"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Construction d'un Embranchement"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.GrpValeurs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpValeurs.ResumeLayout(False)
        Me.GrpValeurs.PerformLayout()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptions.ResumeLayout(False)
        Me.GrpOptions.PerformLayout()
        CType(Me.ChkBlock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkMarques, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpAspect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAspect.ResumeLayout(False)
        CType(Me.OptSetAspect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpAngle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAngle.ResumeLayout(False)
        Me.GrpAngle.PerformLayout()
        CType(Me.OptSetX2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.BindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator.ResumeLayout(False)
        Me.BindingNavigator.PerformLayout()
        CType(Me.BDsAcDatas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Cotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.CtxMenuStrip.ResumeLayout(False)
        CType(Me.UltraStatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
