Partial Class CFsMateriel
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFsMateriel))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraEditorButton24 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("BtnNoAffaire")
        Dim Appearance1113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand18 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ClientsToObjet", -1)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoAffaire")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoClient")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Objet")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Adresse")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CodePostal")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ville")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Canton")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("sCom_ObjetToMat_Entete")
        Dim UltraGridBand19 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sCom_ObjetToMat_Entete", 0)
        Dim UltraGridBand20 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sCom_ObjetToMat_Entete", 1)
        Dim UltraGridBand21 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToReference", 2)
        Dim UltraGridBand22 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToMateriel", 2)
        Dim UltraGridBand23 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToPrefabrication", 2)
        Dim UltraGridBand24 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToDebitage", 2)
        Dim UltraGridBand25 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToDebitageRegroupe", 2)
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance470 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance537 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2713 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraEditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("OpenDwgName")
        Dim Appearance2714 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraEditorButton25 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("FindDwgName")
        Dim Appearance2716 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance484 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance485 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance479 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance480 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance147 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance492 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance493 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance486 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance741 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraEditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ListTarif")
        Dim Appearance533 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand29 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblListCatalogue", -1)
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Information")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataBaseName")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarif")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("URL")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdList")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdYear")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Loaded")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7921 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13148 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance153 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraEditorButton5 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ListTarif")
        Dim Appearance11225 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand30 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblListCatalogue", -1)
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Information")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataBaseName")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarif")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("URL")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdList")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdYear")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Loaded")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Appearance6.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbAdresse.DisplayLayout.Override.CellAppearance = Appearance6
        Me.CbAdresse.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbAdresse.DisplayLayout.Override.CellPadding = 0
        Appearance1104.BackColor = System.Drawing.SystemColors.Control
        Appearance1104.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance1104.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1104.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1104.BorderColor = System.Drawing.SystemColors.Window
        Me.CbAdresse.DisplayLayout.Override.GroupByRowAppearance = Appearance1104
        Appearance1.TextHAlignAsString = "Left"
        Me.CbAdresse.DisplayLayout.Override.HeaderAppearance = Appearance1
        Me.CbAdresse.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CbAdresse.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.CbAdresse.DisplayLayout.Override.RowAppearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.CbAdresse.DisplayLayout.Override.SelectedRowAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbAdresse.DisplayLayout.Override.TemplateAddRowAppearance = Appearance4
        Me.CbAdresse.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbAdresse.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbAdresse.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbAdresse.DisplayMember = "NomPrenom"
        Me.CbAdresse.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbAdresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbAdresse.Location = New System.Drawing.Point(362, 50)
        Me.CbAdresse.MaxDropDownItems = 20
        Me.CbAdresse.Name = "CbAdresse"
        Me.CbAdresse.Size = New System.Drawing.Size(235, 22)
        Me.CbAdresse.SyncWithCurrencyManager = True
        Me.CbAdresse.TabIndex = 21
        Me.CbAdresse.ValueMember = "NoClient"
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.OptNoSortie.Appearance = Appearance5
        Me.OptNoSortie.BackColor = System.Drawing.Color.Transparent
        Me.OptNoSortie.BackColorInternal = System.Drawing.Color.Transparent
        Appearance105.BackColor = System.Drawing.Color.Transparent
        Me.OptNoSortie.CheckedAppearance = Appearance105
        Me.OptNoSortie.Location = New System.Drawing.Point(92, 26)
        Me.OptNoSortie.Name = "OptNoSortie"
        Me.OptNoSortie.Size = New System.Drawing.Size(18, 20)
        Me.OptNoSortie.TabIndex = 19
        Me.CbAffaire.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbAffaire.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Appearance1113.Image = CType(resources.GetObject("Appearance182.Image"), Object)
        UltraEditorButton24.Appearance = Appearance1113
        UltraEditorButton24.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        UltraEditorButton24.Key = "BtnNoAffaire"
        Me.CbAffaire.ButtonsRight.Add(UltraEditorButton24)
        Me.CbAffaire.CalcManager = Me.UltraCalcManager
        Me.CbAffaire.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsEntete, "NoAffaire", True))
        Me.CbAffaire.DataSource = Me.BdsClientsToObjet
        Appearance34.BackColor = System.Drawing.SystemColors.Window
        Appearance34.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbAffaire.DisplayLayout.Appearance = Appearance34
        UltraGridColumn21.Header.VisiblePosition = 0
        UltraGridColumn22.Header.VisiblePosition = 1
        UltraGridColumn23.Header.VisiblePosition = 2
        UltraGridColumn24.Header.VisiblePosition = 3
        UltraGridColumn25.Header.VisiblePosition = 4
        UltraGridColumn26.Header.VisiblePosition = 5
        UltraGridColumn27.Header.VisiblePosition = 6
        UltraGridColumn28.Header.VisiblePosition = 7
        UltraGridBand18.Columns.AddRange(New Object() {UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28})
        Me.CbAffaire.DisplayLayout.BandsSerializer.Add(UltraGridBand18)
        Me.CbAffaire.DisplayLayout.BandsSerializer.Add(UltraGridBand19)
        Me.CbAffaire.DisplayLayout.BandsSerializer.Add(UltraGridBand20)
        Me.CbAffaire.DisplayLayout.BandsSerializer.Add(UltraGridBand21)
        Me.CbAffaire.DisplayLayout.BandsSerializer.Add(UltraGridBand22)
        Me.CbAffaire.DisplayLayout.BandsSerializer.Add(UltraGridBand23)
        Me.CbAffaire.DisplayLayout.BandsSerializer.Add(UltraGridBand24)
        Me.CbAffaire.DisplayLayout.BandsSerializer.Add(UltraGridBand25)
        Me.CbAffaire.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbAffaire.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        Appearance13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.CbAffaire.DisplayLayout.GroupByBox.Appearance = Appearance13
        Appearance6114.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbAffaire.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance6114
        Me.CbAffaire.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance470.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance470.BackColor2 = System.Drawing.SystemColors.Control
        Appearance470.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance470.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbAffaire.DisplayLayout.GroupByBox.PromptAppearance = Appearance470
        Me.CbAffaire.DisplayLayout.MaxColScrollRegions = 1
        Me.CbAffaire.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbAffaire.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance9.BackColor = System.Drawing.SystemColors.Highlight
        Appearance9.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbAffaire.DisplayLayout.Override.ActiveRowAppearance = Appearance9
        Me.CbAffaire.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbAffaire.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.CbAffaire.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbAffaire.DisplayLayout.Override.CellAppearance = Appearance10
        Me.CbAffaire.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbAffaire.DisplayLayout.Override.CellPadding = 0
        Appearance6113.BackColor = System.Drawing.SystemColors.Control
        Appearance6113.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance6113.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6113.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6113.BorderColor = System.Drawing.SystemColors.Window
        Me.CbAffaire.DisplayLayout.Override.GroupByRowAppearance = Appearance6113
        Appearance537.TextHAlignAsString = "Left"
        Me.CbAffaire.DisplayLayout.Override.HeaderAppearance = Appearance537
        Me.CbAffaire.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CbAffaire.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance119.BackColor = System.Drawing.SystemColors.Window
        Appearance119.BorderColor = System.Drawing.Color.Silver
        Me.CbAffaire.DisplayLayout.Override.RowAppearance = Appearance119
        Me.CbAffaire.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.CbAffaire.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbAffaire.DisplayLayout.Override.TemplateAddRowAppearance = Appearance11
        Me.CbAffaire.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbAffaire.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbAffaire.DisplayMember = "NoAffaire"
        Me.CbAffaire.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbAffaire.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbAffaire.Location = New System.Drawing.Point(707, 51)
        Me.CbAffaire.MaxDropDownItems = 20
        Me.CbAffaire.Name = "CbAffaire"
        Me.CbAffaire.Size = New System.Drawing.Size(253, 22)
        Me.CbAffaire.TabIndex = 15
        Me.CbAffaire.ValueMember = "NoAffaire"
        '
        'BdsClientsToObjet
        '
        Me.BdsClientsToObjet.DataMember = "ClientsToObjet"
        Me.BdsClientsToObjet.DataSource = Me.BdsClient
        '
        'ChpQte
        '
        Me.ChpQte.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsEntete, "Qte", True))
        Me.ChpQte.FormatString = "0.000"
        Me.ChpQte.Location = New System.Drawing.Point(115, 75)
        Me.ChpQte.Name = "ChpQte"
        Me.ChpQte.NullText = "1"
        Me.ChpQte.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpQte.Size = New System.Drawing.Size(125, 21)
        Me.ChpQte.TabIndex = 5
        Me.ChpQte.Value = 1.0R
        '
        'ChpDate
        '
        Me.ChpDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsEntete, "Date", True))
        Me.ChpDate.DateTime = New Date(2007, 10, 13, 0, 0, 0, 0)
        Me.ChpDate.Location = New System.Drawing.Point(115, 51)
        Me.ChpDate.MaskInput = "{date}"
        Me.ChpDate.Name = "ChpDate"
        Me.ChpDate.Size = New System.Drawing.Size(125, 21)
        Me.ChpDate.TabIndex = 3
        Me.ChpDate.Value = New Date(2007, 10, 13, 0, 0, 0, 0)
        '
        'LbLDwgName
        '
        Appearance2713.BackColor = System.Drawing.Color.Transparent
        Appearance2713.TextVAlignAsString = "Middle"
        Me.LbLDwgName.Appearance = Appearance2713
        Me.LbLDwgName.BackColorInternal = System.Drawing.Color.Transparent
        Me.LbLDwgName.Location = New System.Drawing.Point(257, 25)
        Me.LbLDwgName.Name = "LbLDwgName"
        Me.LbLDwgName.Size = New System.Drawing.Size(100, 20)
        Me.LbLDwgName.TabIndex = 6
        Me.LbLDwgName.Text = "Nom Dwg"
        '
        'ChpDwgName
        '
        Me.ChpDwgName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2714.Image = CType(resources.GetObject("Appearance196.Image"), Object)
        UltraEditorButton1.Appearance = Appearance2714
        UltraEditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        UltraEditorButton1.Key = "OpenDwgName"
        Appearance2716.Image = CType(resources.GetObject("Appearance197.Image"), Object)
        UltraEditorButton25.Appearance = Appearance2716
        UltraEditorButton25.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        UltraEditorButton25.Key = "FindDwgName"
        Me.ChpDwgName.ButtonsRight.Add(UltraEditorButton1)
        Me.ChpDwgName.ButtonsRight.Add(UltraEditorButton25)
        Me.ChpDwgName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BdsEntete, "DwgName", True))
        Me.ChpDwgName.Location = New System.Drawing.Point(362, 25)
        Me.ChpDwgName.Name = "ChpDwgName"
        Appearance484.BackColor = System.Drawing.Color.Red
        Me.ChpDwgName.NullTextAppearance = Appearance484
        Me.ChpDwgName.ReadOnly = True
        Me.ChpDwgName.Size = New System.Drawing.Size(598, 21)
        Me.ChpDwgName.TabIndex = 7
        '
        'LblDésignation
        '
        Appearance485.BackColor = System.Drawing.Color.Transparent
        Appearance485.TextVAlignAsString = "Middle"
        Me.LblDésignation.Appearance = Appearance485
        Me.LblDésignation.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDésignation.Location = New System.Drawing.Point(257, 154)
        Me.LblDésignation.Name = "LblDésignation"
        Me.LblDésignation.Size = New System.Drawing.Size(100, 20)
        Me.LblDésignation.TabIndex = 12
        Me.LblDésignation.Text = "Désignation"
        '
        'ChpDésignation
        '
        Me.ChpDésignation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDésignation.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BdsEntete, "Désignation", True))
        Me.ChpDésignation.Location = New System.Drawing.Point(362, 154)
        Me.ChpDésignation.Name = "ChpDésignation"
        Appearance479.BackColor = System.Drawing.Color.Red
        Me.ChpDésignation.NullTextAppearance = Appearance479
        Me.ChpDésignation.Size = New System.Drawing.Size(598, 21)
        Me.ChpDésignation.TabIndex = 13
        '
        'LblChantier
        '
        Appearance480.BackColor = System.Drawing.Color.Transparent
        Appearance480.TextVAlignAsString = "Middle"
        Me.LblChantier.Appearance = Appearance480
        Me.LblChantier.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblChantier.Location = New System.Drawing.Point(615, 77)
        Me.LblChantier.Name = "LblChantier"
        Me.LblChantier.Size = New System.Drawing.Size(86, 20)
        Me.LblChantier.TabIndex = 16
        Me.LblChantier.Text = "Chantier"
        '
        'ChpChantier
        '
        Me.ChpChantier.AcceptsReturn = True
        Me.ChpChantier.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpChantier.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BdsEntete, "Chantier", True))
        Me.ChpChantier.Location = New System.Drawing.Point(707, 77)
        Me.ChpChantier.Multiline = True
        Me.ChpChantier.Name = "ChpChantier"
        Appearance147.BackColor = System.Drawing.Color.Red
        Me.ChpChantier.NullTextAppearance = Appearance147
        Me.ChpChantier.Size = New System.Drawing.Size(253, 72)
        Me.ChpChantier.TabIndex = 17
        '
        'LblObjet
        '
        Appearance492.BackColor = System.Drawing.Color.Transparent
        Appearance492.TextVAlignAsString = "Middle"
        Me.LblObjet.Appearance = Appearance492
        Me.LblObjet.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblObjet.Location = New System.Drawing.Point(257, 77)
        Me.LblObjet.Name = "LblObjet"
        Me.LblObjet.Size = New System.Drawing.Size(100, 20)
        Me.LblObjet.TabIndex = 10
        Me.LblObjet.Text = "Objet"
        '
        'ChpObjet
        '
        Me.ChpObjet.AcceptsReturn = True
        Me.ChpObjet.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BdsEntete, "Objet", True))
        Me.ChpObjet.Location = New System.Drawing.Point(362, 77)
        Me.ChpObjet.Multiline = True
        Me.ChpObjet.Name = "ChpObjet"
        Appearance493.BackColor = System.Drawing.Color.Red
        Me.ChpObjet.NullTextAppearance = Appearance493
        Me.ChpObjet.Size = New System.Drawing.Size(235, 70)
        Me.ChpObjet.TabIndex = 11
        '
        'LblNoClient
        '
        Appearance486.BackColor = System.Drawing.Color.Transparent
        Appearance486.TextVAlignAsString = "Middle"
        Me.LblNoClient.Appearance = Appearance486
        Me.LblNoClient.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNoClient.Location = New System.Drawing.Point(257, 52)
        Me.LblNoClient.Name = "LblNoClient"
        Me.LblNoClient.Size = New System.Drawing.Size(100, 20)
        Me.LblNoClient.TabIndex = 8
        Me.LblNoClient.Text = "No Client"
        '
        'LblNoAffaire
        '
        Appearance741.BackColor = System.Drawing.Color.Transparent
        Appearance741.TextVAlignAsString = "Middle"
        Me.LblNoAffaire.Appearance = Appearance741
        Me.LblNoAffaire.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNoAffaire.Location = New System.Drawing.Point(615, 54)
        Me.LblNoAffaire.Name = "LblNoAffaire"
        Me.LblNoAffaire.Size = New System.Drawing.Size(86, 17)
        Me.LblNoAffaire.TabIndex = 14
        Me.LblNoAffaire.Text = "No Affaire"
        '
        'LblQte
        '
        Appearance46.BackColor = System.Drawing.Color.Transparent
        Appearance46.TextVAlignAsString = "Middle"
        Me.LblQte.Appearance = Appearance46
        Me.LblQte.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblQte.Location = New System.Drawing.Point(10, 77)
        Me.LblQte.Name = "LblQte"
        Me.LblQte.Size = New System.Drawing.Size(100, 20)
        Me.LblQte.TabIndex = 4
        Me.LblQte.Text = "Qte"
        '
        'LblDate
        '
        Appearance8112.BackColor = System.Drawing.Color.Transparent
        Appearance8112.TextVAlignAsString = "Middle"
        Me.LblDate.Appearance = Appearance8112
        Me.LblDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDate.Location = New System.Drawing.Point(10, 51)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(100, 20)
        Me.LblDate.TabIndex = 2
        Me.LblDate.Text = "Date"
        '
        'LblNoSortie
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.TextVAlignAsString = "Middle"
        Me.LblNoSortie.Appearance = Appearance14
        Me.LblNoSortie.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNoSortie.Location = New System.Drawing.Point(10, 25)
        Me.LblNoSortie.Name = "LblNoSortie"
        Me.LblNoSortie.Size = New System.Drawing.Size(100, 20)
        Me.LblNoSortie.TabIndex = 0
        Me.LblNoSortie.Text = "No Sortie"
        '
        'ChpNoSortie
        '
        Me.ChpNoSortie.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BdsEntete, "NoSortie", True))
        Me.ChpNoSortie.Location = New System.Drawing.Point(115, 25)
        Me.ChpNoSortie.Name = "ChpNoSortie"
        Me.ChpNoSortie.Nullable = False
        Me.ChpNoSortie.NullText = "1"
        Appearance15.BackColor = System.Drawing.Color.Red
        Me.ChpNoSortie.NullTextAppearance = Appearance15
        Me.ChpNoSortie.Size = New System.Drawing.Size(125, 21)
        Me.ChpNoSortie.TabIndex = 1
        Me.ChpNoSortie.Text = "1"
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'BdsEntete
        '
        Me.BdsEntete.DataMember = "sMat_Entete"
        Me.BdsEntete.DataSource = Me.Ds_Datas
        Me.BdsEntete.Sort = ""
        '
        'Ds_Datas
        '
        Me.Ds_Datas.DataSetName = "DsDatas"
        Me.Ds_Datas.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BdsClient
        '
        Me.BdsClient.DataMember = "sCom_Client"
        Me.BdsClient.DataSource = Me.Ds_Datas
        '
        'CbDefTarif
        '
        Me.CbDefTarif.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance533.Image = CType(resources.GetObject("Appearance90.Image"), Object)
        UltraEditorButton4.Appearance = Appearance533
        UltraEditorButton4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        UltraEditorButton4.Key = "ListTarif"
        Me.CbDefTarif.ButtonsRight.Add(UltraEditorButton4)
        Me.CbDefTarif.CalcManager = Me.UltraCalcManager
        Me.CbDefTarif.DataMember = "TblListCatalogue"
        Me.CbDefTarif.DataSource = Me.Ds_Catalogue
        Appearance30.BackColor = System.Drawing.SystemColors.Window
        Appearance30.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbDefTarif.DisplayLayout.Appearance = Appearance30
        Me.CbDefTarif.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn57.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn57.Header.VisiblePosition = 0
        UltraGridColumn57.Width = 100
        UltraGridColumn58.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn58.Header.VisiblePosition = 2
        UltraGridColumn59.Header.VisiblePosition = 3
        UltraGridColumn59.Hidden = True
        UltraGridColumn60.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn60.Header.VisiblePosition = 5
        UltraGridColumn60.Hidden = True
        UltraGridColumn61.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn61.Header.VisiblePosition = 7
        UltraGridColumn61.Hidden = True
        UltraGridColumn62.Header.VisiblePosition = 4
        UltraGridColumn62.Hidden = True
        UltraGridColumn63.Header.VisiblePosition = 6
        UltraGridColumn63.Hidden = True
        UltraGridColumn64.Header.VisiblePosition = 1
        UltraGridBand29.Columns.AddRange(New Object() {UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64})
        Me.CbDefTarif.DisplayLayout.BandsSerializer.Add(UltraGridBand29)
        Me.CbDefTarif.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbDefTarif.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        Appearance28.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance28.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance28.BorderColor = System.Drawing.SystemColors.Window
        Me.CbDefTarif.DisplayLayout.GroupByBox.Appearance = Appearance28
        Appearance29.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbDefTarif.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance29
        Me.CbDefTarif.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7921.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance7921.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7921.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7921.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbDefTarif.DisplayLayout.GroupByBox.PromptAppearance = Appearance7921
        Me.CbDefTarif.DisplayLayout.MaxColScrollRegions = 1
        Me.CbDefTarif.DisplayLayout.MaxRowScrollRegions = 1
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Appearance18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbDefTarif.DisplayLayout.Override.ActiveCellAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.SystemColors.Highlight
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbDefTarif.DisplayLayout.Override.ActiveRowAppearance = Appearance19
        Me.CbDefTarif.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbDefTarif.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Me.CbDefTarif.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Appearance21.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbDefTarif.DisplayLayout.Override.CellAppearance = Appearance21
        Me.CbDefTarif.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbDefTarif.DisplayLayout.Override.CellPadding = 0
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.CbDefTarif.DisplayLayout.Override.GroupByRowAppearance = Appearance12
        Appearance16.TextHAlignAsString = "Left"
        Me.CbDefTarif.DisplayLayout.Override.HeaderAppearance = Appearance16
        Me.CbDefTarif.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CbDefTarif.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance13148.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbDefTarif.DisplayLayout.Override.RowAlternateAppearance = Appearance13148
        Appearance153.BackColor = System.Drawing.SystemColors.Window
        Appearance153.BorderColor = System.Drawing.Color.Silver
        Me.CbDefTarif.DisplayLayout.Override.RowAppearance = Appearance153
        Me.CbDefTarif.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbDefTarif.DisplayLayout.Override.TemplateAddRowAppearance = Appearance17
        Me.CbDefTarif.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbDefTarif.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbDefTarif.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbDefTarif.DisplayMember = "Tarif"
        Me.CbDefTarif.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbDefTarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDefTarif.Location = New System.Drawing.Point(109, 4)
        Me.CbDefTarif.MaxDropDownItems = 15
        Me.CbDefTarif.Name = "CbDefTarif"
        Me.CbDefTarif.Size = New System.Drawing.Size(857, 22)
        Me.CbDefTarif.TabIndex = 23
        Me.CbDefTarif.ValueMember = "Tarif"
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BdsTarif
        '
        Me.BdsTarif.AllowNew = False
        Me.BdsTarif.DataMember = "Article Tarifs"
        Me.BdsTarif.DataSource = Me.Ds_Catalogue
        '
        'CbTarif
        '
        Appearance11225.Image = CType(resources.GetObject("Appearance152.Image"), Object)
        UltraEditorButton5.Appearance = Appearance11225
        UltraEditorButton5.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        UltraEditorButton5.Key = "ListTarif"
        Me.CbTarif.ButtonsRight.Add(UltraEditorButton5)
        Me.CbTarif.CalcManager = Me.UltraCalcManager
        Me.CbTarif.DataMember = "TblListCatalogue"
        Me.CbTarif.DataSource = Me.Ds_Catalogue
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbTarif.DisplayLayout.Appearance = Appearance27
        Me.CbTarif.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn65.Header.VisiblePosition = 0
        UltraGridColumn66.Header.VisiblePosition = 1
        UltraGridColumn67.Header.VisiblePosition = 2
        UltraGridColumn68.Header.VisiblePosition = 3
        UltraGridColumn69.Header.VisiblePosition = 4
        UltraGridColumn70.Header.VisiblePosition = 5
        UltraGridColumn71.Header.VisiblePosition = 6
        UltraGridColumn72.Header.VisiblePosition = 7
        UltraGridBand30.Columns.AddRange(New Object() {UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72})
        Me.CbTarif.DisplayLayout.BandsSerializer.Add(UltraGridBand30)
        Me.CbTarif.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbTarif.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        Appearance22.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance22.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.GroupByBox.Appearance = Appearance22
        Appearance23.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance23
        Me.CbTarif.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance24.BackColor2 = System.Drawing.SystemColors.Control
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.PromptAppearance = Appearance24
        Me.CbTarif.DisplayLayout.MaxColScrollRegions = 1
        Me.CbTarif.DisplayLayout.MaxRowScrollRegions = 1
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbTarif.DisplayLayout.Override.ActiveCellAppearance = Appearance25
    End Sub

End Class
