Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinCalcManager
Imports Infragistics.Win.UltraWinStatusBar

Partial Class CFCatalogue
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


#Region "Bandes"

    ''' <summary>
    ''' Sets up the article band: tariff and number columns, description, label and unit. Every key
    ''' passed to Columns() must exist in the band's data source, or the lookup fails.
    ''' </summary>
    Private Sub GridArticleTexteInitBand_0(ByVal GridBand As UltraGridBand)
        ' This switches off OS theming for the whole grid, not just this band, so the colours and
        ' row-selector style set below are drawn as given.
        GridArticleTexte.UseOsThemes = DefaultableBoolean.False

        Dim ColTarif As UltraGridColumn = GridBand.Columns("Tarif")
        ColTarif.Header.Caption = "Tarif"
        ColTarif.CellActivation = Activation.NoEdit
        ColTarif.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        ColTarif.CellMultiLine = DefaultableBoolean.False
        ColTarif.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        ColTarif.Hidden = True
        ColTarif.AllowRowFiltering = DefaultableBoolean.False
        ColTarif.Width = 75

        Dim ColTarifSSIV As UltraGridColumn = GridBand.Columns("TarifSSIV")
        ColTarifSSIV.Header.Caption = "Tarif SSIV"
        ColTarifSSIV.CellActivation = Activation.NoEdit
        ColTarifSSIV.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        ColTarifSSIV.CellMultiLine = DefaultableBoolean.False
        ColTarifSSIV.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        ColTarifSSIV.Hidden = True
        ColTarifSSIV.AllowRowFiltering = DefaultableBoolean.False
        ColTarifSSIV.Width = 75

        Dim ColNoSSIV As UltraGridColumn = GridBand.Columns("NoSSIV")
        ColNoSSIV.Header.Caption = "No SSIV"
        ColNoSSIV.CellActivation = Activation.NoEdit
        ColNoSSIV.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        ColNoSSIV.Hidden = True
        ColNoSSIV.AllowRowFiltering = DefaultableBoolean.False
        ColNoSSIV.Width = 75

        Dim ColEDVSSIV As UltraGridColumn = GridBand.Columns("EDVSSIV")
        ColEDVSSIV.Header.Caption = "EDV SSIV"
        ColEDVSSIV.CellActivation = Activation.NoEdit
        ColEDVSSIV.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        ColEDVSSIV.Hidden = True
        ColEDVSSIV.AllowRowFiltering = DefaultableBoolean.False
        ColEDVSSIV.Width = 75

        Dim ColTarifCAN As UltraGridColumn = GridBand.Columns("TarifCAN")
        ColTarifCAN.Header.Caption = "Tarif CAN"
        ColTarifCAN.CellActivation = Activation.AllowEdit
        ColTarifCAN.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColTarifCAN.Hidden = False
        ColTarifCAN.AllowRowFiltering = DefaultableBoolean.False
        ColTarifCAN.Width = 65
        ' The three format sections are positive, negative and zero. The empty middle section lets
        ' negative values use the first one, and '' shows zero as a blank cell. For example, 7
        ' shows as "007" and 0 shows as nothing.
        ColTarifCAN.Format = "000;;''"

        Dim ColNoCAN As UltraGridColumn = GridBand.Columns("NoCAN")
        ColNoCAN.Header.Caption = "No CAN"
        ColNoCAN.CellActivation = Activation.AllowEdit
        ColNoCAN.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoCAN.Hidden = False
        ColNoCAN.AllowRowFiltering = DefaultableBoolean.False
        ColNoCAN.Width = 65
        ' Same three-section pattern: 12.5 shows as "012.500" and zero shows blank.
        ColNoCAN.Format = "000.000;;''"

        Dim ColNoFabriquant As UltraGridColumn = GridBand.Columns("NoFabriquant")
        ColNoFabriquant.Hidden = True
        ColNoFabriquant.Header.Caption = "No Fabriquant"
        ColNoFabriquant.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoFabriquant.CellMultiLine = DefaultableBoolean.False
        ColNoFabriquant.AllowRowFiltering = DefaultableBoolean.False
        ColNoFabriquant.Width = 75

        ' No Article and Désignation are the only columns in this band with filtering on. The
        ' band-level setting further down does not override these per-column False values.
        Dim ColNoArticle As UltraGridColumn = GridBand.Columns("NoArticle")
        ColNoArticle.Hidden = False
        ColNoArticle.Header.Caption = "No Article"
        ColNoArticle.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoArticle.CellMultiLine = DefaultableBoolean.False
        ColNoArticle.AllowRowFiltering = DefaultableBoolean.True
        ColNoArticle.Width = 100

        Dim ColDésignation As UltraGridColumn = GridBand.Columns("Désignation")
        ColDésignation.Hidden = False
        ColDésignation.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ' Multi-line text works with RowSizing.AutoFree below: a row grows to fit its text, up to
        ' RowSizingAutoMaxLines (5) lines.
        ColDésignation.CellMultiLine = DefaultableBoolean.True
        ColDésignation.AllowRowFiltering = DefaultableBoolean.True
        ColDésignation.Width = 200

        Dim ColLibellé As UltraGridColumn = GridBand.Columns("Libellé")
        ColLibellé.Hidden = False
        ColLibellé.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColLibellé.CellMultiLine = DefaultableBoolean.True
        ColLibellé.AllowRowFiltering = DefaultableBoolean.False
        ColLibellé.Width = 200

        Dim ColUnité As UltraGridColumn = GridBand.Columns("Unité")
        ColUnité.Hidden = False
        ColUnité.Header.Caption = "Unité"
        ColUnité.AllowRowFiltering = DefaultableBoolean.False
        ColUnité.Width = 75
        ' DropDownValidate checks typed text against the DpdUnité list, so a unit must match one
        ' of its entries.
        ColUnité.Style = ColumnStyle.DropDownValidate
        ColUnité.ValueList = DpdUnité

        Dim ColIndice1 As UltraGridColumn = GridBand.Columns("Indice1")
        ColIndice1.Hidden = True
        ColIndice1.Header.Caption = "Indice 1"
        ColIndice1.AllowRowFiltering = DefaultableBoolean.False
        ColIndice1.Width = 50

        Dim ColIndice2 As UltraGridColumn = GridBand.Columns("Indice2")
        ColIndice2.Hidden = True
        ColIndice2.Header.Caption = "Indice 2"
        ColIndice2.AllowRowFiltering = DefaultableBoolean.False
        ColIndice2.Width = 50

        Dim ColIndice3 As UltraGridColumn = GridBand.Columns("Indice3")
        ColIndice3.Hidden = True
        ColIndice3.Header.Caption = "Indice 3"
        ColIndice3.AllowRowFiltering = DefaultableBoolean.False
        ColIndice3.Width = 50

        Dim ColArticlePourcent As UltraGridColumn = GridBand.Columns("ArticlePourcent")
        ColArticlePourcent.Hidden = True
        ColArticlePourcent.Header.Caption = "Article Pourcent"
        ColArticlePourcent.AllowRowFiltering = DefaultableBoolean.False
        ColArticlePourcent.Width = 75

        Dim ColSymbole As UltraGridColumn = GridBand.Columns("Symbole")
        ColSymbole.Hidden = True
        ColSymbole.Header.Caption = "Symbole"
        ColSymbole.AllowRowFiltering = DefaultableBoolean.False
        ColSymbole.Width = 65

        Dim ColVue As UltraGridColumn = GridBand.Columns("Vue")
        ColVue.Hidden = True
        ColVue.Header.Caption = "Vue"
        ColVue.AllowRowFiltering = DefaultableBoolean.False
        ColVue.Width = 65

        ' These overrides apply to the article band only. The price band sets its own overrides in
        ' GridArticleTexteInitBand_1.
        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            ' The template add row stays fixed at the bottom of the band, so a new article is
            ' always entered there, whatever the scroll position.
            .AllowAddNew = AllowAddNew.FixedAddRowOnBottom
            .AllowColMoving = AllowColMoving.NotAllowed
            ' Column sizing is free here but set to None in the price band, so only article
            ' columns can be resized by the user.
            .AllowColSizing = AllowColSizing.Free
            .AllowColSwapping = AllowColSwapping.NotAllowed
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.Default
            .RowSizing = RowSizing.AutoFree

            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1

            ' The maroon separator is drawn only next to summary rows.
            .SpecialRowSeparator = SpecialRowSeparator.SummaryRow
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

            .SelectedRowAppearance.BackColor = Color.Silver

            .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)
            .RowAlternateAppearance.ForeColor = Color.Black

            'FILTRER
            .AllowRowFiltering = DefaultableBoolean.True

            ' Filtering goes through a filter row at the top of the band, not through header
            ' drop-downs.
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
            ' 'DéclinchementDataApresChaqueSaisie'
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            ' 'Affichage Comparaison (< > =)'
            .FilterOperatorLocation = FilterOperatorLocation.Hidden
            ' 'DisplayListOpérand'
            .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
            ' 'OpérandeParDefaut'
            .FilterOperatorDefaultValue = FilterOperatorDefaultValue.StartsWith
            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = Color.LightYellow

        End With

    End Sub

    ''' <summary>
    ''' Sets up the price-line band: table, dimension, net price, factors, times, hourly rate, gross
    ''' and prefab prices. As in band 0, each column key must exist in the data source.
    ''' </summary>
    Private Sub GridArticleTexteInitBand_1(ByVal GridBand As UltraGridBand)

        Dim ColTarif As UltraGridColumn = GridBand.Columns("Tarif")
        ColTarif.Header.Caption = "Tarif"
        ColTarif.Hidden = True
        ColTarif.CellActivation = Activation.NoEdit
        ColTarif.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        ColTarif.CellMultiLine = DefaultableBoolean.False
        ColTarif.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        ColTarif.AllowRowFiltering = DefaultableBoolean.False
        ColTarif.Width = 75

        Dim ColNoArticle1 As UltraGridColumn = GridBand.Columns("NoArticle")
        ColNoArticle1.Header.Caption = "No Article"
        ColNoArticle1.Width = 75
        ColNoArticle1.Hidden = True
        ColNoArticle1.CellActivation = Activation.NoEdit
        ColNoArticle1.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoArticle1.CellMultiLine = DefaultableBoolean.False
        ColNoArticle1.AllowRowFiltering = DefaultableBoolean.False

        Dim ColEDV As UltraGridColumn = GridBand.Columns("EDV")
        ColEDV.Header.Caption = "EDV"
        ColEDV.Width = 75
        ColEDV.Hidden = False
        ColEDV.CellActivation = Activation.NoEdit
        ColEDV.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        ColEDV.CellMultiLine = DefaultableBoolean.False
        ColEDV.AllowRowFiltering = DefaultableBoolean.False
        ' DefaultCellValue seeds the cell when a row is started from the add row. It does not
        ' change rows that already exist.
        ColEDV.DefaultCellValue = 0

        Dim ColNoTabelle As UltraGridColumn = GridBand.Columns("NoTabelle")
        ColNoTabelle.Header.Caption = "No Tabelle"
        ColNoTabelle.Width = 70
        ColNoTabelle.Hidden = False
        ColNoTabelle.CellActivation = Activation.AllowEdit
        ColNoTabelle.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoTabelle.CellMultiLine = DefaultableBoolean.False
        ColNoTabelle.AllowRowFiltering = DefaultableBoolean.False
        ColNoTabelle.DefaultCellValue = 0
        ' NoTabelle is edited through CbTarifToTabelles. With DropDownList the user can only pick
        ' an entry from that combo and cannot type free text.
        ColNoTabelle.EditorComponent = (CbTarifToTabelles)
        ColNoTabelle.Style = ColumnStyle.DropDownList

        Dim ColNoSSIV As UltraGridColumn = GridBand.Columns("NoSSIV")
        ColNoSSIV.Header.Caption = "No SSIV"
        ColNoSSIV.Width = 50
        ColNoSSIV.Hidden = True
        ColNoSSIV.CellActivation = Activation.AllowEdit
        ColNoSSIV.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoSSIV.CellMultiLine = DefaultableBoolean.False
        ColNoSSIV.AllowRowFiltering = DefaultableBoolean.False
        ColNoSSIV.DefaultCellValue = 0

        Dim ColNoCAN As UltraGridColumn = GridBand.Columns("NoCAN")
        ColNoCAN.Header.Caption = "No CAN"
        ColNoCAN.Width = 50
        ColNoCAN.Hidden = True
        ColNoCAN.CellActivation = Activation.NoEdit
        ColNoCAN.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoCAN.CellMultiLine = DefaultableBoolean.False
        ColNoCAN.AllowRowFiltering = DefaultableBoolean.False
        ColNoCAN.DefaultCellValue = 0

        Dim col As UltraGridColumn = GridBand.Columns("Dimension")
        col.Header.Caption = "Dimension"
        col.Width = 100
        col.Hidden = False
        col.CellActivation = Activation.AllowEdit
        col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        col.CellMultiLine = DefaultableBoolean.False
        col.AllowRowFiltering = DefaultableBoolean.False
        ' Text columns start new rows with an empty string and numeric columns start with 0, so
        ' new cells are never null.
        col.DefaultCellValue = ""
        ' Typed dimensions are validated against the DpdDimension list, the same way Unité is in
        ' the article band.
        col.Style = ColumnStyle.DropDownValidate
        col.ValueList = DpdDimension

        Dim coll As UltraGridColumn = GridBand.Columns("Dimension1")
        coll.Header.Caption = "Dimension 1"
        coll.Width = 50
        coll.Hidden = True
        coll.CellActivation = Activation.AllowEdit
        coll.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        coll.CellMultiLine = DefaultableBoolean.False
        coll.AllowRowFiltering = DefaultableBoolean.False
        coll.DefaultCellValue = ""

        Dim colll As UltraGridColumn = GridBand.Columns("Saisie")
        colll.Header.Caption = "Saisie"
        colll.Width = 50
        colll.Hidden = True
        colll.CellActivation = Activation.AllowEdit
        colll.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        colll.CellMultiLine = DefaultableBoolean.False
        colll.AllowRowFiltering = DefaultableBoolean.False
        colll.DefaultCellValue = ""

        Dim collll As UltraGridColumn = GridBand.Columns("Unité")
        collll.Header.Caption = "Unité"
        collll.Width = 75
        collll.Hidden = True
        collll.CellActivation = Activation.NoEdit
        collll.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        collll.CellMultiLine = DefaultableBoolean.False
        collll.AllowRowFiltering = DefaultableBoolean.False
        collll.DefaultCellValue = ""

        Dim c As UltraGridColumn = GridBand.Columns("PrixNet")
        c.Header.Caption = "PrixNet"
        c.Width = 75
        c.Hidden = False
        c.CellActivation = Activation.AllowEdit
        c.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        c.CellMultiLine = DefaultableBoolean.False
        c.AllowRowFiltering = DefaultableBoolean.False
        c.DefaultCellValue = 0
        ' "0.00" always shows two decimals: 12.5 shows as "12.50".
        c.Format = "0.00"
        c.CellAppearance.TextHAlign = HAlign.Right

        Dim cc As UltraGridColumn = GridBand.Columns("RabaisNet")
        cc.Header.Caption = "Rabais Net"
        cc.Width = 50
        cc.Hidden = True
        cc.CellActivation = Activation.AllowEdit
        cc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        cc.CellMultiLine = DefaultableBoolean.False
        cc.AllowRowFiltering = DefaultableBoolean.False
        cc.DefaultCellValue = 0
        cc.Format = "0.00"
        cc.CellAppearance.TextHAlign = HAlign.Right

        Dim ccc As UltraGridColumn = GridBand.Columns("FacteurMatériel")
        ccc.Header.Caption = "Facteur Matériel"
        ccc.Width = 75
        ccc.Hidden = False
        ccc.CellActivation = Activation.AllowEdit
        ccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ccc.CellMultiLine = DefaultableBoolean.False
        ccc.AllowRowFiltering = DefaultableBoolean.False
        ' Both factors start at 1, while the price and time columns start at 0.
        ccc.DefaultCellValue = 1
        ' "0.000" shows three decimals: 1.25 shows as "1.250".
        ccc.Format = "0.000"
        ccc.CellAppearance.TextHAlign = HAlign.Right

        Dim cccc As UltraGridColumn = GridBand.Columns("FacteurAchat")
        cccc.Header.Caption = "Facteur Achat"
        cccc.Width = 50
        cccc.Hidden = True
        cccc.CellActivation = Activation.AllowEdit
        cccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        cccc.CellMultiLine = DefaultableBoolean.False
        cccc.AllowRowFiltering = DefaultableBoolean.False
        cccc.DefaultCellValue = 1
        cccc.Format = "0.000"
        cccc.CellAppearance.TextHAlign = HAlign.Right

        Dim ccccc As UltraGridColumn = GridBand.Columns("TempsPréparation")
        ccccc.Header.Caption = "Temps Préparation"
        ccccc.Width = 50
        ccccc.Hidden = True
        ccccc.CellActivation = Activation.AllowEdit
        ccccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ccccc.CellMultiLine = DefaultableBoolean.False
        ccccc.AllowRowFiltering = DefaultableBoolean.False
        ccccc.DefaultCellValue = 0
        ccccc.Format = "0.000"
        ccccc.CellAppearance.TextHAlign = HAlign.Right

        Dim cccccc As UltraGridColumn = GridBand.Columns("TempsFabrication")
        cccccc.Header.Caption = "Temps Fabrication"
        cccccc.Width = 50
        cccccc.Hidden = True
        cccccc.CellActivation = Activation.AllowEdit
        cccccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        cccccc.CellMultiLine = DefaultableBoolean.False
        cccccc.AllowRowFiltering = DefaultableBoolean.False
        cccccc.DefaultCellValue = 0
        cccccc.Format = "0.000"
        cccccc.CellAppearance.TextHAlign = HAlign.Right

        Dim ccccccc As UltraGridColumn = GridBand.Columns("TempsMontage")
        ccccccc.Header.Caption = "Temps Montage"
        ccccccc.Width = 75
        ccccccc.Hidden = False
        ccccccc.CellActivation = Activation.AllowEdit
        ccccccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ccccccc.CellMultiLine = DefaultableBoolean.False
        ccccccc.AllowRowFiltering = DefaultableBoolean.False
        ccccccc.DefaultCellValue = 0
        ' The parentheses and h are not numeric placeholders, so they print as literal text: 1.5
        ' shows as "1.500(h)".
        ccccccc.Format = "0.000(h)"
        ccccccc.CellAppearance.TextHAlign = HAlign.Right

        Dim cccccccc As UltraGridColumn = GridBand.Columns("PrixRégie")
        cccccccc.Header.Caption = "Prix Régie"
        cccccccc.Width = 50
        cccccccc.Hidden = True
        cccccccc.CellActivation = Activation.AllowEdit
        cccccccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        cccccccc.CellMultiLine = DefaultableBoolean.False
        cccccccc.AllowRowFiltering = DefaultableBoolean.False
        cccccccc.DefaultCellValue = 0
        cccccccc.Format = "0.00"
        cccccccc.CellAppearance.TextHAlign = HAlign.Right

        Dim ccccccccc As UltraGridColumn = GridBand.Columns("PrixHeure")
        ccccccccc.Header.Caption = "Prix Heure"
        ccccccccc.Width = 75
        ccccccccc.Hidden = False
        ccccccccc.CellActivation = Activation.AllowEdit
        ccccccccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ccccccccc.CellMultiLine = DefaultableBoolean.False
        ccccccccc.AllowRowFiltering = DefaultableBoolean.False
        ' The default is the editor's text at the moment this method runs. Changing ChpDefNoEDV
        ' afterwards has no effect on new rows until the band is set up again.
        ccccccccc.DefaultCellValue = ChpDefNoEDV.Text
        ccccccccc.Format = "0.00"
        ccccccccc.CellAppearance.TextHAlign = HAlign.Right

        Dim cccccccccc As UltraGridColumn = GridBand.Columns("PrixMetré")
        cccccccccc.Header.Caption = "Prix Metré"
        cccccccccc.Width = 50
        cccccccccc.Hidden = True
        cccccccccc.CellActivation = Activation.AllowEdit
        cccccccccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        cccccccccc.CellMultiLine = DefaultableBoolean.False
        cccccccccc.AllowRowFiltering = DefaultableBoolean.False
        cccccccccc.DefaultCellValue = 0
        cccccccccc.Format = "0.00"
        cccccccccc.CellAppearance.TextHAlign = HAlign.Right

        Dim ccccccccccc As UltraGridColumn = GridBand.Columns("PrixBrut")
        ccccccccccc.Header.Caption = "PrixBrut"
        ccccccccccc.Width = 75
        ccccccccccc.Hidden = False
        ' PrixBrut is NoEdit with CellSelect, so the cell can be selected but its value cannot be
        ' typed over in the grid.
        ccccccccccc.CellActivation = Activation.NoEdit
        ccccccccccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        ccccccccccc.CellMultiLine = DefaultableBoolean.False
        ccccccccccc.AllowRowFiltering = DefaultableBoolean.False
        ccccccccccc.DefaultCellValue = 0
        ccccccccccc.Format = "0.00"
        ccccccccccc.CellAppearance.TextHAlign = HAlign.Right

        Dim cccccccccccc As UltraGridColumn = GridBand.Columns("PrixPrefab")
        cccccccccccc.Header.Caption = "PrixPrefab"
        cccccccccccc.Width = 75
        cccccccccccc.Hidden = False
        cccccccccccc.CellActivation = Activation.AllowEdit
        cccccccccccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        cccccccccccc.CellMultiLine = DefaultableBoolean.False
        cccccccccccc.AllowRowFiltering = DefaultableBoolean.False
        cccccccccccc.DefaultCellValue = 0
        cccccccccccc.Format = "0.00"
        cccccccccccc.CellAppearance.TextHAlign = HAlign.Right

        ' PrixFixe is hidden and NoEdit, so the False default it gets on new rows cannot be
        ' changed from this grid.
        Dim ccccccccccccc As UltraGridColumn = GridBand.Columns("PrixFixe")
        ccccccccccccc.Header.Caption = "Prix Fixe"
        ccccccccccccc.Width = 50
        ccccccccccccc.Hidden = True
        ccccccccccccc.CellActivation = Activation.NoEdit
        ccccccccccccc.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ccccccccccccc.CellMultiLine = DefaultableBoolean.False
        ccccccccccccc.AllowRowFiltering = DefaultableBoolean.False
        ccccccccccccc.DefaultCellValue = False

        ' These overrides apply to the price band only. Apart from column sizing, they repeat the
        ' add-row and appearance settings of the article band, so both bands look alike.
        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            .AllowAddNew = AllowAddNew.FixedAddRowOnBottom
            .AllowColMoving = AllowColMoving.NotAllowed
            ' Column sizing is None in this band, so the widths set above stay as given.
            .AllowColSizing = AllowColSizing.None
            .AllowColSwapping = AllowColSwapping.NotAllowed
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.Default
            .RowSizing = RowSizing.AutoFree

            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1

            .SpecialRowSeparator = SpecialRowSeparator.SummaryRow
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

            .SelectedRowAppearance.BackColor = Color.Silver

            .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)
            .RowAlternateAppearance.ForeColor = Color.Black

        End With
    End Sub
#End Region

End Class
