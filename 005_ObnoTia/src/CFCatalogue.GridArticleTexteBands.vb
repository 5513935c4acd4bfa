' Lays out the two bands of the GridArticleTexte Infragistics UltraGrid on the CFCatalogue form:
' band 0 holds the article rows and band 1 holds the price and time rows beneath them. Each method
' receives an UltraGridBand and looks up its columns by key, then sets caption, width, visibility,
' editability, display format, drop-down editor and default value for new rows. After the columns,
' each method applies band-wide Override settings for adding, deleting, sizing, colours and, in
' band 0 only, filtering. Every key used must exist in the band passed in. The form members
' DpdUnité, DpdDimension, CbTarifToTabelles and ChpDefNoEDV must already be created, because they
' are attached or read while the columns are set up.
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
    ''' Sets up the top-level article band. Most tariff and reference columns are hidden and
    ''' read-only, while NoArticle, Désignation, Libellé, Unité, TarifCAN and NoCAN are visible. The
    ''' band gets a fixed add row at the bottom and a filter row that works only on NoArticle and
    ''' Désignation.
    ''' </summary>
    Private Sub GridArticleTexteInitBand_0(ByVal GridBand As UltraGridBand)
        ' This is a grid-wide setting placed in the band 0 method, so it affects band 1 too.
        ' Turning off OS themes lets the colours set on appearances below be drawn instead of the
        ' theme's look.
        GridArticleTexte.UseOsThemes = DefaultableBoolean.False

        ' Hidden columns are still bound, so each row keeps its Tarif value for code to read even
        ' though the user never sees it. NoEdit together with the EditButton style stops any edit
        ' if the column is shown again.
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

        ' Unlike Tarif and TarifSSIV, NoSSIV and EDVSSIV leave CellMultiLine and Style at the band
        ' defaults. Only visibility, editability and width are fixed here.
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

        ' TarifCAN and NoCAN are the only visible columns here with AllowEdit, so a click goes
        ' straight into edit mode.
        Dim ColTarifCAN As UltraGridColumn = GridBand.Columns("TarifCAN")
        ColTarifCAN.Header.Caption = "Tarif CAN"
        ColTarifCAN.CellActivation = Activation.AllowEdit
        ColTarifCAN.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColTarifCAN.Hidden = False
        ColTarifCAN.AllowRowFiltering = DefaultableBoolean.False
        ColTarifCAN.Width = 65
        ' This is a three-section .NET format (positive; negative; zero). The empty middle section
        ' makes negatives use the first section with a minus sign, and the quoted empty literal
        ' shows zero as blank. For example, 7 shows as "007", -7 as "-007" and 0 as an empty cell.
        ColTarifCAN.Format = "000;;''"

        Dim ColNoCAN As UltraGridColumn = GridBand.Columns("NoCAN")
        ColNoCAN.Header.Caption = "No CAN"
        ColNoCAN.CellActivation = Activation.AllowEdit
        ColNoCAN.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoCAN.Hidden = False
        ColNoCAN.AllowRowFiltering = DefaultableBoolean.False
        ColNoCAN.Width = 65
        ' The format works the same way as for TarifCAN, but with three decimals. For example,
        ' 12.5 shows as "012.500" and 0 shows as an empty cell.
        ColNoCAN.Format = "000.000;;''"

        ' CellActivation is left at its default here, so Edit as the click action makes the cell
        ' editable if the column is ever unhidden.
        Dim ColNoFabriquant As UltraGridColumn = GridBand.Columns("NoFabriquant")
        ColNoFabriquant.Hidden = True
        ColNoFabriquant.Header.Caption = "No Fabriquant"
        ColNoFabriquant.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoFabriquant.CellMultiLine = DefaultableBoolean.False
        ColNoFabriquant.AllowRowFiltering = DefaultableBoolean.False
        ColNoFabriquant.Width = 75

        Dim ColNoArticle As UltraGridColumn = GridBand.Columns("NoArticle")
        ColNoArticle.Hidden = False
        ColNoArticle.Header.Caption = "No Article"
        ColNoArticle.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoArticle.CellMultiLine = DefaultableBoolean.False
        ' Band-level filtering is turned on in the Override below, but this column-level True and
        ' the False on the other columns take precedence. As a result, only NoArticle and
        ' Désignation get an input cell in the filter row.
        ColNoArticle.AllowRowFiltering = DefaultableBoolean.True
        ColNoArticle.Width = 100

        ' No caption is set for Désignation or Libellé, so their headers show the column key.
        Dim ColDésignation As UltraGridColumn = GridBand.Columns("Désignation")
        ColDésignation.Hidden = False
        ColDésignation.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ' Multi-line cells let long text wrap. Together with RowSizing.AutoFree and
        ' RowSizingAutoMaxLines = 5 in the Override, a row grows in height to fit up to five lines
        ' of Désignation or Libellé.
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
        ' With DropDownValidate, the user can pick from DpdUnité or type a value, and typed text
        ' is checked against that value list. The list therefore needs its items before the user
        ' edits this column.
        ColUnité.Style = ColumnStyle.DropDownValidate
        ColUnité.ValueList = DpdUnité

        ' Indice1 to Indice3, ArticlePourcent, Symbole and Vue are hidden with filtering off. They
        ' stay in each row as data without appearing on screen.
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

        ' These Override settings apply only to band 0. Band 1 gets its own Override in
        ' GridArticleTexteInitBand_1, so a change here does not carry over to it.
        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            ' The template add row stays pinned at the bottom of the band. Typing in it creates a
            ' new row, and the new row's cells are filled from each column's DefaultCellValue
            ' where one is set.
            .AllowAddNew = AllowAddNew.FixedAddRowOnBottom
            .AllowColMoving = AllowColMoving.NotAllowed
            .AllowColSizing = AllowColSizing.Free
            .AllowColSwapping = AllowColSwapping.NotAllowed
            ' AutoFree sizes each row to its content independently, capped at five lines, and
            ' still lets the user drag a row's height.
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.Default
            .RowSizing = RowSizing.AutoFree

            ' TemplateAddRow appearances style the empty prompt row. AddRowAppearance styles a row
            ' while it is being added, light yellow with blue text, so pending rows stand out from
            ' saved ones.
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

            ' Every other row gets a grey background so long article lists are easier to scan.
            ' Selected rows use Silver, set just above.
            .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)
            .RowAlternateAppearance.ForeColor = Color.Black

            'FILTRER
            .AllowRowFiltering = DefaultableBoolean.True

            ' The filter row shows combo operand cells and re-filters after every change to a
            ' filter cell. Because the operator is hidden, users cannot pick one, and StartsWith
            ' applies. For example, typing "AB" in the Désignation filter cell keeps only rows
            ' whose Désignation begins with "AB", and the list narrows again with each further
            ' keystroke.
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
            ' The filter row uses the same light yellow as rows being added.
            .FilterRowAppearance.BackColor = Color.LightYellow

        End With

    End Sub

    ''' <summary>
    ''' Sets up the child band of price, factor and time values. Most columns are editable and get a
    ''' DefaultCellValue, so a row created from the fixed add row starts with a number in each
    ''' field. This method sets no filter options and does not touch UseOsThemes, which band 0's
    ''' method already set for the whole grid.
    ''' </summary>
    Private Sub GridArticleTexteInitBand_1(ByVal GridBand As UltraGridBand)

        ' Tarif and NoArticle are hidden and read-only. They keep each row's values for code to
        ' use without showing them to the user.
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

        ' EDV is visible but NoEdit, so the user can see it but not change it. New rows start at
        ' 0.
        Dim ColEDV As UltraGridColumn = GridBand.Columns("EDV")
        ColEDV.Header.Caption = "EDV"
        ColEDV.Width = 75
        ColEDV.Hidden = False
        ColEDV.CellActivation = Activation.NoEdit
        ColEDV.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        ColEDV.CellMultiLine = DefaultableBoolean.False
        ColEDV.AllowRowFiltering = DefaultableBoolean.False
        ColEDV.DefaultCellValue = 0

        ' NoTabelle is edited through the CbTarifToTabelles component. The DropDownList style
        ' allows only values picked from its list, with no free typing, and new rows start at 0.
        Dim ColNoTabelle As UltraGridColumn = GridBand.Columns("NoTabelle")
        ColNoTabelle.Header.Caption = "No Tabelle"
        ColNoTabelle.Width = 70
        ColNoTabelle.Hidden = False
        ColNoTabelle.CellActivation = Activation.AllowEdit
        ColNoTabelle.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoTabelle.CellMultiLine = DefaultableBoolean.False
        ColNoTabelle.AllowRowFiltering = DefaultableBoolean.False
        ColNoTabelle.DefaultCellValue = 0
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

        ' NoCAN is hidden and NoEdit in this band, while it is visible and editable in band 0.
        Dim ColNoCAN As UltraGridColumn = GridBand.Columns("NoCAN")
        ColNoCAN.Header.Caption = "No CAN"
        ColNoCAN.Width = 50
        ColNoCAN.Hidden = True
        ColNoCAN.CellActivation = Activation.NoEdit
        ColNoCAN.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColNoCAN.CellMultiLine = DefaultableBoolean.False
        ColNoCAN.AllowRowFiltering = DefaultableBoolean.False
        ColNoCAN.DefaultCellValue = 0

        ' Dimension uses DropDownValidate with DpdDimension, so a typed value is checked against
        ' that list, as Unité is in band 0. Dimension1, Saisie and Unité below stay hidden in this
        ' band.
        Dim ColDimension As UltraGridColumn = GridBand.Columns("Dimension")
        ColDimension.Header.Caption = "Dimension"
        ColDimension.Width = 100
        ColDimension.Hidden = False
        ColDimension.CellActivation = Activation.AllowEdit
        ColDimension.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColDimension.CellMultiLine = DefaultableBoolean.False
        ColDimension.AllowRowFiltering = DefaultableBoolean.False
        ColDimension.DefaultCellValue = ""
        ColDimension.Style = ColumnStyle.DropDownValidate
        ColDimension.ValueList = DpdDimension

        Dim ColDimension1 As UltraGridColumn = GridBand.Columns("Dimension1")
        ColDimension1.Header.Caption = "Dimension 1"
        ColDimension1.Width = 50
        ColDimension1.Hidden = True
        ColDimension1.CellActivation = Activation.AllowEdit
        ColDimension1.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColDimension1.CellMultiLine = DefaultableBoolean.False
        ColDimension1.AllowRowFiltering = DefaultableBoolean.False
        ColDimension1.DefaultCellValue = ""

        Dim ColSaisie As UltraGridColumn = GridBand.Columns("Saisie")
        ColSaisie.Header.Caption = "Saisie"
        ColSaisie.Width = 50
        ColSaisie.Hidden = True
        ColSaisie.CellActivation = Activation.AllowEdit
        ColSaisie.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColSaisie.CellMultiLine = DefaultableBoolean.False
        ColSaisie.AllowRowFiltering = DefaultableBoolean.False
        ColSaisie.DefaultCellValue = ""

        Dim ColUnité As UltraGridColumn = GridBand.Columns("Unité")
        ColUnité.Header.Caption = "Unité"
        ColUnité.Width = 75
        ColUnité.Hidden = True
        ColUnité.CellActivation = Activation.NoEdit
        ColUnité.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColUnité.CellMultiLine = DefaultableBoolean.False
        ColUnité.AllowRowFiltering = DefaultableBoolean.False
        ColUnité.DefaultCellValue = ""

        ' The "0.00" format rounds the display to two decimals. For example, 3.456 shows as "3.46"
        ' and 7 as "7.00". Right alignment lines up the decimals in each price column.
        Dim ColPrixNet As UltraGridColumn = GridBand.Columns("PrixNet")
        ColPrixNet.Header.Caption = "PrixNet"
        ColPrixNet.Width = 75
        ColPrixNet.Hidden = False
        ColPrixNet.CellActivation = Activation.AllowEdit
        ColPrixNet.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColPrixNet.CellMultiLine = DefaultableBoolean.False
        ColPrixNet.AllowRowFiltering = DefaultableBoolean.False
        ColPrixNet.DefaultCellValue = 0
        ColPrixNet.Format = "0.00"
        ColPrixNet.CellAppearance.TextHAlign = HAlign.Right

        Dim ColRabaisNet As UltraGridColumn = GridBand.Columns("RabaisNet")
        ColRabaisNet.Header.Caption = "Rabais Net"
        ColRabaisNet.Width = 50
        ColRabaisNet.Hidden = True
        ColRabaisNet.CellActivation = Activation.AllowEdit
        ColRabaisNet.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColRabaisNet.CellMultiLine = DefaultableBoolean.False
        ColRabaisNet.AllowRowFiltering = DefaultableBoolean.False
        ColRabaisNet.DefaultCellValue = 0
        ColRabaisNet.Format = "0.00"
        ColRabaisNet.CellAppearance.TextHAlign = HAlign.Right

        ' FacteurMatériel and FacteurAchat default to 1 rather than 0, and their "0.000" format
        ' shows three decimals. For example, a new row shows "1.000".
        Dim ColFacteurMatériel As UltraGridColumn = GridBand.Columns("FacteurMatériel")
        ColFacteurMatériel.Header.Caption = "Facteur Matériel"
        ColFacteurMatériel.Width = 75
        ColFacteurMatériel.Hidden = False
        ColFacteurMatériel.CellActivation = Activation.AllowEdit
        ColFacteurMatériel.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColFacteurMatériel.CellMultiLine = DefaultableBoolean.False
        ColFacteurMatériel.AllowRowFiltering = DefaultableBoolean.False
        ColFacteurMatériel.DefaultCellValue = 1
        ColFacteurMatériel.Format = "0.000"
        ColFacteurMatériel.CellAppearance.TextHAlign = HAlign.Right

        Dim ColFacteurAchat As UltraGridColumn = GridBand.Columns("FacteurAchat")
        ColFacteurAchat.Header.Caption = "Facteur Achat"
        ColFacteurAchat.Width = 50
        ColFacteurAchat.Hidden = True
        ColFacteurAchat.CellActivation = Activation.AllowEdit
        ColFacteurAchat.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColFacteurAchat.CellMultiLine = DefaultableBoolean.False
        ColFacteurAchat.AllowRowFiltering = DefaultableBoolean.False
        ColFacteurAchat.DefaultCellValue = 1
        ColFacteurAchat.Format = "0.000"
        ColFacteurAchat.CellAppearance.TextHAlign = HAlign.Right

        Dim ColTempsPréparation As UltraGridColumn = GridBand.Columns("TempsPréparation")
        ColTempsPréparation.Header.Caption = "Temps Préparation"
        ColTempsPréparation.Width = 50
        ColTempsPréparation.Hidden = True
        ColTempsPréparation.CellActivation = Activation.AllowEdit
        ColTempsPréparation.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColTempsPréparation.CellMultiLine = DefaultableBoolean.False
        ColTempsPréparation.AllowRowFiltering = DefaultableBoolean.False
        ColTempsPréparation.DefaultCellValue = 0
        ColTempsPréparation.Format = "0.000"
        ColTempsPréparation.CellAppearance.TextHAlign = HAlign.Right

        Dim ColTempsFabrication As UltraGridColumn = GridBand.Columns("TempsFabrication")
        ColTempsFabrication.Header.Caption = "Temps Fabrication"
        ColTempsFabrication.Width = 50
        ColTempsFabrication.Hidden = True
        ColTempsFabrication.CellActivation = Activation.AllowEdit
        ColTempsFabrication.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColTempsFabrication.CellMultiLine = DefaultableBoolean.False
        ColTempsFabrication.AllowRowFiltering = DefaultableBoolean.False
        ColTempsFabrication.DefaultCellValue = 0
        ColTempsFabrication.Format = "0.000"
        ColTempsFabrication.CellAppearance.TextHAlign = HAlign.Right

        ' The Temps columns use three decimals. Only TempsMontage is visible.
        Dim ColTempsMontage As UltraGridColumn = GridBand.Columns("TempsMontage")
        ColTempsMontage.Header.Caption = "Temps Montage"
        ColTempsMontage.Width = 75
        ColTempsMontage.Hidden = False
        ColTempsMontage.CellActivation = Activation.AllowEdit
        ColTempsMontage.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColTempsMontage.CellMultiLine = DefaultableBoolean.False
        ColTempsMontage.AllowRowFiltering = DefaultableBoolean.False
        ColTempsMontage.DefaultCellValue = 0
        ' In this custom format, the parentheses and the h are copied literally after the number.
        ' For example, 2.5 shows as "2.500(h)". The suffix affects only the display, not the
        ' stored value.
        ColTempsMontage.Format = "0.000(h)"
        ColTempsMontage.CellAppearance.TextHAlign = HAlign.Right

        Dim ColPrixRégie As UltraGridColumn = GridBand.Columns("PrixRégie")
        ColPrixRégie.Header.Caption = "Prix Régie"
        ColPrixRégie.Width = 50
        ColPrixRégie.Hidden = True
        ColPrixRégie.CellActivation = Activation.AllowEdit
        ColPrixRégie.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColPrixRégie.CellMultiLine = DefaultableBoolean.False
        ColPrixRégie.AllowRowFiltering = DefaultableBoolean.False
        ColPrixRégie.DefaultCellValue = 0
        ColPrixRégie.Format = "0.00"
        ColPrixRégie.CellAppearance.TextHAlign = HAlign.Right

        Dim ColPrixHeure As UltraGridColumn = GridBand.Columns("PrixHeure")
        ColPrixHeure.Header.Caption = "Prix Heure"
        ColPrixHeure.Width = 75
        ColPrixHeure.Hidden = False
        ColPrixHeure.CellActivation = Activation.AllowEdit
        ColPrixHeure.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColPrixHeure.CellMultiLine = DefaultableBoolean.False
        ColPrixHeure.AllowRowFiltering = DefaultableBoolean.False
        ' The default is read from the ChpDefNoEDV text box at the moment this method runs, and it
        ' is stored as that text. Changing the text box later does not change the default for new
        ' rows until this method runs again on the band.
        ColPrixHeure.DefaultCellValue = ChpDefNoEDV.Text
        ColPrixHeure.Format = "0.00"
        ColPrixHeure.CellAppearance.TextHAlign = HAlign.Right

        Dim ColPrixMetré As UltraGridColumn = GridBand.Columns("PrixMetré")
        ColPrixMetré.Header.Caption = "Prix Metré"
        ColPrixMetré.Width = 50
        ColPrixMetré.Hidden = True
        ColPrixMetré.CellActivation = Activation.AllowEdit
        ColPrixMetré.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColPrixMetré.CellMultiLine = DefaultableBoolean.False
        ColPrixMetré.AllowRowFiltering = DefaultableBoolean.False
        ColPrixMetré.DefaultCellValue = 0
        ColPrixMetré.Format = "0.00"
        ColPrixMetré.CellAppearance.TextHAlign = HAlign.Right

        ' PrixBrut is shown but NoEdit with CellSelect, so clicking only selects the cell and the
        ' user can never change it.
        Dim ColPrixBrut As UltraGridColumn = GridBand.Columns("PrixBrut")
        ColPrixBrut.Header.Caption = "PrixBrut"
        ColPrixBrut.Width = 75
        ColPrixBrut.Hidden = False
        ColPrixBrut.CellActivation = Activation.NoEdit
        ColPrixBrut.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        ColPrixBrut.CellMultiLine = DefaultableBoolean.False
        ColPrixBrut.AllowRowFiltering = DefaultableBoolean.False
        ColPrixBrut.DefaultCellValue = 0
        ColPrixBrut.Format = "0.00"
        ColPrixBrut.CellAppearance.TextHAlign = HAlign.Right

        Dim ColPrixPrefab As UltraGridColumn = GridBand.Columns("PrixPrefab")
        ColPrixPrefab.Header.Caption = "PrixPrefab"
        ColPrixPrefab.Width = 75
        ColPrixPrefab.Hidden = False
        ColPrixPrefab.CellActivation = Activation.AllowEdit
        ColPrixPrefab.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColPrixPrefab.CellMultiLine = DefaultableBoolean.False
        ColPrixPrefab.AllowRowFiltering = DefaultableBoolean.False
        ColPrixPrefab.DefaultCellValue = 0
        ColPrixPrefab.Format = "0.00"
        ColPrixPrefab.CellAppearance.TextHAlign = HAlign.Right

        ' PrixFixe is hidden and read-only. Its default is the Boolean False, unlike the numeric
        ' defaults of the other price columns.
        Dim ColPrixFixe As UltraGridColumn = GridBand.Columns("PrixFixe")
        ColPrixFixe.Header.Caption = "Prix Fixe"
        ColPrixFixe.Width = 50
        ColPrixFixe.Hidden = True
        ColPrixFixe.CellActivation = Activation.NoEdit
        ColPrixFixe.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        ColPrixFixe.CellMultiLine = DefaultableBoolean.False
        ColPrixFixe.AllowRowFiltering = DefaultableBoolean.False
        ColPrixFixe.DefaultCellValue = False

        ' This mostly mirrors band 0's Override. The differences are that column sizing is None
        ' and no filter settings are applied.
        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            .AllowAddNew = AllowAddNew.FixedAddRowOnBottom
            .AllowColMoving = AllowColMoving.NotAllowed
            ' With AllowColSizing.None, users cannot drag column widths in this band, so the
            ' widths set above are the ones shown.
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
