' Event handlers for the CFCatalogue form's three UltraGrids: the article text grid
' GridArticleTexte and the two price grids GridArticlePrix and GridArticleDétailPrix, which share
' most of their handlers. The price grids are set up in a fixed order on InitializeLayout:
' GridArticlePrixInitBand_0 defines every column and the band-wide behaviour, then the layout
' options are set, then LoadGridsColumnsState applies the saved column state. When m_ModeDialogue
' is on, the text grid acts as a picker: changing the selection copies the first selected row into
' the m_ fields and toggles BtnOK, and a double-click on a cell sets DialogResult to OK and hides
' the form. Drop-down picks in the price grids copy EDV or call SetTabelle, and every row insert
' or update in any of the three grids sets DataChanged. Option Compare Text makes string
' comparisons in this file case-insensitive, including the Select Case on grid names and column
' keys.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports TelreNex
Imports System.Runtime.InteropServices
Imports CalriBexSharedObjects

Partial Public Class CFCatalogue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the grid's built-in delete prompt with its own Yes/No question, which defaults to
    ''' No. Deleting three selected rows, for example, asks "Voulez-vous vraiment supprimer 3
    ''' Article(s) ?.".
    ''' </summary>
    Private Sub GridArticleTexte_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridArticleTexte.BeforeRowsDeleted
        Dim Réponse As DialogResult

        ' The built-in prompt is turned off so the user is asked only once.
        e.DisplayPromptMsg = False
        ' Button2 is the default button, so pressing Enter answers No and keeps the rows.
        Réponse = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Article(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Réponse = Windows.Forms.DialogResult.Yes Then
            ' suppression
            Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow
            For Each r In e.Rows
            Next
        End If
        ' Only No cancels the deletion; after Yes, e.Cancel stays False and the grid removes the
        ' rows.
        If Windows.Forms.DialogResult.No = Réponse Then
            e.Cancel = True
        End If

    End Sub

    Private Sub GridArticleTexte_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridArticleTexte.ClickCellButton


    End Sub

    ''' <summary>
    ''' Runs only in dialog mode. It keeps m_NoArticle, m_Désignation, m_Libellé and m_Unité in step
    ''' with the first selected row, and enables BtnOK only while at least one row is selected.
    ''' </summary>
    Private Sub GridArticleTexte_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridArticleTexte.AfterSelectChange
        If m_ModeDialogue = False Then Exit Sub

        If GridArticleTexte.Selected.Rows.Count > 0 Then
            ' Cell Text is the displayed string, so the fields receive text and not typed values;
            ' when several rows are selected, only Rows(0) is used.
            m_NoArticle = GridArticleTexte.Selected.Rows(0).Cells("NoArticle").Text
            m_Désignation = GridArticleTexte.Selected.Rows(0).Cells("Désignation").Text
            m_Libellé = GridArticleTexte.Selected.Rows(0).Cells("Libellé").Text
            m_Unité = GridArticleTexte.Selected.Rows(0).Cells("Unité").Text
            BtnOK.Enabled = True
        Else
            BtnOK.Enabled = False
            ' On an empty selection only m_NoArticle is cleared; m_Désignation, m_Libellé and
            ' m_Unité keep their last values.
            m_NoArticle = ""
        End If
    End Sub

    Private Sub GridArticleTexte_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticleTexte.MouseLeave
        ' Clears the status hint when the pointer leaves the text grid.
        StatusBar.Panels("Status").Text = ""
    End Sub

    ''' <summary>
    ''' Reacts only to double-clicks on the cell area, not on headers or row selectors, and only in
    ''' dialog mode. It commits pending edits, calls SetRegValues, reads the article number and then
    ''' closes the picker with OK.
    ''' </summary>
    Private Sub GridArticleTexte_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridArticleTexte.DoubleClickRow

        If e.RowArea = Infragistics.Win.UltraWinGrid.RowArea.Cell Then
            If m_ModeDialogue Then    ' mode récupération article
                ' m_NoArticle is reset first, so a double-click with no selected row still returns
                ' OK but with an empty m_NoArticle.
                m_NoArticle = ""
                If GridArticleTexte.Selected.Rows.Count > 0 Then
                    ' UpdateData writes any cell still in edit mode to the data source before
                    ' values are read.
                    GridArticleTexte.UpdateData()
                    SetRegValues()
                    m_Tarif = m_Tarif
                    m_NoArticle = GridArticleTexte.Selected.Rows(0).Cells("NoArticle").Text
                End If
                ' notifier double click 
                Me.DialogResult = DialogResult.OK
                ' Hide leaves the form object alive, so its m_ fields can still be read after it
                ' disappears.
                Me.Hide()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each editor button the pointer enters gets a new EditorButtonToolTipProvider; the
    ''' MouseLeaveElement handler removes it again.
    ''' </summary>
    Private Sub GridArticleTexte_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles GridArticleTexte.MouseEnterElement
        If TypeOf e.Element Is Infragistics.Win.UltraWinEditors.EditorButtonUIElement Then
            e.Element.ToolTipItem = New EditorButtonToolTipProvider
        End If

    End Sub

    Private Sub GridArticleTexte_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles GridArticleTexte.MouseLeaveElement

        ' Only a provider of this type is removed, so a tooltip item of another type on the
        ' element is left in place.
        If TypeOf e.Element Is Infragistics.Win.UltraWinEditors.EditorButtonUIElement AndAlso _
            TypeOf e.Element.ToolTipItem Is EditorButtonToolTipProvider Then
            e.Element.ToolTipItem = Nothing
        End If

    End Sub

    '************************************************************
    Private Sub GridArticlePrix_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridArticlePrix.InitializeLayout, GridArticleDétailPrix.InitializeLayout
        ' Shared by both price grids. Any exception during column setup or layout is shown in a
        ' message box instead of being raised further.
        Try

            ' Configures each column of band 0 before the layout options and the saved state are
            ' applied.
            GridArticlePrixInitBand_0(e.Layout.Bands(0))

            ' position des colonnes et taille 
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            ' ScrollToFill lets the grid scroll until the last rows fill the view, and
            ' ResizeAllColumns fits every visible column into the grid width.
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
            ' Both price grids read the same file name, so they share one saved column state; the
            ' call comes after the defaults above have been set.
            LoadGridsColumnsState(e.Layout.Bands(0), "GridArticlePrix.xml")
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up band 0 column by column, by key: caption, width, visibility, edit mode, click
    ''' action, filter permission, default value for new rows and, for numbers, format and right
    ''' alignment. The band must contain every key used here. Hidden columns still hold data; they
    ''' are only not shown. The Override block at the end sets rules for the whole band.
    ''' </summary>
    Private Sub GridArticlePrixInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
        Dim U As Infragistics.Win.UltraWinGrid.UltraGridColumn

        ' Tarif is hidden and read-only, and a click selects the whole row.
        U = GridBand.Columns("Tarif")
        U.Header.Caption = "Tarif"
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        U.CellClickAction = CellClickAction.RowSelect
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.Style = ColumnStyle.EditButton
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.Width = 75
        '
        U = GridBand.Columns("NoArticle")
        U.Header.Caption = "No Article"
        U.Width = 100
        ' No Article is hidden only in GridArticleDétailPrix. Under Option Compare Text this name
        ' check ignores case.
        If GridBand.Layout.Grid.Name = "GridArticleDétailPrix" Then U.Hidden = True Else U.Hidden = False
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        U.CellClickAction = CellClickAction.RowSelect
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        U = Nothing   ' ajouté par convertisseur
        '
        U = GridBand.Columns("EDV")
        U.Header.Caption = "EDV"
        U.Width = 75
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        U.CellClickAction = CellClickAction.RowSelect
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        ' DefaultCellValue is the value a new row starts with; EDV starts at 0 until a Dimension
        ' pick copies a value into it.
        U.DefaultCellValue = 0
        '
        U = GridBand.Columns("NoTabelle")
        U.Header.Caption = "No Tabelle"
        U.Width = 70
        U.Hidden = False
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        U.DefaultCellValue = 0
        ' No Tabelle is edited through CbTarifToTabelles as a drop-down list, so only listed
        ' entries can be chosen; a pick calls SetTabelle in CellListSelect.
        U.EditorComponent = CbTarifToTabelles
        U.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        '
        U = GridBand.Columns("NoSSIV")
        U.Header.Caption = "No SSIV"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        '
        U = GridBand.Columns("NoCAN")
        U.Header.Caption = "No CAN"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        '
        U = GridBand.Columns("Dimension")
        U.Header.Caption = "Dimension"
        U.Width = 100
        U.Hidden = False
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        U.DefaultCellValue = ""
        ' DropDownValidate with DpdDimension checks typed text against the list; choosing an item
        ' also copies its EDV in CellListSelect.
        U.Style = ColumnStyle.DropDownValidate
        U.ValueList = DpdDimension
        '
        U = GridBand.Columns("Dimension1")
        U.Header.Caption = "Dimension 1"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        U.DefaultCellValue = ""
        '
        U = GridBand.Columns("Saisie")
        U.Header.Caption = "Saisie"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        U.DefaultCellValue = ""
        '
        U = GridBand.Columns("Unité")
        U.Header.Caption = "Unité"
        U.Width = 75
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        U.DefaultCellValue = ""
        '
        U = GridBand.Columns("PrixNet")
        U.Header.Caption = "PrixNet"
        U.Width = 75
        U.Hidden = False
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        ' "0.00" shows two decimals, so 12.5 is displayed as 12.50.
        U.Format = "0.00"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("RabaisNet")
        U.Header.Caption = "Rabais Net"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        U.Format = "0.00"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("FacteurMatériel")
        U.Header.Caption = "Facteur Matériel"
        U.Width = 75
        U.Hidden = False
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        ' The factor defaults to 1, displayed with three decimals as 1.000.
        U.DefaultCellValue = 1
        U.Format = "0.000"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("FacteurAchat")
        U.Header.Caption = "Facteur Achat"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 1
        U.Format = "0.000"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("TempsPréparation")
        U.Header.Caption = "Temps Préparation"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        U.Format = "0.000"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("TempsFabrication")
        U.Header.Caption = "Temps Fabrication"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        U.Format = "0.000"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("TempsMontage")
        U.Header.Caption = "Temps Montage"
        U.Width = 75
        U.Hidden = False
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        ' In a .NET custom numeric format the parentheses are literal characters, so 2.5 is shown
        ' as 2.500(h).
        U.Format = "0.000(h)"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("PrixRégie")
        U.Header.Caption = "Prix Régie"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        U.Format = "0.00"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("PrixHeure")
        U.Header.Caption = "Prix Heure"
        U.Width = 75
        U.Hidden = False
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        ' The default is read from ChpDefNoEDV.Text when this setup runs; a later change to that
        ' field affects new rows only after the layout is initialised again.
        U.DefaultCellValue = ChpDefNoEDV.Text
        U.Format = "0.00"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("PrixMetré")
        U.Header.Caption = "Prix Metré"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        U.Format = "0.00"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("PrixBrut")
        U.Header.Caption = "PrixBrut"
        U.Width = 75
        U.Hidden = False
        ' Prix Brut is shown but read-only, and a click selects only the cell.
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        U.CellClickAction = CellClickAction.CellSelect
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        U.DefaultCellValue = 0
        U.Format = "0.00"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("PrixPrefab")
        U.Header.Caption = "PrixPrefab"
        U.Width = 75
        U.Hidden = False
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        U.DefaultCellValue = 0
        U.Format = "0.00"
        U.CellAppearance.TextHAlign = HAlign.Right
        '
        U = GridBand.Columns("PrixFixe")
        U.Header.Caption = "Prix Fixe"
        U.Width = 50
        U.Hidden = True
        U.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        U.CellClickAction = CellClickAction.EditAndSelectText
        U.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        U.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        ' Prix Fixe is a hidden flag that starts as False on new rows.
        U.DefaultCellValue = False

        ' properprties
        With GridBand.Override
            ' Band-wide rules: deletion is allowed and confirmed by the price grids'
            ' BeforeRowsDeleted handler, new rows are entered through a template row at the
            ' bottom, columns can be moved and swapped only within the band, and rows size
            ' themselves to at most 5 lines.
            .AllowDelete = DefaultableBoolean.True
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
            .AllowColMoving = AllowColMoving.WithinBand
            .AllowColSizing = AllowColSizing.Free
            .AllowColSwapping = AllowColSwapping.WithinBand
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement
            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            .SpecialRowSeparator = SpecialRowSeparator.TemplateAddRow
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            .SelectedRowAppearance.BackColor = Color.Silver
            .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)
            .RowAlternateAppearance.ForeColor = Color.Black
            ' A filter row is shown, but only columns whose own AllowRowFiltering is True (No
            ' Article, No Tabelle, Dimension, Prix Prefab and others) accept filter input.
            .AllowRowFiltering = DefaultableBoolean.True
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterOperandStyle = FilterOperandStyle.Combo
            ' The filter is applied again on every change of a filter cell, so results follow the
            ' user's typing.
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            ' With the operator hidden and StartsWith as the default, typing 12 in the No Article
            ' filter keeps the rows whose number begins with 12.
            .FilterOperatorLocation = FilterOperatorLocation.Hidden
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = FilterOperatorDefaultValue.StartsWith
            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = Color.LightYellow
        End With

    End Sub

    ''' <summary>
    ''' The same confirmation logic as for the text grid, shared by both price grids and worded for
    ''' prices. Only No cancels the deletion.
    ''' </summary>
    Private Sub GridArticlePrix_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridArticlePrix.BeforeRowsDeleted, GridArticleDétailPrix.BeforeRowsDeleted
        Dim Réponse As DialogResult

        e.DisplayPromptMsg = False
        Réponse = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Prix ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Réponse = Windows.Forms.DialogResult.Yes Then
            ' suppression
            Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow
            For Each r In e.Rows
            Next
        End If
        If Windows.Forms.DialogResult.No = Réponse Then
            e.Cancel = True
        End If


    End Sub

    ''' <summary>
    ''' Shows a status hint based on the selection of the grid that raised the event, so one handler
    ''' serves both price grids. It shows "Editer" when a row is selected; otherwise it lists the
    ''' edit actions and, in dialog mode, adds the double-click instruction.
    ''' </summary>
    Private Sub GridArticlePrix_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticlePrix.MouseHover, GridArticleDétailPrix.MouseHover

        If CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid).Selected.Rows.Count > 0 Then
            StatusBar.Panels("Status").Text = "Editer"
        Else
            StatusBar.Panels("Status").Text = "Ajouter, Supprimer, Editer la Liste"
            If m_ModeDialogue Then
                StatusBar.Panels("Status").Text = StatusBar.Panels("Status").Text & " / " & "Sélectionnez dans la liste et Double Click"
            End If
        End If

   End Sub

    Private Sub GridArticlePrix_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticlePrix.MouseLeave, GridArticleDétailPrix.MouseLeave
        ' Clears the status hint set by the hover handler.
        StatusBar.Panels("Status").Text = ""
    End Sub

    ''' <summary>
    ''' Runs after an item is picked from a cell's drop-down. The selected index is only written to
    ''' the console; the Select Case on the column key does the work.
    ''' </summary>
    Private Sub GridArticlePrix_CellListSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridArticlePrix.CellListSelect, GridArticleDétailPrix.CellListSelect

        If e.Cell.Column.ValueList IsNot Nothing Then
            Dim selectedItemIndex As Integer = e.Cell.Column.ValueList.SelectedItemIndex
            Console.WriteLine("Selected Item Index = " & selectedItemIndex)
        End If

        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim Row As UltraGridRow

        Select Case e.Cell.Column.Key
            Case "Dimension"
                ' DpdDimension.SelectedRow is the row just picked; its EDV value is copied into
                ' the hidden EDV column of the edited grid row.
                Row = DpdDimension.SelectedRow
                e.Cell.Row.Cells("EDV").Value = Row.Cells("EDV").Value

            Case "NoTabelle"
                Dim No As Short
                ' EditorResolved.Value holds the newly picked value before the cell commits it.
                ' DBNull is mapped to 0 because converting DBNull to Short would throw.
                If e.Cell.EditorResolved.Value IsNot DBNull.Value Then
                    No = e.Cell.EditorResolved.Value
                Else
                    No = 0
                End If
                Console.WriteLine(No.ToString)
                ' Passes the sender grid's active row together with the chosen number to
                ' SetTabelle.
                SetTabelle(Grid.ActiveRow, No)
        End Select

    End Sub

    Private Sub GridArticlePrix_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridArticlePrix.DoubleClickRow
        ' à conserver
    End Sub
    ''' <summary>
    ''' Same tooltip handling as for the text grid, shared by both price grids.
    ''' </summary>
    Private Sub GridArticlePrix_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles GridArticlePrix.MouseEnterElement, GridArticleDétailPrix.MouseEnterElement
        If TypeOf e.Element Is Infragistics.Win.UltraWinEditors.EditorButtonUIElement Then
            e.Element.ToolTipItem = New EditorButtonToolTipProvider
        End If

    End Sub

    Private Sub GridArticlePrix_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles GridArticlePrix.MouseLeaveElement, GridArticleDétailPrix.MouseLeaveElement

        ' Removes the tooltip only when it is the provider set on entry.
        If TypeOf e.Element Is Infragistics.Win.UltraWinEditors.EditorButtonUIElement AndAlso _
            TypeOf e.Element.ToolTipItem Is EditorButtonToolTipProvider Then
            e.Element.ToolTipItem = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Whenever the text grid or the price grid is resized, the price grid is moved onto the text
    ''' grid's exact position and size, so the two share one screen area. Resizing the price grid
    ''' here can raise its Resize event again. That inner call finds the sizes already equal, so it
    ''' does not recurse further.
    ''' </summary>
    Private Sub Grid_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticleTexte.Resize, GridArticlePrix.Resize
        GridArticlePrix.Location = GridArticleTexte.Location
        GridArticlePrix.Size = GridArticleTexte.Size
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        GridResize(Grid)
    End Sub

    ''' <summary>
    ''' For GridArticleTexte, Désignation gets the width left over by the other visible columns,
    ''' minus 60 pixels. With a grid 800 wide and 400 used by other visible columns, Désignation
    ''' becomes 800 - 400 - 60 = 340. If the result is 75 or less, the width is left unchanged.
    ''' GridArticlePrix does nothing here, since its columns are auto-fitted.
    ''' </summary>
    Private Sub GridResize(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid)
        Select Case Grid.Name
            Case "GridArticleTexte"

                Dim nbCol As Integer
                Dim C As UltraGridColumn
                nbCol = Grid.DisplayLayout.Bands(0).Columns.Count
                If nbCol > 0 Then
                    Dim Size As Integer, Width As Integer
                    Size = Grid.Width
                    For Each C In Grid.DisplayLayout.Bands(0).Columns
                        ' Hidden columns and Désignation itself are left out of the sum, so the
                        ' column's current width does not reduce its new width.
                        If Not C.Hidden And C.Key <> "Désignation" Then
                            Width = Width + C.Width
                        End If
                    Next C
                    Width = Size - Width - 60
                    If Width > 75 Then Grid.DisplayLayout.Bands(0).Columns("Désignation").Width = Width
                End If

            Case "GridArticlePrix"

        End Select

    End Sub

    ''' <summary>
    ''' Any insert or update in any of the three grids sets DataChanged; nothing in this file resets
    ''' it.
    ''' </summary>
    Private Sub Grid_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridArticlePrix.AfterRowUpdate, GridArticlePrix.AfterRowInsert, GridArticleTexte.AfterRowUpdate, GridArticleTexte.AfterRowInsert, GridArticleDétailPrix.AfterRowInsert, GridArticleDétailPrix.AfterRowUpdate
        DataChanged = True
    End Sub


End Class
