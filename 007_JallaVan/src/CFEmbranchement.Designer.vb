Partial Class CFEmbranchement
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFEmbranchement))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur X3", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur X2", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Diamètre", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Diamètre 1", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Hauteur", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur X1", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Change l'angle du coude", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Angle du coude", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("mCsl_Cotes", -1)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Catégorie")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Materiel", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("d")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("d1")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("A")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("X1")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("X2")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("X3")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("H0")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("h")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("h1")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("K1")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("K2")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("K3")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("r")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Angle")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Me.LblX3 = New Infragistics.Win.Misc.UltraLabel
        Me.LblX1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblH = New Infragistics.Win.Misc.UltraLabel
        Me.LblD = New Infragistics.Win.Misc.UltraLabel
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
        Me.OptSetAngle = New Infragistics.Win.UltraWinEditors.UltraOptionSet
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
        CType(Me.OptSetAngle, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.UltraTabPageControl1.Controls.Add(Me.LblX3)
        Me.UltraTabPageControl1.Controls.Add(Me.LblX1)
        Me.UltraTabPageControl1.Controls.Add(Me.LblH)
        Me.UltraTabPageControl1.Controls.Add(Me.LblD)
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
        Me.GrpValeurs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpValeurs.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.HeaderBottom
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.GrpValeurs.ContentAreaAppearance = Appearance3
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
        Me.GrpValeurs.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'BtnSaveCotes
        '
        Me.BtnSaveCotes.AcceptsFocus = False
        Me.BtnSaveCotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Me.BtnSaveCotes.Appearance = Appearance2
        Me.BtnSaveCotes.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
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
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_X3.Appearance = Appearance4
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
        Appearance5.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance5.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickX3.Appearance = Appearance5
        Me.BtnPickX3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnPickX3.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickX3.Location = New System.Drawing.Point(122, 163)
        Me.BtnPickX3.Name = "BtnPickX3"
        Me.BtnPickX3.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickX3.TabIndex = 2
        Me.BtnPickX3.TabStop = False
        Me.BtnPickX3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_X2
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_X2.Appearance = Appearance7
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
        Appearance6.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickX2.Appearance = Appearance6
        Me.BtnPickX2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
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
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_X1.Appearance = Appearance9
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
        Appearance8.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickX1.Appearance = Appearance8
        Me.BtnPickX1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnPickX1.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickX1.Location = New System.Drawing.Point(122, 108)
        Me.BtnPickX1.Name = "BtnPickX1"
        Me.BtnPickX1.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickX1.TabIndex = 14
        Me.BtnPickX1.TabStop = False
        Me.BtnPickX1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_H
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_H.Appearance = Appearance10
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
        Appearance13.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance13.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickH.Appearance = Appearance13
        Me.BtnPickH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnPickH.DialogResult = System.Windows.Forms.DialogResult.Retry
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
        Appearance12.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickd1.Appearance = Appearance12
        Me.BtnPickd1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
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
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_D.Appearance = Appearance15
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
        Me.ChpX3.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX3.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpX3.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpX3.Format = GaldaNex.TextBoxPlus.FormatType.DecimalNumber
        Me.ChpX3.Location = New System.Drawing.Point(47, 166)
        Me.ChpX3.Name = "ChpX3"
        Me.ChpX3.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX3.Size = New System.Drawing.Size(69, 20)
        Me.ChpX3.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX3.TabIndex = 1
        Me.ChpX3.Text = "90.00"
        Me.ChpX3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX3.TextHold = "90.00"
        UltraToolTipInfo13.ToolTipText = "Valeur X3"
        UltraToolTipInfo13.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpX3, UltraToolTipInfo13)
        Me.ChpX3.Value = 90.0R
        '
        'ChpX2
        '
        Me.ChpX2.BackColor = System.Drawing.SystemColors.Window
        Me.ChpX2.CustomNumFormat = "{0:0.00}"
        Me.ChpX2.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX2.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpX2.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpX2.Format = GaldaNex.TextBoxPlus.FormatType.DecimalNumber
        Me.ChpX2.Location = New System.Drawing.Point(47, 138)
        Me.ChpX2.Name = "ChpX2"
        Me.ChpX2.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX2.Size = New System.Drawing.Size(69, 20)
        Me.ChpX2.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX2.TabIndex = 16
        Me.ChpX2.Text = "100.00"
        Me.ChpX2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX2.TextHold = "100.00"
        UltraToolTipInfo12.ToolTipText = "Valeur X2"
        UltraToolTipInfo12.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpX2, UltraToolTipInfo12)
        Me.ChpX2.Value = 100.0R
        '
        'BtnPickD
        '
        Me.BtnPickD.AcceptsFocus = False
        Appearance14.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance14.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickD.Appearance = Appearance14
        Me.BtnPickD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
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
        Me.ChpDiamètre.Format = GaldaNex.TextBoxPlus.FormatType.DecimalNumber
        Me.ChpDiamètre.Location = New System.Drawing.Point(47, 26)
        Me.ChpDiamètre.Name = "ChpDiamètre"
        Me.ChpDiamètre.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.Size = New System.Drawing.Size(69, 20)
        Me.ChpDiamètre.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre.TabIndex = 3
        Me.ChpDiamètre.Text = "50.00"
        Me.ChpDiamètre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDiamètre.TextHold = "50.00"
        UltraToolTipInfo10.ToolTipText = "Diamètre"
        UltraToolTipInfo10.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDiamètre, UltraToolTipInfo10)
        Me.ChpDiamètre.Value = 50.0R
        '
        'ChpDiamètre1
        '
        Me.ChpDiamètre1.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDiamètre1.CustomNumFormat = "{0:0.00}"
        Me.ChpDiamètre1.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.Format = GaldaNex.TextBoxPlus.FormatType.DecimalNumber
        Me.ChpDiamètre1.Location = New System.Drawing.Point(47, 54)
        Me.ChpDiamètre1.Name = "ChpDiamètre1"
        Me.ChpDiamètre1.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.Size = New System.Drawing.Size(69, 20)
        Me.ChpDiamètre1.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre1.TabIndex = 7
        Me.ChpDiamètre1.Text = "90.00"
        Me.ChpDiamètre1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDiamètre1.TextHold = "90.00"
        UltraToolTipInfo11.ToolTipText = "Diamètre 1"
        UltraToolTipInfo11.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDiamètre1, UltraToolTipInfo11)
        Me.ChpDiamètre1.Value = 90.0R
        '
        'ChpHauteur
        '
        Me.ChpHauteur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpHauteur.CustomNumFormat = "{0:0.00}"
        Me.ChpHauteur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpHauteur.Format = GaldaNex.TextBoxPlus.FormatType.DecimalNumber
        Me.ChpHauteur.Location = New System.Drawing.Point(47, 82)
        Me.ChpHauteur.Name = "ChpHauteur"
        Me.ChpHauteur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpHauteur.Size = New System.Drawing.Size(69, 20)
        Me.ChpHauteur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpHauteur.TabIndex = 10
        Me.ChpHauteur.Text = "50.00"
        Me.ChpHauteur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpHauteur.TextHold = "50.00"
        UltraToolTipInfo8.ToolTipText = "Hauteur"
        UltraToolTipInfo8.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpHauteur, UltraToolTipInfo8)
        Me.ChpHauteur.Value = 50.0R
        '
        'ChpX1
        '
        Me.ChpX1.BackColor = System.Drawing.SystemColors.Window
        Me.ChpX1.CustomNumFormat = "{0:0.00}"
        Me.ChpX1.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX1.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpX1.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpX1.Format = GaldaNex.TextBoxPlus.FormatType.DecimalNumber
        Me.ChpX1.Location = New System.Drawing.Point(47, 110)
        Me.ChpX1.Name = "ChpX1"
        Me.ChpX1.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX1.Size = New System.Drawing.Size(69, 20)
        Me.ChpX1.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX1.TabIndex = 13
        Me.ChpX1.Text = "90.00"
        Me.ChpX1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX1.TextHold = "90.00"
        UltraToolTipInfo9.ToolTipText = "Valeur X1"
        UltraToolTipInfo9.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpX1, UltraToolTipInfo9)
        Me.ChpX1.Value = 90.0R
        '
        'LblX3
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.TextHAlignAsString = "Center"
        Appearance22.TextVAlignAsString = "Middle"
        Me.LblX3.Appearance = Appearance22
        Me.LblX3.AutoSize = True
        Me.LblX3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblX3.Location = New System.Drawing.Point(10, 114)
        Me.LblX3.Name = "LblX3"
        Me.LblX3.Size = New System.Drawing.Size(20, 15)
        Me.LblX3.TabIndex = 6
        Me.LblX3.Text = "X3"
        '
        'LblX1
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.TextHAlignAsString = "Center"
        Appearance19.TextVAlignAsString = "Middle"
        Me.LblX1.Appearance = Appearance19
        Me.LblX1.AutoSize = True
        Me.LblX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblX1.Location = New System.Drawing.Point(10, 74)
        Me.LblX1.Name = "LblX1"
        Me.LblX1.Size = New System.Drawing.Size(20, 15)
        Me.LblX1.TabIndex = 4
        Me.LblX1.Text = "X1"
        '
        'LblH
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.TextHAlignAsString = "Center"
        Appearance20.TextVAlignAsString = "Middle"
        Me.LblH.Appearance = Appearance20
        Me.LblH.AutoSize = True
        Me.LblH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblH.Location = New System.Drawing.Point(10, 53)
        Me.LblH.Name = "LblH"
        Me.LblH.Size = New System.Drawing.Size(13, 15)
        Me.LblH.TabIndex = 3
        Me.LblH.Text = "H"
        '
        'LblD
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.TextHAlignAsString = "Center"
        Appearance18.TextVAlignAsString = "Middle"
        Me.LblD.Appearance = Appearance18
        Me.LblD.AutoSize = True
        Me.LblD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblD.Location = New System.Drawing.Point(10, 12)
        Me.LblD.Name = "LblD"
        Me.LblD.Size = New System.Drawing.Size(13, 15)
        Me.LblD.TabIndex = 1
        Me.LblD.Text = "D"
        '
        'Lbld1
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.TextHAlignAsString = "Center"
        Appearance23.TextVAlignAsString = "Middle"
        Me.Lbld1.Appearance = Appearance23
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
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.TextHAlignAsString = "Center"
        Appearance17.TextVAlignAsString = "Middle"
        Me.LblX2.Appearance = Appearance17
        Me.LblX2.AutoSize = True
        Me.LblX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblX2.Location = New System.Drawing.Point(10, 95)
        Me.LblX2.Name = "LblX2"
        Me.LblX2.Size = New System.Drawing.Size(17, 13)
        Me.LblX2.TabIndex = 5
        Me.LblX2.Text = "X2"
        '
        'LblError
        '
        Me.LblError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.ForeColor = System.Drawing.Color.Red
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextVAlignAsString = "Middle"
        Me.LblError.Appearance = Appearance16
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
        Me.TrackBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance21.BackColor2 = System.Drawing.Color.Gray
        Me.TrackBar.Appearance = Appearance21
        Me.TrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TrackBar.LargeChange = 50
        Me.TrackBar.Location = New System.Drawing.Point(306, 5)
        Me.TrackBar.MaxValue = 450
        Me.TrackBar.MinValue = -450
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar.Size = New System.Drawing.Size(22, 301)
        Me.TrackBar.SmallChange = 5
        Me.TrackBar.TabIndex = 9
        UltraToolTipInfo15.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo15.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo15.ToolTipText = "Change l'angle du coude"
        UltraToolTipInfo15.ToolTipTextFormatted = "Change l'angle du coude"
        UltraToolTipInfo15.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.TrackBar, UltraToolTipInfo15)
        Me.TrackBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.TrackBar.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Office2003
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.ContentAreaAppearance = Appearance29
        Me.GrpOptions.Controls.Add(Me.ChpScaleAxe)
        Me.GrpOptions.Controls.Add(Me.LblScaleAxe)
        Me.GrpOptions.Controls.Add(Me.ChkBlock)
        Me.GrpOptions.Controls.Add(Me.ChkMarques)
        Me.GrpOptions.Location = New System.Drawing.Point(329, 210)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(130, 96)
        Me.GrpOptions.TabIndex = 12
        Me.GrpOptions.Text = "Autres Options"
        Me.GrpOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpScaleAxe
        '
        Me.ChpScaleAxe.BackColor = System.Drawing.SystemColors.Window
        Me.ChpScaleAxe.CustomNumFormat = ""
        Me.ChpScaleAxe.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.FormatNumType = GaldaNex.TextBoxPlus.NumType.NONnuméric
        Me.ChpScaleAxe.Location = New System.Drawing.Point(70, 69)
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
        Appearance26.TextVAlignAsString = "Middle"
        Me.LblScaleAxe.Appearance = Appearance26
        Me.LblScaleAxe.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblScaleAxe.Location = New System.Drawing.Point(5, 70)
        Me.LblScaleAxe.Name = "LblScaleAxe"
        Me.LblScaleAxe.Size = New System.Drawing.Size(64, 20)
        Me.LblScaleAxe.TabIndex = 3
        Me.LblScaleAxe.Text = "Echelle Axe"
        '
        'ChkBlock
        '
        Me.ChkBlock.BackColor = System.Drawing.Color.Transparent
        Me.ChkBlock.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkBlock.Location = New System.Drawing.Point(5, 40)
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
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Me.GrpAspect.ContentAreaAppearance = Appearance28
        Me.GrpAspect.Controls.Add(Me.OptSetAspect)
        Me.GrpAspect.Location = New System.Drawing.Point(329, 139)
        Me.GrpAspect.Name = "GrpAspect"
        Me.GrpAspect.Size = New System.Drawing.Size(130, 65)
        Me.GrpAspect.TabIndex = 11
        Me.GrpAspect.Text = "Aspect"
        Me.GrpAspect.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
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
        Me.OptSetAspect.Size = New System.Drawing.Size(122, 40)
        Me.OptSetAspect.TabIndex = 0
        Me.OptSetAspect.TabStop = False
        Me.OptSetAspect.Text = "Ouvert"
        '
        'GrpAngle
        '
        Me.GrpAngle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Me.GrpAngle.ContentAreaAppearance = Appearance31
        Me.GrpAngle.Controls.Add(Me.LblAngle)
        Me.GrpAngle.Controls.Add(Me.OptSetAngle)
        Me.GrpAngle.Controls.Add(Me.ChpAngle)
        Me.GrpAngle.Location = New System.Drawing.Point(329, 5)
        Me.GrpAngle.Name = "GrpAngle"
        Me.GrpAngle.Size = New System.Drawing.Size(130, 130)
        Me.GrpAngle.TabIndex = 10
        Me.GrpAngle.Text = "Angle"
        Me.GrpAngle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LblAngle
        '
        Appearance30.BackColor = System.Drawing.Color.Transparent
        Appearance30.TextHAlignAsString = "Left"
        Appearance30.TextVAlignAsString = "Middle"
        Me.LblAngle.Appearance = Appearance30
        Me.LblAngle.Location = New System.Drawing.Point(5, 22)
        Me.LblAngle.Name = "LblAngle"
        Me.LblAngle.Size = New System.Drawing.Size(57, 19)
        Me.LblAngle.TabIndex = 1
        Me.LblAngle.Text = "Angle >"
        '
        'OptSetAngle
        '
        Me.OptSetAngle.BackColor = System.Drawing.Color.Transparent
        Me.OptSetAngle.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSetAngle.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptSetAngle.CheckedIndex = 0
        Me.OptSetAngle.ItemOrigin = New System.Drawing.Point(5, 0)
        ValueListItem3.DataValue = CType(0, Short)
        ValueListItem3.DisplayText = "Valeur"
        ValueListItem4.DataValue = CType(1, Short)
        ValueListItem4.DisplayText = "45°"
        ValueListItem5.DataValue = CType(2, Short)
        ValueListItem5.DisplayText = "0°"
        ValueListItem6.DataValue = CType(3, Short)
        ValueListItem6.DisplayText = "-45°"
        Me.OptSetAngle.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6})
        Me.OptSetAngle.ItemSpacingVertical = 5
        Me.OptSetAngle.Location = New System.Drawing.Point(5, 47)
        Me.OptSetAngle.Name = "OptSetAngle"
        Me.OptSetAngle.Size = New System.Drawing.Size(118, 77)
        Me.OptSetAngle.TabIndex = 1
        Me.OptSetAngle.TabStop = False
        Me.OptSetAngle.Text = "Valeur"
        '
        'ChpAngle
        '
        Me.ChpAngle.BackColor = System.Drawing.SystemColors.Window
        Me.ChpAngle.CustomNumFormat = "{0:0.00}"
        Me.ChpAngle.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpAngle.Format = GaldaNex.TextBoxPlus.FormatType.DecimalNumber
        Me.ChpAngle.Location = New System.Drawing.Point(68, 21)
        Me.ChpAngle.Name = "ChpAngle"
        Me.ChpAngle.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.Size = New System.Drawing.Size(55, 20)
        Me.ChpAngle.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpAngle.TabIndex = 2
        Me.ChpAngle.Text = "90.00"
        Me.ChpAngle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpAngle.TextHold = "90.00"
        UltraToolTipInfo14.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo14.ToolTipText = "Angle du coude"
        UltraToolTipInfo14.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpAngle, UltraToolTipInfo14)
        Me.ChpAngle.Value = 90.0R
        '
        'PictureBox
        '
        Me.PictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Left)  _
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
        Me.GridCotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Left)  _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridCotes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.Header.Editor = Nothing
        UltraGridColumn22.Header.VisiblePosition = 0
        UltraGridColumn22.Hidden = True
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.Header.Editor = Nothing
        UltraGridColumn24.Header.VisiblePosition = 1
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.Header.Editor = Nothing
        UltraGridColumn25.Header.VisiblePosition = 2
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.Editor = Nothing
        UltraGridColumn1.Header.VisiblePosition = 3
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.Editor = Nothing
        UltraGridColumn2.Header.VisiblePosition = 4
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.Caption = "Diamètre"
        UltraGridColumn3.Header.Editor = Nothing
        UltraGridColumn3.Header.VisiblePosition = 6
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.Editor = Nothing
        UltraGridColumn4.Header.VisiblePosition = 7
        UltraGridColumn4.Hidden = True
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.Editor = Nothing
        UltraGridColumn5.Header.VisiblePosition = 8
        UltraGridColumn5.Hidden = True
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.Editor = Nothing
        UltraGridColumn6.Header.VisiblePosition = 9
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.Header.Editor = Nothing
        UltraGridColumn7.Header.VisiblePosition = 10
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.Editor = Nothing
        UltraGridColumn8.Header.VisiblePosition = 11
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.Header.Editor = Nothing
        UltraGridColumn9.Header.VisiblePosition = 12
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.Header.Editor = Nothing
        UltraGridColumn10.Header.VisiblePosition = 13
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.Editor = Nothing
        UltraGridColumn11.Header.VisiblePosition = 14
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.Header.Editor = Nothing
        UltraGridColumn12.Header.VisiblePosition = 15
        UltraGridColumn12.Hidden = True
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.Header.Editor = Nothing
        UltraGridColumn13.Header.VisiblePosition = 16
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.Editor = Nothing
        UltraGridColumn14.Header.VisiblePosition = 17
        UltraGridColumn14.Hidden = True
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.Header.Caption = "Rayon"
        UltraGridColumn21.Header.Editor = Nothing
        UltraGridColumn21.Header.VisiblePosition = 5
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.Editor = Nothing
        UltraGridColumn15.Header.VisiblePosition = 18
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn22, UltraGridColumn24, UltraGridColumn25, UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn21, UltraGridColumn15})
        Me.GridCotes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridCotes.DisplayLayout.CaptionAppearance = Appearance27
        Me.GridCotes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridCotes.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
        Me.GridCotes.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.GridCotes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridCotes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Me.GridCotes.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.AppearancesOnly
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
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Left)  _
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
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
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
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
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
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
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
        Me.UltraStatusBar1.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Standard
        '
        'CFEmbranchement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(637, 410)
        Me.Controls.Add(Me.UltraStatusBar1)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 750)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(645, 437)
        Me.Name = "CFEmbranchement"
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
        CType(Me.OptSetAngle, System.ComponentModel.ISupportInitialize).EndInit()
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
