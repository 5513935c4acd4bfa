Partial Class CFReduction
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFReduction))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur h1", Infragistics.Win.ToolTipImage.Default, "Action :", Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Diamètre", Infragistics.Win.ToolTipImage.Default, "Action :", Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Diamètre 1", Infragistics.Win.ToolTipImage.Default, "Action :", Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("H0", Infragistics.Win.ToolTipImage.Default, "Action :", Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeur h1", Infragistics.Win.ToolTipImage.Default, "Action :", Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Change l'angle du coude", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Angle du coude", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.Default)
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("mCsl_Cotes", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Catégorie")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Materiel", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("d")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("d1")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("A")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("h1")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("h")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblH0 = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpValeurs = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnSaveCotes = New Infragistics.Win.Misc.UltraButton()
        Me.Lbl_h = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnPickh = New Infragistics.Win.Misc.UltraButton()
        Me.Chph = New GaldaNex.TextBoxPlus()
        Me.Lbl_h1 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnPickh1 = New Infragistics.Win.Misc.UltraButton()
        Me.Lbl_HO = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnPickH0 = New Infragistics.Win.Misc.UltraButton()
        Me.Lbl_d1 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnPickd1 = New Infragistics.Win.Misc.UltraButton()
        Me.Lbl_D = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnPickD = New Infragistics.Win.Misc.UltraButton()
        Me.ChpDiamètre = New GaldaNex.TextBoxPlus()
        Me.ChpDiamètre1 = New GaldaNex.TextBoxPlus()
        Me.ChpH0 = New GaldaNex.TextBoxPlus()
        Me.Chph1 = New GaldaNex.TextBoxPlus()
        Me.LblA = New Infragistics.Win.Misc.UltraLabel()
        Me.Lblh1 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblD = New Infragistics.Win.Misc.UltraLabel()
        Me.Lbld1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Lblh = New Infragistics.Win.Misc.UltraLabel()
        Me.LblError = New Infragistics.Win.Misc.UltraLabel()
        Me.TrackBar = New Infragistics.Win.UltraWinEditors.UltraTrackBar()
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpScaleAxe = New GaldaNex.TextBoxPlus()
        Me.LblScaleAxe = New Infragistics.Win.Misc.UltraLabel()
        Me.ChkBlock = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkMarques = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpAspect = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptSetAspect = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.GrpAngle = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Lbl_A = New Infragistics.Win.Misc.UltraLabel()
        Me.OptSetA = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.ChpA = New GaldaNex.TextBoxPlus()
        Me.PictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BDsAcDatas = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_Cotes = New TelreNex.DsAcDatas()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnDefValues = New System.Windows.Forms.ToolStripButton()
        Me.BtnSetValues = New System.Windows.Forms.ToolStripButton()
        Me.GridCotes = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.CtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxSupprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.daCotes = New TelreNex.DsAcDatasTableAdapters.mCsl_CotesTableAdapter()
        Me.UltraStatusBar1 = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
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
        CType(Me.OptSetA, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.UltraTabPageControl1.Controls.Add(Me.LblH0)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpValeurs)
        Me.UltraTabPageControl1.Controls.Add(Me.LblA)
        Me.UltraTabPageControl1.Controls.Add(Me.Lblh1)
        Me.UltraTabPageControl1.Controls.Add(Me.LblD)
        Me.UltraTabPageControl1.Controls.Add(Me.Lbld1)
        Me.UltraTabPageControl1.Controls.Add(Me.Lblh)
        Me.UltraTabPageControl1.Controls.Add(Me.LblError)
        Me.UltraTabPageControl1.Controls.Add(Me.TrackBar)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpOptions)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpAspect)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpAngle)
        Me.UltraTabPageControl1.Controls.Add(Me.PictureBox)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(626, 309)
        '
        'LblH0
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblH0.Appearance = Appearance1
        Me.LblH0.AutoSize = True
        Me.LblH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblH0.Location = New System.Drawing.Point(10, 53)
        Me.LblH0.Name = "LblH0"
        Me.LblH0.Size = New System.Drawing.Size(13, 15)
        Me.LblH0.TabIndex = 13
        Me.LblH0.Text = "H"
        '
        'GrpValeurs
        '
        Me.GrpValeurs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpValeurs.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedShadow
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpValeurs.ContentAreaAppearance = Appearance2
        Me.GrpValeurs.Controls.Add(Me.BtnSaveCotes)
        Me.GrpValeurs.Controls.Add(Me.Lbl_h)
        Me.GrpValeurs.Controls.Add(Me.BtnPickh)
        Me.GrpValeurs.Controls.Add(Me.Chph)
        Me.GrpValeurs.Controls.Add(Me.Lbl_h1)
        Me.GrpValeurs.Controls.Add(Me.BtnPickh1)
        Me.GrpValeurs.Controls.Add(Me.Lbl_HO)
        Me.GrpValeurs.Controls.Add(Me.BtnPickH0)
        Me.GrpValeurs.Controls.Add(Me.Lbl_d1)
        Me.GrpValeurs.Controls.Add(Me.BtnPickd1)
        Me.GrpValeurs.Controls.Add(Me.Lbl_D)
        Me.GrpValeurs.Controls.Add(Me.BtnPickD)
        Me.GrpValeurs.Controls.Add(Me.ChpDiamètre)
        Me.GrpValeurs.Controls.Add(Me.ChpDiamètre1)
        Me.GrpValeurs.Controls.Add(Me.ChpH0)
        Me.GrpValeurs.Controls.Add(Me.Chph1)
        Me.GrpValeurs.Location = New System.Drawing.Point(467, 5)
        Me.GrpValeurs.Name = "GrpValeurs"
        Me.GrpValeurs.Size = New System.Drawing.Size(154, 301)
        Me.GrpValeurs.TabIndex = 0
        Me.GrpValeurs.Text = "Saisie des valeurs"
        Me.GrpValeurs.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2010
        '
        'BtnSaveCotes
        '
        Me.BtnSaveCotes.AcceptsFocus = False
        Me.BtnSaveCotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = resources.GetObject("Appearance3.Image")
        Me.BtnSaveCotes.Appearance = Appearance3
        Me.BtnSaveCotes.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnSaveCotes.Location = New System.Drawing.Point(7, 259)
        Me.BtnSaveCotes.Name = "BtnSaveCotes"
        Me.BtnSaveCotes.ShowOutline = False
        Me.BtnSaveCotes.Size = New System.Drawing.Size(140, 35)
        Me.BtnSaveCotes.TabIndex = 18
        Me.BtnSaveCotes.Text = "&Sauvegarde Cotes"
        Me.BtnSaveCotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_h
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_h.Appearance = Appearance5
        Me.Lbl_h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_h.Location = New System.Drawing.Point(10, 111)
        Me.Lbl_h.Name = "Lbl_h"
        Me.Lbl_h.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_h.TabIndex = 15
        Me.Lbl_h.Text = "h"
        '
        'BtnPickh
        '
        Me.BtnPickh.AcceptsFocus = False
        Appearance6.Image = resources.GetObject("Appearance5.Image")
        Appearance6.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickh.Appearance = Appearance6
        Me.BtnPickh.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPickh.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickh.Location = New System.Drawing.Point(122, 109)
        Me.BtnPickh.Name = "BtnPickh"
        Me.BtnPickh.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickh.TabIndex = 17
        Me.BtnPickh.TabStop = False
        Me.BtnPickh.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Chph
        '
        Me.Chph.BackColor = System.Drawing.SystemColors.Window
        Me.Chph.CustomNumFormat = "{0:0.00}"
        Me.Chph.EnabledBackColor = System.Drawing.Color.Empty
        Me.Chph.EnterBackColor = System.Drawing.Color.Empty
        Me.Chph.EnterForeColor = System.Drawing.Color.Empty
        Me.Chph.Format = GaldaNex.TextBoxPlus.FormatType.NumberFormat
        Me.Chph.FormatNumType = GaldaNex.TextBoxPlus.NumType.[Single]
        Me.Chph.Location = New System.Drawing.Point(47, 111)
        Me.Chph.Name = "Chph"
        Me.Chph.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.Chph.Size = New System.Drawing.Size(69, 20)
        Me.Chph.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.Chph.TabIndex = 16
        Me.Chph.Text = "90.00"
        Me.Chph.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Chph.TextHold = "90.00"
        UltraToolTipInfo14.ToolTipText = "Valeur h1"
        UltraToolTipInfo14.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.Chph, UltraToolTipInfo14)
        Me.Chph.Value = 90.0R
        '
        'Lbl_h1
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_h1.Appearance = Appearance7
        Me.Lbl_h1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_h1.Location = New System.Drawing.Point(10, 140)
        Me.Lbl_h1.Name = "Lbl_h1"
        Me.Lbl_h1.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_h1.TabIndex = 12
        Me.Lbl_h1.Text = "h1"
        '
        'BtnPickh1
        '
        Me.BtnPickh1.AcceptsFocus = False
        Appearance8.Image = resources.GetObject("Appearance8.Image")
        Appearance8.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickh1.Appearance = Appearance8
        Me.BtnPickh1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPickh1.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickh1.Location = New System.Drawing.Point(122, 138)
        Me.BtnPickh1.Name = "BtnPickh1"
        Me.BtnPickh1.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickh1.TabIndex = 14
        Me.BtnPickh1.TabStop = False
        Me.BtnPickh1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_HO
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_HO.Appearance = Appearance10
        Me.Lbl_HO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_HO.Location = New System.Drawing.Point(10, 82)
        Me.Lbl_HO.Name = "Lbl_HO"
        Me.Lbl_HO.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_HO.TabIndex = 9
        Me.Lbl_HO.Text = "H"
        '
        'BtnPickH0
        '
        Me.BtnPickH0.AcceptsFocus = False
        Appearance11.Image = resources.GetObject("Appearance10.Image")
        Appearance11.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickH0.Appearance = Appearance11
        Me.BtnPickH0.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPickH0.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickH0.Location = New System.Drawing.Point(122, 80)
        Me.BtnPickH0.Name = "BtnPickH0"
        Me.BtnPickH0.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickH0.TabIndex = 11
        Me.BtnPickH0.TabStop = False
        Me.BtnPickH0.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_d1
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_d1.Appearance = Appearance13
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
        Appearance12.Image = resources.GetObject("Appearance12.Image")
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
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_D.Appearance = Appearance16
        Me.Lbl_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_D.Location = New System.Drawing.Point(10, 26)
        Me.Lbl_D.Name = "Lbl_D"
        Me.Lbl_D.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_D.TabIndex = 1
        Me.Lbl_D.Text = "D"
        '
        'BtnPickD
        '
        Me.BtnPickD.AcceptsFocus = False
        Appearance15.Image = resources.GetObject("Appearance14.Image")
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
        Me.ChpDiamètre.Format = GaldaNex.TextBoxPlus.FormatType.NumberFormat
        Me.ChpDiamètre.FormatNumType = GaldaNex.TextBoxPlus.NumType.[Single]
        Me.ChpDiamètre.Location = New System.Drawing.Point(47, 26)
        Me.ChpDiamètre.Name = "ChpDiamètre"
        Me.ChpDiamètre.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.Size = New System.Drawing.Size(69, 20)
        Me.ChpDiamètre.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre.TabIndex = 3
        Me.ChpDiamètre.Text = "50.00"
        Me.ChpDiamètre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDiamètre.TextHold = "50.00"
        UltraToolTipInfo4.ToolTipText = "Diamètre"
        UltraToolTipInfo4.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDiamètre, UltraToolTipInfo4)
        Me.ChpDiamètre.Value = 50.0R
        '
        'ChpDiamètre1
        '
        Me.ChpDiamètre1.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDiamètre1.CustomNumFormat = "{0:0.00}"
        Me.ChpDiamètre1.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.Format = GaldaNex.TextBoxPlus.FormatType.NumberFormat
        Me.ChpDiamètre1.FormatNumType = GaldaNex.TextBoxPlus.NumType.[Single]
        Me.ChpDiamètre1.Location = New System.Drawing.Point(47, 54)
        Me.ChpDiamètre1.Name = "ChpDiamètre1"
        Me.ChpDiamètre1.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre1.Size = New System.Drawing.Size(69, 20)
        Me.ChpDiamètre1.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre1.TabIndex = 7
        Me.ChpDiamètre1.Text = "90.00"
        Me.ChpDiamètre1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDiamètre1.TextHold = "90.00"
        UltraToolTipInfo7.ToolTipText = "Diamètre 1"
        UltraToolTipInfo7.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDiamètre1, UltraToolTipInfo7)
        Me.ChpDiamètre1.Value = 90.0R
        '
        'ChpH0
        '
        Me.ChpH0.BackColor = System.Drawing.SystemColors.Window
        Me.ChpH0.CustomNumFormat = "{0:0.00}"
        Me.ChpH0.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpH0.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpH0.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpH0.Format = GaldaNex.TextBoxPlus.FormatType.NumberFormat
        Me.ChpH0.FormatNumType = GaldaNex.TextBoxPlus.NumType.[Single]
        Me.ChpH0.Location = New System.Drawing.Point(47, 82)
        Me.ChpH0.Name = "ChpH0"
        Me.ChpH0.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpH0.Size = New System.Drawing.Size(69, 20)
        Me.ChpH0.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpH0.TabIndex = 10
        Me.ChpH0.Text = "50.00"
        Me.ChpH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpH0.TextHold = "50.00"
        UltraToolTipInfo9.ToolTipText = "H0"
        UltraToolTipInfo9.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpH0, UltraToolTipInfo9)
        Me.ChpH0.Value = 50.0R
        '
        'Chph1
        '
        Me.Chph1.BackColor = System.Drawing.SystemColors.Window
        Me.Chph1.CustomNumFormat = "{0:0.00}"
        Me.Chph1.EnabledBackColor = System.Drawing.Color.Empty
        Me.Chph1.EnterBackColor = System.Drawing.Color.Empty
        Me.Chph1.EnterForeColor = System.Drawing.Color.Empty
        Me.Chph1.Format = GaldaNex.TextBoxPlus.FormatType.NumberFormat
        Me.Chph1.FormatNumType = GaldaNex.TextBoxPlus.NumType.[Single]
        Me.Chph1.Location = New System.Drawing.Point(47, 140)
        Me.Chph1.Name = "Chph1"
        Me.Chph1.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.Chph1.Size = New System.Drawing.Size(69, 20)
        Me.Chph1.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.Chph1.TabIndex = 13
        Me.Chph1.Text = "90.00"
        Me.Chph1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Chph1.TextHold = "90.00"
        UltraToolTipInfo15.ToolTipText = "Valeur h1"
        UltraToolTipInfo15.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.Chph1, UltraToolTipInfo15)
        Me.Chph1.Value = 90.0R
        '
        'LblA
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.TextHAlignAsString = "Center"
        Appearance17.TextVAlignAsString = "Middle"
        Me.LblA.Appearance = Appearance17
        Me.LblA.AutoSize = True
        Me.LblA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblA.Location = New System.Drawing.Point(10, 114)
        Me.LblA.Name = "LblA"
        Me.LblA.Size = New System.Drawing.Size(13, 15)
        Me.LblA.TabIndex = 6
        Me.LblA.Text = "A"
        '
        'Lblh1
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.TextHAlignAsString = "Center"
        Appearance18.TextVAlignAsString = "Middle"
        Me.Lblh1.Appearance = Appearance18
        Me.Lblh1.AutoSize = True
        Me.Lblh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblh1.Location = New System.Drawing.Point(10, 74)
        Me.Lblh1.Name = "Lblh1"
        Me.Lblh1.Size = New System.Drawing.Size(18, 15)
        Me.Lblh1.TabIndex = 4
        Me.Lblh1.Text = "h1"
        '
        'LblD
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.TextHAlignAsString = "Center"
        Appearance21.TextVAlignAsString = "Middle"
        Me.LblD.Appearance = Appearance21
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
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.TextHAlignAsString = "Center"
        Appearance22.TextVAlignAsString = "Middle"
        Me.Lbld1.Appearance = Appearance22
        Me.Lbld1.AutoSize = True
        Me.Lbld1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbld1.Location = New System.Drawing.Point(10, 34)
        Me.Lbld1.Name = "Lbld1"
        Me.Lbld1.Size = New System.Drawing.Size(18, 15)
        Me.Lbld1.TabIndex = 2
        Me.Lbld1.Text = "d1"
        '
        'Lblh
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.TextHAlignAsString = "Center"
        Appearance25.TextVAlignAsString = "Middle"
        Me.Lblh.Appearance = Appearance25
        Me.Lblh.AutoSize = True
        Me.Lblh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblh.Location = New System.Drawing.Point(10, 95)
        Me.Lblh.Name = "Lblh"
        Me.Lblh.Size = New System.Drawing.Size(11, 15)
        Me.Lblh.TabIndex = 5
        Me.Lblh.Text = "h"
        '
        'LblError
        '
        Me.LblError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.Transparent
        Appearance26.ForeColor = System.Drawing.Color.Red
        Appearance26.TextHAlignAsString = "Center"
        Appearance26.TextVAlignAsString = "Middle"
        Me.LblError.Appearance = Appearance26
        Me.LblError.Font = New System.Drawing.Font("Arial Black", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.Location = New System.Drawing.Point(10, 275)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(297, 25)
        Me.LblError.TabIndex = 7
        Me.LblError.Text = "Erreur Côtes"
        Me.LblError.Visible = False
        '
        'TrackBar
        '
        Me.TrackBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.Gray
        Me.TrackBar.Appearance = Appearance27
        Me.TrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TrackBar.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TrackBar.Location = New System.Drawing.Point(308, 5)
        Me.TrackBar.MaxValue = 110
        Me.TrackBar.MinValue = -110
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar.Size = New System.Drawing.Size(22, 301)
        Me.TrackBar.TabIndex = 9
        UltraToolTipInfo3.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo3.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo3.ToolTipText = "Change l'angle du coude"
        UltraToolTipInfo3.ToolTipTextFormatted = "Change l'angle du coude"
        UltraToolTipInfo3.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.TrackBar, UltraToolTipInfo3)
        Me.TrackBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.TrackBar.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Office2007
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.ContentAreaAppearance = Appearance29
        Me.GrpOptions.Controls.Add(Me.ChpScaleAxe)
        Me.GrpOptions.Controls.Add(Me.LblScaleAxe)
        Me.GrpOptions.Controls.Add(Me.ChkBlock)
        Me.GrpOptions.Controls.Add(Me.ChkMarques)
        Me.GrpOptions.Location = New System.Drawing.Point(331, 210)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(130, 96)
        Me.GrpOptions.TabIndex = 12
        Me.GrpOptions.Text = "Autres Options"
        Me.GrpOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2010
        '
        'ChpScaleAxe
        '
        Me.ChpScaleAxe.BackColor = System.Drawing.SystemColors.Window
        Me.ChpScaleAxe.CustomNumFormat = ""
        Me.ChpScaleAxe.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.FormatNumType = GaldaNex.TextBoxPlus.NumType.Simple
        Me.ChpScaleAxe.Location = New System.Drawing.Point(68, 70)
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
        Appearance31.TextVAlignAsString = "Middle"
        Me.LblScaleAxe.Appearance = Appearance31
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
        Me.ChkBlock.Location = New System.Drawing.Point(5, 41)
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
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Me.GrpAspect.ContentAreaAppearance = Appearance34
        Me.GrpAspect.Controls.Add(Me.OptSetAspect)
        Me.GrpAspect.Location = New System.Drawing.Point(331, 139)
        Me.GrpAspect.Name = "GrpAspect"
        Me.GrpAspect.Size = New System.Drawing.Size(130, 65)
        Me.GrpAspect.TabIndex = 11
        Me.GrpAspect.Text = "Aspect"
        Me.GrpAspect.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2010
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
        Me.OptSetAspect.Size = New System.Drawing.Size(122, 42)
        Me.OptSetAspect.TabIndex = 0
        Me.OptSetAspect.TabStop = False
        Me.OptSetAspect.Text = "Ouvert"
        '
        'GrpAngle
        '
        Me.GrpAngle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.Color.Transparent
        Me.GrpAngle.ContentAreaAppearance = Appearance35
        Me.GrpAngle.Controls.Add(Me.Lbl_A)
        Me.GrpAngle.Controls.Add(Me.OptSetA)
        Me.GrpAngle.Controls.Add(Me.ChpA)
        Me.GrpAngle.Location = New System.Drawing.Point(331, 5)
        Me.GrpAngle.Name = "GrpAngle"
        Me.GrpAngle.Size = New System.Drawing.Size(130, 130)
        Me.GrpAngle.TabIndex = 10
        Me.GrpAngle.Text = "Angle"
        Me.GrpAngle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2010
        '
        'Lbl_A
        '
        Appearance36.BackColor = System.Drawing.Color.Transparent
        Appearance36.TextHAlignAsString = "Left"
        Appearance36.TextVAlignAsString = "Middle"
        Me.Lbl_A.Appearance = Appearance36
        Me.Lbl_A.Location = New System.Drawing.Point(5, 22)
        Me.Lbl_A.Name = "Lbl_A"
        Me.Lbl_A.Size = New System.Drawing.Size(57, 19)
        Me.Lbl_A.TabIndex = 1
        Me.Lbl_A.Text = "A >"
        '
        'OptSetA
        '
        Me.OptSetA.BackColor = System.Drawing.Color.Transparent
        Me.OptSetA.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSetA.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptSetA.CheckedIndex = 0
        Me.OptSetA.ItemOrigin = New System.Drawing.Point(5, 0)
        ValueListItem3.DataValue = CType(0, Short)
        ValueListItem3.DisplayText = "Valeur"
        ValueListItem4.DataValue = CType(1, Short)
        ValueListItem4.DisplayText = "Supérieur"
        ValueListItem5.DataValue = CType(2, Short)
        ValueListItem5.DisplayText = "0°"
        ValueListItem6.DataValue = CType(3, Short)
        ValueListItem6.DisplayText = "Inférieur"
        Me.OptSetA.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6})
        Me.OptSetA.ItemSpacingVertical = 5
        Me.OptSetA.Location = New System.Drawing.Point(5, 47)
        Me.OptSetA.Name = "OptSetA"
        Me.OptSetA.Size = New System.Drawing.Size(118, 77)
        Me.OptSetA.TabIndex = 1
        Me.OptSetA.TabStop = False
        Me.OptSetA.Text = "Valeur"
        '
        'ChpA
        '
        Me.ChpA.BackColor = System.Drawing.SystemColors.Window
        Me.ChpA.CustomNumFormat = "{0:0.00}"
        Me.ChpA.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpA.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpA.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpA.Format = GaldaNex.TextBoxPlus.FormatType.NumberFormat
        Me.ChpA.FormatNumType = GaldaNex.TextBoxPlus.NumType.[Single]
        Me.ChpA.Location = New System.Drawing.Point(68, 21)
        Me.ChpA.Name = "ChpA"
        Me.ChpA.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpA.Size = New System.Drawing.Size(55, 20)
        Me.ChpA.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpA.TabIndex = 2
        Me.ChpA.Text = "90.00"
        Me.ChpA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpA.TextHold = "90.00"
        UltraToolTipInfo13.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo13.ToolTipText = "Angle du coude"
        UltraToolTipInfo13.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpA, UltraToolTipInfo13)
        Me.ChpA.Value = 90.0R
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
        Me.PictureBox.ScaleImage = Infragistics.Win.ScaleImage.Always
        Me.PictureBox.Size = New System.Drawing.Size(300, 300)
        Me.PictureBox.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.BindingNavigator)
        Me.UltraTabPageControl2.Controls.Add(Me.GridCotes)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(626, 309)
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
        Me.BindingNavigator.Size = New System.Drawing.Size(626, 25)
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
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.Editor = Nothing
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.Editor = Nothing
        UltraGridColumn11.Header.VisiblePosition = 1
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.Header.Editor = Nothing
        UltraGridColumn12.Header.VisiblePosition = 2
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.Header.Editor = Nothing
        UltraGridColumn13.Header.VisiblePosition = 3
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.Editor = Nothing
        UltraGridColumn14.Header.VisiblePosition = 4
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.Caption = "Diamètre"
        UltraGridColumn15.Header.Editor = Nothing
        UltraGridColumn15.Header.VisiblePosition = 5
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.Header.Editor = Nothing
        UltraGridColumn16.Header.VisiblePosition = 6
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.Header.Editor = Nothing
        UltraGridColumn17.Header.VisiblePosition = 7
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.Header.Editor = Nothing
        UltraGridColumn18.Header.VisiblePosition = 8
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn19.Header.Editor = Nothing
        UltraGridColumn19.Header.VisiblePosition = 9
        UltraGridColumn19.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19})
        Me.GridCotes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridCotes.DisplayLayout.CaptionAppearance = Appearance20
        Me.GridCotes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridCotes.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Display
        Me.GridCotes.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.GridCotes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridCotes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Me.GridCotes.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.AppearancesOnly
        Me.GridCotes.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridCotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCotes.Location = New System.Drawing.Point(5, 28)
        Me.GridCotes.Name = "GridCotes"
        Me.GridCotes.RowUpdateCancelAction = Infragistics.Win.UltraWinGrid.RowUpdateCancelAction.RetainDataAndActivation
        Me.GridCotes.Size = New System.Drawing.Size(618, 278)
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
        Me.Tab.Size = New System.Drawing.Size(630, 335)
        Me.Tab.TabIndex = 3
        UltraTab1.Key = "Coude"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Réduction"
        UltraTab2.Key = "Values"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Tableau de Cotes"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(626, 309)
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(535, 346)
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
        Me.BtnAppliquer.Location = New System.Drawing.Point(429, 346)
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
        'CFReduction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(637, 410)
        Me.Controls.Add(Me.UltraStatusBar1)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 750)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(645, 437)
        Me.Name = "CFReduction"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Construction d'une Réduction"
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
        CType(Me.OptSetA, System.ComponentModel.ISupportInitialize).EndInit()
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
