<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcEtiquette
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
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcEtiquette))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Prp_ObjectType", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeName")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Prefix")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstDiamètre")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeToCalibrage")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TypeToCalibrage", 0)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeName")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Diamètre")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Débit")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.TabPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LTypePline = New System.Windows.Forms.RadioButton()
        Me.LTypeLine = New System.Windows.Forms.RadioButton()
        Me.GrpCalibrage = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CbObjectType = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Ds_Calibrage = New TelreNex.DsAcDatas()
        Me.OptMemorise = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpTexte = New GaldaNex.TextBoxPlus()
        Me.LblTexte = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpDiamètre = New GaldaNex.TextBoxPlus()
        Me.ChpMatTxt = New GaldaNex.TextBoxPlus()
        Me.LblSaisie = New Infragistics.Win.Misc.UltraLabel()
        Me.OptCalibrage = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpDébit = New GaldaNex.TextBoxPlus()
        Me.LabMarériel = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpTexte = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptFrame = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptCache = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChpTextHeight = New GaldaNex.TextBoxPlus()
        Me.LblHauteur = New Infragistics.Win.Misc.UltraLabel()
        Me.TabPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpArrowSize = New GaldaNex.TextBoxPlus()
        Me.LblArrowSize = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpGuidage = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpLandingGap = New GaldaNex.TextBoxPlus()
        Me.LblLandingGap = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpDoglegLength = New GaldaNex.TextBoxPlus()
        Me.LblDoglegLength = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.TabPage1.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.GrpCalibrage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCalibrage.SuspendLayout()
        CType(Me.CbObjectType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Calibrage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptMemorise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptCalibrage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpTexte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTexte.SuspendLayout()
        CType(Me.OptFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptCache, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.GrpGuidage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpGuidage.SuspendLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.UltraGroupBox2)
        Me.TabPage1.Controls.Add(Me.GrpCalibrage)
        Me.TabPage1.Controls.Add(Me.GrpTexte)
        Me.TabPage1.Location = New System.Drawing.Point(2, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(381, 359)
        '
        'UltraGroupBox2
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance1
        Me.UltraGroupBox2.Controls.Add(Me.LTypePline)
        Me.UltraGroupBox2.Controls.Add(Me.LTypeLine)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(232, 3)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(146, 95)
        Me.UltraGroupBox2.TabIndex = 2
        Me.UltraGroupBox2.Text = "Ligne de repère"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LTypePline
        '
        Me.LTypePline.AutoSize = True
        Me.LTypePline.BackColor = System.Drawing.Color.Transparent
        Me.LTypePline.Location = New System.Drawing.Point(10, 48)
        Me.LTypePline.Name = "LTypePline"
        Me.LTypePline.Size = New System.Drawing.Size(54, 17)
        Me.LTypePline.TabIndex = 1
        Me.LTypePline.Text = "Spline"
        Me.LTypePline.UseVisualStyleBackColor = False
        '
        'LTypeLine
        '
        Me.LTypeLine.AutoSize = True
        Me.LTypeLine.BackColor = System.Drawing.Color.Transparent
        Me.LTypeLine.Checked = True
        Me.LTypeLine.Location = New System.Drawing.Point(10, 26)
        Me.LTypeLine.Name = "LTypeLine"
        Me.LTypeLine.Size = New System.Drawing.Size(51, 17)
        Me.LTypeLine.TabIndex = 0
        Me.LTypeLine.TabStop = True
        Me.LTypeLine.Text = "Ligne"
        Me.LTypeLine.UseVisualStyleBackColor = False
        '
        'GrpCalibrage
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpCalibrage.ContentAreaAppearance = Appearance2
        Me.GrpCalibrage.Controls.Add(Me.CbObjectType)
        Me.GrpCalibrage.Controls.Add(Me.OptMemorise)
        Me.GrpCalibrage.Controls.Add(Me.ChpTexte)
        Me.GrpCalibrage.Controls.Add(Me.LblTexte)
        Me.GrpCalibrage.Controls.Add(Me.ChpDiamètre)
        Me.GrpCalibrage.Controls.Add(Me.ChpMatTxt)
        Me.GrpCalibrage.Controls.Add(Me.LblSaisie)
        Me.GrpCalibrage.Controls.Add(Me.OptCalibrage)
        Me.GrpCalibrage.Controls.Add(Me.ChpDébit)
        Me.GrpCalibrage.Controls.Add(Me.LabMarériel)
        Me.GrpCalibrage.Location = New System.Drawing.Point(3, 100)
        Me.GrpCalibrage.Name = "GrpCalibrage"
        Me.GrpCalibrage.Size = New System.Drawing.Size(375, 250)
        Me.GrpCalibrage.TabIndex = 1
        Me.GrpCalibrage.Text = "Calibrage"
        Me.GrpCalibrage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CbObjectType
        '
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        EditorButton1.Appearance = Appearance3
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPScrollbar
        Me.CbObjectType.ButtonsLeft.Add(EditorButton1)
        Me.CbObjectType.DataMember = "Prp_ObjectType"
        Me.CbObjectType.DataSource = Me.Ds_Calibrage
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbObjectType.DisplayLayout.Appearance = Appearance4
        Me.CbObjectType.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Hidden = True
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn10.Header.VisiblePosition = 2
        UltraGridColumn10.Hidden = True
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Hidden = True
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn6.Header.VisiblePosition = 4
        UltraGridColumn6.Hidden = True
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn8.Header.VisiblePosition = 5
        UltraGridColumn8.Hidden = True
        UltraGridColumn3.Header.VisiblePosition = 6
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn10, UltraGridColumn4, UltraGridColumn6, UltraGridColumn8, UltraGridColumn3})
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraGridBand1.Override.RowAlternateAppearance = Appearance5
        UltraGridColumn21.Header.VisiblePosition = 0
        UltraGridColumn22.Header.VisiblePosition = 1
        UltraGridColumn23.Header.VisiblePosition = 2
        UltraGridColumn24.Header.VisiblePosition = 3
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24})
        Me.CbObjectType.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.CbObjectType.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.CbObjectType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbObjectType.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.BorderColor = System.Drawing.SystemColors.Window
        Me.CbObjectType.DisplayLayout.GroupByBox.Appearance = Appearance6
        Appearance7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbObjectType.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance7
        Me.CbObjectType.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance8.BackColor2 = System.Drawing.SystemColors.Control
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbObjectType.DisplayLayout.GroupByBox.PromptAppearance = Appearance8
        Me.CbObjectType.DisplayLayout.MaxColScrollRegions = 1
        Me.CbObjectType.DisplayLayout.MaxRowScrollRegions = 1
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Appearance9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbObjectType.DisplayLayout.Override.ActiveCellAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.SystemColors.Highlight
        Appearance10.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbObjectType.DisplayLayout.Override.ActiveRowAppearance = Appearance10
        Me.CbObjectType.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.CbObjectType.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbObjectType.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbObjectType.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbObjectType.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Me.CbObjectType.DisplayLayout.Override.CardAreaAppearance = Appearance11
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Appearance12.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbObjectType.DisplayLayout.Override.CellAppearance = Appearance12
        Me.CbObjectType.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbObjectType.DisplayLayout.Override.CellPadding = 0
        Appearance13.BackColor = System.Drawing.SystemColors.Control
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.CbObjectType.DisplayLayout.Override.GroupByRowAppearance = Appearance13
        Appearance14.TextHAlignAsString = "Left"
        Me.CbObjectType.DisplayLayout.Override.HeaderAppearance = Appearance14
        Me.CbObjectType.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CbObjectType.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Appearance15.TextVAlignAsString = "Middle"
        Me.CbObjectType.DisplayLayout.Override.RowAppearance = Appearance15
        Me.CbObjectType.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbObjectType.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.CbObjectType.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.CbObjectType.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbObjectType.DisplayLayout.Override.TemplateAddRowAppearance = Appearance16
        Me.CbObjectType.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.CbObjectType.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbObjectType.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.CbObjectType.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbObjectType.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CbObjectType.DisplayMember = "TypeName"
        Me.CbObjectType.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbObjectType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbObjectType.LimitToList = True
        Me.CbObjectType.Location = New System.Drawing.Point(108, 48)
        Me.CbObjectType.MaxDropDownItems = 15
        Me.CbObjectType.Name = "CbObjectType"
        Me.CbObjectType.Size = New System.Drawing.Size(262, 22)
        Me.CbObjectType.TabIndex = 2
        Me.CbObjectType.TabStop = False
        Me.CbObjectType.ValueMember = "TypeName"
        '
        'Ds_Calibrage
        '
        Me.Ds_Calibrage.DataSetName = "DsAcDatas"
        Me.Ds_Calibrage.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'OptMemorise
        '
        Me.OptMemorise.BackColor = System.Drawing.Color.Transparent
        Me.OptMemorise.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptMemorise.Location = New System.Drawing.Point(108, 223)
        Me.OptMemorise.Name = "OptMemorise"
        Me.OptMemorise.Size = New System.Drawing.Size(262, 20)
        Me.OptMemorise.TabIndex = 9
        Me.OptMemorise.TabStop = False
        Me.OptMemorise.Text = "Mémorise le texte"
        '
        'ChpTexte
        '
        Me.ChpTexte.AcceptsReturn = True
        Me.ChpTexte.BackColor = System.Drawing.SystemColors.Window
        Me.ChpTexte.CustomNumFormat = ""
        Me.ChpTexte.EmptyValide = True
        Me.ChpTexte.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpTexte.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpTexte.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpTexte.FormatNumType = GaldaNex.TextBoxPlus.NumType.NoneType
        Me.ChpTexte.KeyCtrlMlReturn = False
        Me.ChpTexte.Location = New System.Drawing.Point(108, 104)
        Me.ChpTexte.Multiline = True
        Me.ChpTexte.Name = "ChpTexte"
        Me.ChpTexte.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpTexte.Size = New System.Drawing.Size(262, 113)
        Me.ChpTexte.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpTexte.TabIndex = 8
        Me.ChpTexte.Value = Nothing
        '
        'LblTexte
        '
        Appearance17.TextVAlignAsString = "Middle"
        Me.LblTexte.Appearance = Appearance17
        Me.LblTexte.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTexte.Location = New System.Drawing.Point(5, 104)
        Me.LblTexte.Name = "LblTexte"
        Me.LblTexte.Size = New System.Drawing.Size(97, 18)
        Me.LblTexte.TabIndex = 7
        Me.LblTexte.Text = "Texte"
        '
        'ChpDiamètre
        '
        Me.ChpDiamètre.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDiamètre.CustomNumFormat = ""
        Me.ChpDiamètre.EmptyValide = True
        Me.ChpDiamètre.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.FormatNumType = GaldaNex.TextBoxPlus.NumType.NoneType
        Me.ChpDiamètre.Location = New System.Drawing.Point(272, 78)
        Me.ChpDiamètre.Name = "ChpDiamètre"
        Me.ChpDiamètre.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.Size = New System.Drawing.Size(98, 20)
        Me.ChpDiamètre.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre.TabIndex = 6
        Me.ChpDiamètre.Value = Nothing
        '
        'ChpMatTxt
        '
        Me.ChpMatTxt.BackColor = System.Drawing.SystemColors.Window
        Me.ChpMatTxt.CustomNumFormat = ""
        Me.ChpMatTxt.EmptyValide = True
        Me.ChpMatTxt.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpMatTxt.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpMatTxt.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpMatTxt.FormatNumType = GaldaNex.TextBoxPlus.NumType.NoneType
        Me.ChpMatTxt.Location = New System.Drawing.Point(195, 78)
        Me.ChpMatTxt.Name = "ChpMatTxt"
        Me.ChpMatTxt.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpMatTxt.Size = New System.Drawing.Size(71, 20)
        Me.ChpMatTxt.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpMatTxt.TabIndex = 5
        Me.ChpMatTxt.Value = Nothing
        '
        'LblSaisie
        '
        Appearance18.TextVAlignAsString = "Middle"
        Me.LblSaisie.Appearance = Appearance18
        Me.LblSaisie.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblSaisie.Location = New System.Drawing.Point(5, 80)
        Me.LblSaisie.Name = "LblSaisie"
        Me.LblSaisie.Size = New System.Drawing.Size(97, 18)
        Me.LblSaisie.TabIndex = 3
        Me.LblSaisie.Text = "Saisie le Calibre"
        '
        'OptCalibrage
        '
        Me.OptCalibrage.BackColor = System.Drawing.Color.Transparent
        Me.OptCalibrage.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptCalibrage.Location = New System.Drawing.Point(108, 25)
        Me.OptCalibrage.Name = "OptCalibrage"
        Me.OptCalibrage.Size = New System.Drawing.Size(262, 20)
        Me.OptCalibrage.TabIndex = 0
        Me.OptCalibrage.TabStop = False
        Me.OptCalibrage.Text = "Active le Calibrage"
        '
        'ChpDébit
        '
        Me.ChpDébit.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDébit.CustomNumFormat = ""
        Me.ChpDébit.DecRound = 1
        Me.ChpDébit.EmptyValide = True
        Me.ChpDébit.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDébit.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpDébit.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpDébit.Format = GaldaNex.TextBoxPlus.FormatType.NumbType
        Me.ChpDébit.FormatNumType = GaldaNex.TextBoxPlus.NumType.NoneType
        Me.ChpDébit.Location = New System.Drawing.Point(108, 78)
        Me.ChpDébit.Name = "ChpDébit"
        Me.ChpDébit.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDébit.Size = New System.Drawing.Size(60, 20)
        Me.ChpDébit.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDébit.TabIndex = 4
        Me.ChpDébit.Text = "0"
        Me.ChpDébit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDébit.TextHold = "0"
        Me.ChpDébit.Value = CType(0, Double)
        '
        'LabMarériel
        '
        Appearance19.TextVAlignAsString = "Middle"
        Me.LabMarériel.Appearance = Appearance19
        Me.LabMarériel.BackColorInternal = System.Drawing.Color.Transparent
        Me.LabMarériel.Location = New System.Drawing.Point(5, 52)
        Me.LabMarériel.Name = "LabMarériel"
        Me.LabMarériel.Size = New System.Drawing.Size(97, 18)
        Me.LabMarériel.TabIndex = 1
        Me.LabMarériel.Text = "Marériel"
        '
        'GrpTexte
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.GrpTexte.ContentAreaAppearance = Appearance20
        Me.GrpTexte.Controls.Add(Me.OptFrame)
        Me.GrpTexte.Controls.Add(Me.OptCache)
        Me.GrpTexte.Controls.Add(Me.ChpTextHeight)
        Me.GrpTexte.Controls.Add(Me.LblHauteur)
        Me.GrpTexte.Location = New System.Drawing.Point(3, 3)
        Me.GrpTexte.Name = "GrpTexte"
        Me.GrpTexte.Size = New System.Drawing.Size(223, 95)
        Me.GrpTexte.TabIndex = 0
        Me.GrpTexte.Text = "Texte"
        Me.GrpTexte.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptFrame
        '
        Me.OptFrame.BackColor = System.Drawing.Color.Transparent
        Me.OptFrame.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptFrame.Location = New System.Drawing.Point(108, 70)
        Me.OptFrame.Name = "OptFrame"
        Me.OptFrame.Size = New System.Drawing.Size(108, 20)
        Me.OptFrame.TabIndex = 12
        Me.OptFrame.Text = "Texte Encadré"
        '
        'OptCache
        '
        Me.OptCache.BackColor = System.Drawing.Color.Transparent
        Me.OptCache.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptCache.Location = New System.Drawing.Point(108, 48)
        Me.OptCache.Name = "OptCache"
        Me.OptCache.Size = New System.Drawing.Size(108, 20)
        Me.OptCache.TabIndex = 11
        Me.OptCache.Text = "Texte Caché"
        '
        'ChpTextHeight
        '
        Me.ChpTextHeight.BackColor = System.Drawing.SystemColors.Window
        Me.ChpTextHeight.CustomNumFormat = ""
        Me.ChpTextHeight.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpTextHeight.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpTextHeight.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpTextHeight.Format = GaldaNex.TextBoxPlus.FormatType.NumbType
        Me.ChpTextHeight.FormatNumType = GaldaNex.TextBoxPlus.NumType.NoneType
        Me.ChpTextHeight.Location = New System.Drawing.Point(108, 25)
        Me.ChpTextHeight.Name = "ChpTextHeight"
        Me.ChpTextHeight.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpTextHeight.Size = New System.Drawing.Size(108, 20)
        Me.ChpTextHeight.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpTextHeight.TabIndex = 1
        Me.ChpTextHeight.Text = "0"
        Me.ChpTextHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpTextHeight.TextHold = "0"
        Me.ChpTextHeight.Value = CType(0, Double)
        '
        'LblHauteur
        '
        Appearance21.TextVAlignAsString = "Middle"
        Me.LblHauteur.Appearance = Appearance21
        Me.LblHauteur.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblHauteur.Location = New System.Drawing.Point(5, 25)
        Me.LblHauteur.Name = "LblHauteur"
        Me.LblHauteur.Size = New System.Drawing.Size(97, 18)
        Me.LblHauteur.TabIndex = 0
        Me.LblHauteur.Text = "Hauteur"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.UltraGroupBox1)
        Me.TabPage2.Controls.Add(Me.GrpGuidage)
        Me.TabPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(381, 359)
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.ChpArrowSize)
        Me.UltraGroupBox1.Controls.Add(Me.LblArrowSize)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(3, 86)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(375, 53)
        Me.UltraGroupBox1.TabIndex = 2
        Me.UltraGroupBox1.Text = "Pointe de la flèche"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpArrowSize
        '
        Me.ChpArrowSize.BackColor = System.Drawing.SystemColors.Window
        Me.ChpArrowSize.CustomNumFormat = ""
        Me.ChpArrowSize.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpArrowSize.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpArrowSize.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpArrowSize.Format = GaldaNex.TextBoxPlus.FormatType.NumbType
        Me.ChpArrowSize.FormatNumType = GaldaNex.TextBoxPlus.NumType.NoneType
        Me.ChpArrowSize.Location = New System.Drawing.Point(262, 25)
        Me.ChpArrowSize.Name = "ChpArrowSize"
        Me.ChpArrowSize.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpArrowSize.Size = New System.Drawing.Size(108, 20)
        Me.ChpArrowSize.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpArrowSize.TabIndex = 1
        Me.ChpArrowSize.Text = "0"
        Me.ChpArrowSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpArrowSize.TextHold = "0"
        Me.ChpArrowSize.Value = CType(0, Double)
        '
        'LblArrowSize
        '
        Appearance22.TextVAlignAsString = "Middle"
        Me.LblArrowSize.Appearance = Appearance22
        Me.LblArrowSize.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblArrowSize.Location = New System.Drawing.Point(5, 25)
        Me.LblArrowSize.Name = "LblArrowSize"
        Me.LblArrowSize.Size = New System.Drawing.Size(251, 18)
        Me.LblArrowSize.TabIndex = 0
        Me.LblArrowSize.Text = "Taille"
        '
        'GrpGuidage
        '
        Me.GrpGuidage.Controls.Add(Me.ChpLandingGap)
        Me.GrpGuidage.Controls.Add(Me.LblLandingGap)
        Me.GrpGuidage.Controls.Add(Me.ChpDoglegLength)
        Me.GrpGuidage.Controls.Add(Me.LblDoglegLength)
        Me.GrpGuidage.Location = New System.Drawing.Point(3, 3)
        Me.GrpGuidage.Name = "GrpGuidage"
        Me.GrpGuidage.Size = New System.Drawing.Size(375, 77)
        Me.GrpGuidage.TabIndex = 1
        Me.GrpGuidage.Text = "Paramètres de la ligne de guidage"
        Me.GrpGuidage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpLandingGap
        '
        Me.ChpLandingGap.BackColor = System.Drawing.SystemColors.Window
        Me.ChpLandingGap.CustomNumFormat = ""
        Me.ChpLandingGap.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLandingGap.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpLandingGap.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpLandingGap.Format = GaldaNex.TextBoxPlus.FormatType.NumbType
        Me.ChpLandingGap.FormatNumType = GaldaNex.TextBoxPlus.NumType.NoneType
        Me.ChpLandingGap.Location = New System.Drawing.Point(262, 51)
        Me.ChpLandingGap.Name = "ChpLandingGap"
        Me.ChpLandingGap.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpLandingGap.Size = New System.Drawing.Size(108, 20)
        Me.ChpLandingGap.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLandingGap.TabIndex = 3
        Me.ChpLandingGap.Text = "0"
        Me.ChpLandingGap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLandingGap.TextHold = "0"
        Me.ChpLandingGap.Value = CType(0, Double)
        '
        'LblLandingGap
        '
        Appearance23.TextVAlignAsString = "Middle"
        Me.LblLandingGap.Appearance = Appearance23
        Me.LblLandingGap.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLandingGap.Location = New System.Drawing.Point(5, 51)
        Me.LblLandingGap.Name = "LblLandingGap"
        Me.LblLandingGap.Size = New System.Drawing.Size(251, 18)
        Me.LblLandingGap.TabIndex = 2
        Me.LblLandingGap.Text = "Espace entre la ligne de guidage et le texte"
        '
        'ChpDoglegLength
        '
        Me.ChpDoglegLength.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDoglegLength.CustomNumFormat = ""
        Me.ChpDoglegLength.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDoglegLength.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpDoglegLength.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpDoglegLength.Format = GaldaNex.TextBoxPlus.FormatType.NumbType
        Me.ChpDoglegLength.FormatNumType = GaldaNex.TextBoxPlus.NumType.NoneType
        Me.ChpDoglegLength.Location = New System.Drawing.Point(262, 25)
        Me.ChpDoglegLength.Name = "ChpDoglegLength"
        Me.ChpDoglegLength.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDoglegLength.Size = New System.Drawing.Size(108, 20)
        Me.ChpDoglegLength.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDoglegLength.TabIndex = 1
        Me.ChpDoglegLength.Text = "0"
        Me.ChpDoglegLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDoglegLength.TextHold = "0"
        Me.ChpDoglegLength.Value = CType(0, Double)
        '
        'LblDoglegLength
        '
        Appearance24.TextVAlignAsString = "Middle"
        Me.LblDoglegLength.Appearance = Appearance24
        Me.LblDoglegLength.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDoglegLength.Location = New System.Drawing.Point(5, 25)
        Me.LblDoglegLength.Name = "LblDoglegLength"
        Me.LblDoglegLength.Size = New System.Drawing.Size(251, 18)
        Me.LblDoglegLength.TabIndex = 0
        Me.LblDoglegLength.Text = "Longueur de la ligne de guidage"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPScrollbar
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 396)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPScrollbar
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(294, 396)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPScrollbar
        Me.BtnAppliquer.Location = New System.Drawing.Point(192, 396)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "&Appliquer"
        '
        'Tab
        '
        Me.Tab.BackColorInternal = System.Drawing.Color.Transparent
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.TabPage1)
        Me.Tab.Controls.Add(Me.TabPage2)
        Me.Tab.Location = New System.Drawing.Point(5, 5)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(385, 385)
        Me.Tab.TabIndex = 3
        UltraTab1.TabPage = Me.TabPage1
        UltraTab1.Text = "Texte"
        UltraTab2.TabPage = Me.TabPage2
        UltraTab2.Text = "Options"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(381, 359)
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'CFAcEtiquette
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(394, 434)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcEtiquette"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Texte étiquette"
        Me.TabPage1.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.GrpCalibrage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCalibrage.ResumeLayout(False)
        Me.GrpCalibrage.PerformLayout()
        CType(Me.CbObjectType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Calibrage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptMemorise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptCalibrage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpTexte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTexte.ResumeLayout(False)
        Me.GrpTexte.PerformLayout()
        CType(Me.OptFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptCache, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.GrpGuidage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpGuidage.ResumeLayout(False)
        Me.GrpGuidage.PerformLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents TabPage1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TabPage2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpCalibrage As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptCalibrage As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpDébit As GaldaNex.TextBoxPlus
    Friend WithEvents LabMarériel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpTexte As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptFrame As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptCache As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LblHauteur As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblSaisie As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptMemorise As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpTexte As GaldaNex.TextBoxPlus
    Friend WithEvents LblTexte As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpDiamètre As GaldaNex.TextBoxPlus
    Friend WithEvents ChpMatTxt As GaldaNex.TextBoxPlus
    Friend WithEvents Ds_Calibrage As TelreNex.DsAcDatas
    Friend WithEvents CbObjectType As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ChpTextHeight As GaldaNex.TextBoxPlus
    Friend WithEvents GrpGuidage As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblDoglegLength As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblLandingGap As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblArrowSize As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpArrowSize As GaldaNex.TextBoxPlus
    Friend WithEvents ChpLandingGap As GaldaNex.TextBoxPlus
    Friend WithEvents ChpDoglegLength As GaldaNex.TextBoxPlus
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LTypePline As System.Windows.Forms.RadioButton
    Friend WithEvents LTypeLine As System.Windows.Forms.RadioButton

End Class
