<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFCoude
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
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFCoude))
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Diamètre du coude", Infragistics.Win.ToolTipImage.Default, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Diamètre du coude", Infragistics.Win.ToolTipImage.Default, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Rayon du coude", Infragistics.Win.ToolTipImage.Default, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Angle du coude", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Change l'angle du coude", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[True])
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("mCsl_Cotes", -1)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Catégorie")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Materiel", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("d")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("d1")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("A")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("X1")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("X2")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("X3")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("H0")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("h")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("h1")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("K1")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("K2")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("K3")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("r")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Angle")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Lblr = New Infragistics.Win.Misc.UltraLabel()
        Me.LblX = New Infragistics.Win.Misc.UltraLabel()
        Me.LblD = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpValeurs = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnSaveCotes = New Infragistics.Win.Misc.UltraButton()
        Me.ChpX = New GaldaNex.TextBoxPlus()
        Me.Lbl_X = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpDiamètre = New GaldaNex.TextBoxPlus()
        Me.ChpRayon = New GaldaNex.TextBoxPlus()
        Me.Lbl_D = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpAngle = New GaldaNex.TextBoxPlus()
        Me.BtnPickD = New Infragistics.Win.Misc.UltraButton()
        Me.Lbl_r = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnPickr = New Infragistics.Win.Misc.UltraButton()
        Me.Lbl_Angle = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnPickAngle = New Infragistics.Win.Misc.UltraButton()
        Me.LblError = New Infragistics.Win.Misc.UltraLabel()
        Me.TrackBar = New Infragistics.Win.UltraWinEditors.UltraTrackBar()
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpScaleAxe = New GaldaNex.TextBoxPlus()
        Me.LblScaleAxe = New Infragistics.Win.Misc.UltraLabel()
        Me.ChkBlock = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkMarques = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpAspect = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptSetAspect = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.GrpCentre = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptSetCentrage = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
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
        CType(Me.GrpCentre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCentre.SuspendLayout()
        CType(Me.OptSetCentrage, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.UltraTabPageControl1.Controls.Add(Me.Lblr)
        Me.UltraTabPageControl1.Controls.Add(Me.LblX)
        Me.UltraTabPageControl1.Controls.Add(Me.LblD)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpValeurs)
        Me.UltraTabPageControl1.Controls.Add(Me.LblError)
        Me.UltraTabPageControl1.Controls.Add(Me.TrackBar)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpOptions)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpAspect)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpCentre)
        Me.UltraTabPageControl1.Controls.Add(Me.PictureBox)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(626, 309)
        '
        'Lblr
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.TextHAlignAsString = "Center"
        Appearance4.TextVAlignAsString = "Middle"
        Me.Lblr.Appearance = Appearance4
        Me.Lblr.AutoSize = True
        Me.Lblr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblr.Location = New System.Drawing.Point(10, 57)
        Me.Lblr.Name = "Lblr"
        Me.Lblr.Size = New System.Drawing.Size(9, 15)
        Me.Lblr.TabIndex = 24
        Me.Lblr.Text = "r"
        '
        'LblX
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblX.Appearance = Appearance1
        Me.LblX.AutoSize = True
        Me.LblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblX.Location = New System.Drawing.Point(10, 36)
        Me.LblX.Name = "LblX"
        Me.LblX.Size = New System.Drawing.Size(13, 15)
        Me.LblX.TabIndex = 23
        Me.LblX.Text = "X"
        '
        'LblD
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblD.Appearance = Appearance2
        Me.LblD.AutoSize = True
        Me.LblD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblD.Location = New System.Drawing.Point(10, 15)
        Me.LblD.Name = "LblD"
        Me.LblD.Size = New System.Drawing.Size(13, 15)
        Me.LblD.TabIndex = 22
        Me.LblD.Text = "D"
        '
        'GrpValeurs
        '
        Me.GrpValeurs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpValeurs.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedInset
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.GrpValeurs.ContentAreaAppearance = Appearance6
        Me.GrpValeurs.Controls.Add(Me.BtnSaveCotes)
        Me.GrpValeurs.Controls.Add(Me.ChpX)
        Me.GrpValeurs.Controls.Add(Me.Lbl_X)
        Me.GrpValeurs.Controls.Add(Me.ChpDiamètre)
        Me.GrpValeurs.Controls.Add(Me.ChpRayon)
        Me.GrpValeurs.Controls.Add(Me.Lbl_D)
        Me.GrpValeurs.Controls.Add(Me.ChpAngle)
        Me.GrpValeurs.Controls.Add(Me.BtnPickD)
        Me.GrpValeurs.Controls.Add(Me.Lbl_r)
        Me.GrpValeurs.Controls.Add(Me.BtnPickr)
        Me.GrpValeurs.Controls.Add(Me.Lbl_Angle)
        Me.GrpValeurs.Controls.Add(Me.BtnPickAngle)
        Me.GrpValeurs.Location = New System.Drawing.Point(467, 5)
        Me.GrpValeurs.Name = "GrpValeurs"
        Me.GrpValeurs.Size = New System.Drawing.Size(154, 301)
        Me.GrpValeurs.TabIndex = 6
        Me.GrpValeurs.Text = "Saisie des valeurs"
        Me.GrpValeurs.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'BtnSaveCotes
        '
        Me.BtnSaveCotes.AcceptsFocus = False
        Me.BtnSaveCotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Me.BtnSaveCotes.Appearance = Appearance5
        Me.BtnSaveCotes.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
        Me.BtnSaveCotes.Location = New System.Drawing.Point(7, 258)
        Me.BtnSaveCotes.Name = "BtnSaveCotes"
        Me.BtnSaveCotes.ShowOutline = False
        Me.BtnSaveCotes.Size = New System.Drawing.Size(140, 35)
        Me.BtnSaveCotes.TabIndex = 19
        Me.BtnSaveCotes.Text = "&Sauvegarde Cotes"
        Me.BtnSaveCotes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpX
        '
        Me.ChpX.CustomNumFormat = "{0:0.00}"
        Me.ChpX.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpX.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpX.Format = GaldaNex.TextBoxPlus.FormatType.Num_CustomText
        Me.ChpX.FormatNumType = GaldaNex.TextBoxPlus.NumType.Double
        Me.ChpX.Location = New System.Drawing.Point(41, 110)
        Me.ChpX.Name = "ChpX"
        Me.ChpX.ReadOnly = True
        Me.ChpX.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX.Size = New System.Drawing.Size(75, 20)
        Me.ChpX.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX.TabIndex = 10
        Me.ChpX.Text = "110.00"
        Me.ChpX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX.TextHold = "110.00"
        UltraToolTipInfo1.ToolTipText = "Diamètre du coude"
        UltraToolTipInfo1.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpX, UltraToolTipInfo1)
        Me.ChpX.Value = 110.0R
        '
        'Lbl_X
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_X.Appearance = Appearance12
        Me.Lbl_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_X.Location = New System.Drawing.Point(10, 110)
        Me.Lbl_X.Name = "Lbl_X"
        Me.Lbl_X.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_X.TabIndex = 9
        Me.Lbl_X.Text = "X"
        '
        'ChpDiamètre
        '
        Me.ChpDiamètre.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDiamètre.CustomNumFormat = "{0:0.00}"
        Me.ChpDiamètre.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.Format = GaldaNex.TextBoxPlus.FormatType.Num_CustomText
        Me.ChpDiamètre.FormatNumType = GaldaNex.TextBoxPlus.NumType.Double
        Me.ChpDiamètre.Location = New System.Drawing.Point(41, 82)
        Me.ChpDiamètre.Name = "ChpDiamètre"
        Me.ChpDiamètre.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.Size = New System.Drawing.Size(75, 20)
        Me.ChpDiamètre.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre.TabIndex = 7
        Me.ChpDiamètre.Text = "110.00"
        Me.ChpDiamètre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDiamètre.TextHold = "110.00"
        UltraToolTipInfo2.ToolTipText = "Diamètre du coude"
        UltraToolTipInfo2.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDiamètre, UltraToolTipInfo2)
        Me.ChpDiamètre.Value = 110.0R
        '
        'ChpRayon
        '
        Me.ChpRayon.BackColor = System.Drawing.SystemColors.Window
        Me.ChpRayon.CustomNumFormat = "{0:0.00}"
        Me.ChpRayon.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpRayon.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpRayon.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpRayon.Format = GaldaNex.TextBoxPlus.FormatType.Num_CustomText
        Me.ChpRayon.FormatNumType = GaldaNex.TextBoxPlus.NumType.Double
        Me.ChpRayon.Location = New System.Drawing.Point(41, 54)
        Me.ChpRayon.Name = "ChpRayon"
        Me.ChpRayon.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpRayon.Size = New System.Drawing.Size(75, 20)
        Me.ChpRayon.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpRayon.TabIndex = 4
        Me.ChpRayon.Text = "100.00"
        Me.ChpRayon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpRayon.TextHold = "100.00"
        UltraToolTipInfo5.ToolTipText = "Rayon du coude"
        UltraToolTipInfo5.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpRayon, UltraToolTipInfo5)
        Me.ChpRayon.Value = 100.0R
        '
        'Lbl_D
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_D.Appearance = Appearance15
        Me.Lbl_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_D.Location = New System.Drawing.Point(10, 82)
        Me.Lbl_D.Name = "Lbl_D"
        Me.Lbl_D.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_D.TabIndex = 6
        Me.Lbl_D.Text = "D"
        '
        'ChpAngle
        '
        Me.ChpAngle.BackColor = System.Drawing.SystemColors.Window
        Me.ChpAngle.CustomNumFormat = "{0:0.00}"
        Me.ChpAngle.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpAngle.Format = GaldaNex.TextBoxPlus.FormatType.Num_CustomText
        Me.ChpAngle.FormatNumType = GaldaNex.TextBoxPlus.NumType.Double
        Me.ChpAngle.Location = New System.Drawing.Point(61, 26)
        Me.ChpAngle.Name = "ChpAngle"
        Me.ChpAngle.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.Size = New System.Drawing.Size(55, 20)
        Me.ChpAngle.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpAngle.TabIndex = 1
        Me.ChpAngle.Text = "90.00"
        Me.ChpAngle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpAngle.TextHold = "90.00"
        UltraToolTipInfo3.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo3.ToolTipText = "Angle du coude"
        UltraToolTipInfo3.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpAngle, UltraToolTipInfo3)
        Me.ChpAngle.Value = 90.0R
        '
        'BtnPickD
        '
        Me.BtnPickD.AcceptsFocus = False
        Appearance30.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance30.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickD.Appearance = Appearance30
        Me.BtnPickD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
        Me.BtnPickD.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickD.Location = New System.Drawing.Point(122, 80)
        Me.BtnPickD.Name = "BtnPickD"
        Me.BtnPickD.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickD.TabIndex = 8
        Me.BtnPickD.TabStop = False
        Me.BtnPickD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_r
        '
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_r.Appearance = Appearance31
        Me.Lbl_r.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_r.Location = New System.Drawing.Point(10, 54)
        Me.Lbl_r.Name = "Lbl_r"
        Me.Lbl_r.Size = New System.Drawing.Size(35, 20)
        Me.Lbl_r.TabIndex = 3
        Me.Lbl_r.Text = "r"
        '
        'BtnPickr
        '
        Me.BtnPickr.AcceptsFocus = False
        Appearance3.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance3.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickr.Appearance = Appearance3
        Me.BtnPickr.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
        Me.BtnPickr.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickr.Location = New System.Drawing.Point(122, 52)
        Me.BtnPickr.Name = "BtnPickr"
        Me.BtnPickr.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickr.TabIndex = 5
        Me.BtnPickr.TabStop = False
        Me.BtnPickr.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Lbl_Angle
        '
        Appearance35.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Angle.Appearance = Appearance35
        Me.Lbl_Angle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Angle.Location = New System.Drawing.Point(10, 26)
        Me.Lbl_Angle.Name = "Lbl_Angle"
        Me.Lbl_Angle.Size = New System.Drawing.Size(45, 20)
        Me.Lbl_Angle.TabIndex = 0
        Me.Lbl_Angle.Text = "Angle"
        '
        'BtnPickAngle
        '
        Me.BtnPickAngle.AcceptsFocus = False
        Appearance32.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance32.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickAngle.Appearance = Appearance32
        Me.BtnPickAngle.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
        Me.BtnPickAngle.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickAngle.Location = New System.Drawing.Point(122, 24)
        Me.BtnPickAngle.Name = "BtnPickAngle"
        Me.BtnPickAngle.Size = New System.Drawing.Size(25, 25)
        Me.BtnPickAngle.TabIndex = 2
        Me.BtnPickAngle.TabStop = False
        Me.BtnPickAngle.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LblError
        '
        Me.LblError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.BackColor = System.Drawing.Color.Transparent
        Appearance55.ForeColor = System.Drawing.Color.Red
        Appearance55.TextHAlignAsString = "Center"
        Appearance55.TextVAlignAsString = "Middle"
        Me.LblError.Appearance = Appearance55
        Me.LblError.Font = New System.Drawing.Font("Arial Black", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.Location = New System.Drawing.Point(10, 273)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(295, 25)
        Me.LblError.TabIndex = 2
        Me.LblError.Text = "Erreur Côtes"
        Me.LblError.Visible = False
        '
        'TrackBar
        '
        Me.TrackBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance36.BackColor2 = System.Drawing.Color.Gray
        Me.TrackBar.Appearance = Appearance36
        Me.TrackBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TrackBar.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TrackBar.Location = New System.Drawing.Point(308, 5)
        Me.TrackBar.MaxValue = 360
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar.Size = New System.Drawing.Size(22, 301)
        Me.TrackBar.TabIndex = 0
        Me.TrackBar.TabStop = False
        UltraToolTipInfo6.Enabled = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolTipInfo6.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo6.ToolTipText = "Change l'angle du coude"
        UltraToolTipInfo6.ToolTipTextFormatted = "Change l'angle du coude"
        UltraToolTipInfo6.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.TrackBar, UltraToolTipInfo6)
        Me.TrackBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.TrackBar.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Office2003
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance53.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.ContentAreaAppearance = Appearance53
        Me.GrpOptions.Controls.Add(Me.ChpScaleAxe)
        Me.GrpOptions.Controls.Add(Me.LblScaleAxe)
        Me.GrpOptions.Controls.Add(Me.ChkBlock)
        Me.GrpOptions.Controls.Add(Me.ChkMarques)
        Me.GrpOptions.Location = New System.Drawing.Point(331, 163)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(130, 143)
        Me.GrpOptions.TabIndex = 5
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
        Me.ChpScaleAxe.FormatNumType = GaldaNex.TextBoxPlus.NumType.[Single]
        Me.ChpScaleAxe.Location = New System.Drawing.Point(78, 82)
        Me.ChpScaleAxe.Name = "ChpScaleAxe"
        Me.ChpScaleAxe.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpScaleAxe.Size = New System.Drawing.Size(47, 20)
        Me.ChpScaleAxe.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpScaleAxe.TabIndex = 3
        Me.ChpScaleAxe.TabStop = False
        Me.ChpScaleAxe.Text = "1"
        Me.ChpScaleAxe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpScaleAxe.TextHold = "1"
        Me.ChpScaleAxe.Value = "1"
        '
        'LblScaleAxe
        '
        Appearance34.TextVAlignAsString = "Middle"
        Me.LblScaleAxe.Appearance = Appearance34
        Me.LblScaleAxe.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblScaleAxe.Location = New System.Drawing.Point(5, 82)
        Me.LblScaleAxe.Name = "LblScaleAxe"
        Me.LblScaleAxe.Size = New System.Drawing.Size(67, 20)
        Me.LblScaleAxe.TabIndex = 2
        Me.LblScaleAxe.Text = "Echelle Axe"
        '
        'ChkBlock
        '
        Me.ChkBlock.BackColor = System.Drawing.Color.Transparent
        Me.ChkBlock.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkBlock.Location = New System.Drawing.Point(5, 50)
        Me.ChkBlock.Name = "ChkBlock"
        Me.ChkBlock.Size = New System.Drawing.Size(120, 23)
        Me.ChkBlock.TabIndex = 1
        Me.ChkBlock.TabStop = False
        Me.ChkBlock.Text = "Convertir en Bloc"
        '
        'ChkMarques
        '
        Me.ChkMarques.BackColor = System.Drawing.Color.Transparent
        Me.ChkMarques.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkMarques.Location = New System.Drawing.Point(5, 21)
        Me.ChkMarques.Name = "ChkMarques"
        Me.ChkMarques.Size = New System.Drawing.Size(120, 23)
        Me.ChkMarques.TabIndex = 0
        Me.ChkMarques.TabStop = False
        Me.ChkMarques.Text = "Marques"
        '
        'GrpAspect
        '
        Me.GrpAspect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.GrpAspect.ContentAreaAppearance = Appearance11
        Me.GrpAspect.Controls.Add(Me.OptSetAspect)
        Me.GrpAspect.Location = New System.Drawing.Point(331, 82)
        Me.GrpAspect.Name = "GrpAspect"
        Me.GrpAspect.Size = New System.Drawing.Size(130, 75)
        Me.GrpAspect.TabIndex = 4
        Me.GrpAspect.Text = "Aspect"
        Me.GrpAspect.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptSetAspect
        '
        Me.OptSetAspect.BackColor = System.Drawing.Color.Transparent
        Me.OptSetAspect.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSetAspect.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptSetAspect.CheckedIndex = 0
        Me.OptSetAspect.ItemOrigin = New System.Drawing.Point(5, 5)
        ValueListItem1.DataValue = CType(0, Short)
        ValueListItem1.DisplayText = "Ouvert"
        ValueListItem2.DataValue = CType(1, Short)
        ValueListItem2.DisplayText = "Fermer"
        Me.OptSetAspect.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.OptSetAspect.ItemSpacingVertical = 5
        Me.OptSetAspect.Location = New System.Drawing.Point(0, 21)
        Me.OptSetAspect.Name = "OptSetAspect"
        Me.OptSetAspect.Size = New System.Drawing.Size(125, 47)
        Me.OptSetAspect.TabIndex = 0
        Me.OptSetAspect.TabStop = False
        Me.OptSetAspect.Text = "Ouvert"
        '
        'GrpCentre
        '
        Me.GrpCentre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.Transparent
        Me.GrpCentre.Appearance = Appearance43
        Appearance44.BackColor = System.Drawing.Color.Transparent
        Me.GrpCentre.ContentAreaAppearance = Appearance44
        Me.GrpCentre.Controls.Add(Me.OptSetCentrage)
        Me.GrpCentre.Location = New System.Drawing.Point(331, 5)
        Me.GrpCentre.Name = "GrpCentre"
        Me.GrpCentre.Size = New System.Drawing.Size(130, 73)
        Me.GrpCentre.TabIndex = 3
        Me.GrpCentre.Text = "Centrage"
        Me.GrpCentre.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptSetCentrage
        '
        Me.OptSetCentrage.BackColor = System.Drawing.Color.Transparent
        Me.OptSetCentrage.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSetCentrage.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptSetCentrage.CheckedIndex = 0
        Me.OptSetCentrage.ItemOrigin = New System.Drawing.Point(5, 5)
        ValueListItem3.DataValue = CType(0, Short)
        ValueListItem3.DisplayText = "Intérieur"
        ValueListItem4.DataValue = CType(1, Short)
        ValueListItem4.DisplayText = "Extérieur"
        Me.OptSetCentrage.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4})
        Me.OptSetCentrage.ItemSpacingVertical = 5
        Me.OptSetCentrage.Location = New System.Drawing.Point(5, 21)
        Me.OptSetCentrage.Name = "OptSetCentrage"
        Me.OptSetCentrage.Size = New System.Drawing.Size(120, 47)
        Me.OptSetCentrage.TabIndex = 0
        Me.OptSetCentrage.TabStop = False
        Me.OptSetCentrage.Text = "Intérieur"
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
        Me.PictureBox.TabIndex = 1
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.BindingNavigator)
        Me.UltraTabPageControl2.Controls.Add(Me.GridCotes)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(2, 24)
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
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.Header.Editor = Nothing
        UltraGridColumn22.Header.VisiblePosition = 0
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn23.Header.Editor = Nothing
        UltraGridColumn23.Header.VisiblePosition = 1
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.Header.Editor = Nothing
        UltraGridColumn24.Header.VisiblePosition = 2
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.Header.Editor = Nothing
        UltraGridColumn25.Header.VisiblePosition = 3
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn26.Header.Editor = Nothing
        UltraGridColumn26.Header.VisiblePosition = 4
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.Caption = "Diamètre"
        UltraGridColumn2.Header.Editor = Nothing
        UltraGridColumn2.Header.VisiblePosition = 6
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.Editor = Nothing
        UltraGridColumn4.Header.VisiblePosition = 7
        UltraGridColumn4.Hidden = True
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.Header.Editor = Nothing
        UltraGridColumn12.Header.VisiblePosition = 8
        UltraGridColumn12.Hidden = True
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.Editor = Nothing
        UltraGridColumn14.Header.VisiblePosition = 9
        UltraGridColumn14.Hidden = True
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.Header.Editor = Nothing
        UltraGridColumn16.Header.VisiblePosition = 10
        UltraGridColumn16.Hidden = True
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.Header.Editor = Nothing
        UltraGridColumn18.Header.VisiblePosition = 11
        UltraGridColumn18.Hidden = True
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.Header.Editor = Nothing
        UltraGridColumn27.Header.VisiblePosition = 12
        UltraGridColumn27.Hidden = True
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.Editor = Nothing
        UltraGridColumn6.Header.VisiblePosition = 13
        UltraGridColumn6.Hidden = True
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.Header.Editor = Nothing
        UltraGridColumn10.Header.VisiblePosition = 14
        UltraGridColumn10.Hidden = True
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.Header.Editor = Nothing
        UltraGridColumn28.Header.VisiblePosition = 15
        UltraGridColumn28.Hidden = True
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn29.Header.Editor = Nothing
        UltraGridColumn29.Header.VisiblePosition = 16
        UltraGridColumn29.Hidden = True
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.Header.Editor = Nothing
        UltraGridColumn30.Header.VisiblePosition = 17
        UltraGridColumn30.Hidden = True
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.Caption = "Rayon"
        UltraGridColumn8.Header.Editor = Nothing
        UltraGridColumn8.Header.VisiblePosition = 5
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.Header.Editor = Nothing
        UltraGridColumn9.Header.VisiblePosition = 18
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn2, UltraGridColumn4, UltraGridColumn12, UltraGridColumn14, UltraGridColumn16, UltraGridColumn18, UltraGridColumn27, UltraGridColumn6, UltraGridColumn10, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn8, UltraGridColumn9})
        Me.GridCotes.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridCotes.DisplayLayout.CaptionAppearance = Appearance13
        Me.GridCotes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridCotes.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridCotes.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCotes.DisplayLayout.Override.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
        Me.GridCotes.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.GridCotes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridCotes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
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
        UltraTab2.Key = "Coude"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Coude"
        UltraTab3.Key = "Values"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Tableau de Cotes"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab3})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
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
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(535, 345)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 35)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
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
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 345)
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
        Me.UltraStatusBar1.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2003
        '
        'CFCoude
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
        Me.Name = "CFCoude"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Construction d'un coude"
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
        CType(Me.GrpCentre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCentre.ResumeLayout(False)
        CType(Me.OptSetCentrage, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpCentre As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpAspect As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptSetAspect As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents OptSetCentrage As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents ChpScaleAxe As GaldaNex.TextBoxPlus
    Friend WithEvents LblScaleAxe As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChkBlock As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkMarques As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpAngle As GaldaNex.TextBoxPlus
    Friend WithEvents ChpDiamètre As GaldaNex.TextBoxPlus
    Friend WithEvents ChpRayon As GaldaNex.TextBoxPlus
    Friend WithEvents PictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents TrackBar As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents Ds_Cotes As TelreNex.DsAcDatas
    Friend WithEvents GridCotes As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents daCotes As TelreNex.DsAcDatasTableAdapters.mCsl_CotesTableAdapter
    Friend WithEvents CtxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxSupprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BDsAcDatas As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtnDefValues As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnSetValues As System.Windows.Forms.ToolStripButton
    Friend WithEvents LblError As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpValeurs As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Lbl_X As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_D As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_r As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickr As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Lbl_Angle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickAngle As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpX As GaldaNex.TextBoxPlus
    Friend WithEvents LblD As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblX As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lblr As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnSaveCotes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraStatusBar1 As Infragistics.Win.UltraWinStatusBar.UltraStatusBar

End Class
