' Sets up and handles the prefabrication article grid on the material form. When the grid lays out
' its first band, GridPrefabrication_InitializeLayout first applies the summary setup, then each
' column's caption, editor, format, default value and filter behaviour, then band-wide add,
' delete, selection and filter-row options, and finally resizes the grid and imposes a fixed
' three-column sort through GridPrefabricationSortColumn. Deletions pass through a custom
' confirmation in BeforeRowsDeleted; AfterRowsDeleted then refreshes the row count in the caption,
' pushes the change to the bound data and raises the form's DataChanged flag. The mouse handlers
' only write hints to the status bar, and the option-button handler resizes the two cutting grids.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports System.Drawing
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Reporting.WinForms
Imports System.Linq
Imports Infragistics.Win.UltraWinCalcManager
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinStatusBar

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

#Region "Controls"
#End Region

#Region "Grid Préfabrication"

    ''' <summary>
    ''' Runs when the grid lays out its data, and configures band 0 only. Every column is looked up
    ''' by key, so a key missing from the bound data throws and lands in the Catch below, leaving
    ''' the steps after it undone. New rows from the add row take the DefaultCellValue values set
    ''' here.
    ''' </summary>
    Private Sub GridPrefabrication_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridPrefabrication.InitializeLayout
        Try

            ' The three summary helpers run before any column setup and receive the whole layout
            ' or band 0.
            SetSummariesProp(e.Layout)
            SetSummariesColl(e.Layout)
            SetSummary(e.Layout.Bands(0))

            'Configuration des colonnes
            With e.Layout.Bands(0).Columns("NoSortie")
                ' Kept hidden but still given a default, so rows added by the user are tied to the
                ' current header without the user seeing the column.
                .Hidden = True
                .Header.Caption = "No Sortie"
                ' RowSelect makes a click select the whole row instead of entering the cell.
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
                ' The default follows the current header (Binding_PositionChanged).
                .DefaultCellValue = m_CurNoSortie
            End With

            'Index
            e.Layout.Bands(0).Columns("Index").Hidden = True

            'No Article
            With e.Layout.Bands(0).Columns("NoArticle")
                .Hidden = False
                .Header.Caption = "No Article"
                ' EditButton style draws a button inside the cell, using the GListe image, next to
                ' the editable text.
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
                .CellButtonAppearance.Image = My.Resources.Resources.GListe
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With

            'Tarif
            With e.Layout.Bands(0).Columns("Tarif")
                .Header.Caption = "Tarif"
                ' DropDownValidate, together with the CbTarif editor below, means a typed value
                ' must match one of the combo's items. New rows start from m_DefTarif.
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                .Hidden = False
                .Width = 175
                .DefaultCellValue = m_DefTarif
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .EditorComponent = CbTarif

                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
                ' Match makes the filter row compare the entered operand as a pattern. Because the
                ' operator is shown with the operand, the user can change it, but only Equals is
                ' offered in the operator list.
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Match
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.WithOperand
            End With

            'Objet ( Type de l'objet Ex:Poteau,Panne ...)
            With e.Layout.Bands(0).Columns("ObjectType")
                .Header.Caption = "Type d'objet"
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                ' Hidden yet configured for filtering and sorting. Its ascending indicator is
                ' dropped again when GridPrefabricationSortColumn clears the sorted columns.
                .Hidden = True
                .Width = 175
                .DefaultCellValue = String.Empty
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Match
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.WithOperand
            End With

            'No Tarif CAN
            With e.Layout.Bands(0).Columns("NoTarifCAN")
                .Header.Caption = "Tarif CAN"
                ' Disabled cells cannot be edited or entered, so this value comes only from the
                ' data or from the default below.
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 75
                ' Rows added through the add row get 426 here, displayed as "426".
                .DefaultCellValue = 426
                ' Three-section format (positive;negative;zero). A value of 5 shows as "005", and
                ' zero shows as an empty cell because the zero section is an empty literal.
                .Format = "000;;''"
            End With

            'No CAN
            With e.Layout.Bands(0).Columns("NoCAN")
                .Header.Caption = "No CAN"
                .CellActivation = Activation.Disabled
                .CellClickAction = CellClickAction.RowSelect
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 75
                .DefaultCellValue = 0
                ' A value of 1.5 shows as "001.500". The default 0 shows blank, so new rows
                ' display nothing here until a value is set.
                .Format = "000.000;;''"
            End With

            'Désignation
            With e.Layout.Bands(0).Columns("Désignation")
                .Hidden = False
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                ' Multiline text, combined with RowSizing AutoFree further down, lets a long
                ' designation grow its row up to five lines.
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.True
                .Width = 150
                .MinWidth = 150

                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                ' The filter row matches rows whose designation contains the typed text anywhere,
                ' not only at the start as the band default does.
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Default
            End With

            'Quantité
            With e.Layout.Bands(0).Columns("Qte")
                .Hidden = False
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .Width = 75
                ' Three decimals are always shown, so the default of 1 displays as "1.000".
                .Format = "0.000"
                .DefaultCellValue = 1
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                ' With the operator hidden, the user cannot change it and the GreaterThan default
                ' always applies. Typing 2 in the filter row keeps only rows whose quantity is
                ' above 2. The same pattern is used for the numeric columns that follow.
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            'Quantité Minimum
            With e.Layout.Bands(0).Columns("MQte")
                .Hidden = False
                ' Unlike Qte, clicking here selects the row rather than starting an edit.
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .Width = 75
                .Format = "0.000"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .DefaultCellValue = 1
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            'Majoration
            With e.Layout.Bands(0).Columns("Majoration")
                .Hidden = False
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .Width = 75
                ' The percent format multiplies by 100 for display, so the default value 1 shows
                ' as "100.00%" and 0.15 would show as "15.00%".
                .Format = "0.00%"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .DefaultCellValue = 1
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            'Unité
            With e.Layout.Bands(0).Columns("Unité")
                .Hidden = False
                .Header.Caption = "Unité"
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
                ' New rows default to "pce". With no column-level filter operator, filtering here
                ' uses the band-wide StartsWith default.
                .DefaultCellValue = "pce"
            End With

            'EDV
            With e.Layout.Bands(0).Columns("EDV")
                ' Hidden with a default of 0, so new rows carry 0 unless code sets it.
                .Hidden = True
                .Header.Caption = "EDV"
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
                .DefaultCellValue = 0
            End With

            'Dimension
            With e.Layout.Bands(0).Columns("Dimension")
                .Hidden = False
                .Header.Caption = "Dimension"
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 75
                .DefaultCellValue = String.Empty
            End With

            'No Troncon
            With e.Layout.Bands(0).Columns("NoTroncon")
                .Hidden = False
                .Header.Caption = "No Troncon"
                .Width = 75
                .DefaultCellValue = 0
                ' The default 0 displays as blank; 3 displays as "3".
                .Format = "0;;''"
                ' This indicator and Tarif's are reapplied in a set order by
                ' GridPrefabricationSortColumn, which decides the final sort priority.
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            'Longueur
            With e.Layout.Bands(0).Columns("Longueur")
                .Hidden = False
                .Header.Caption = "Longueur"
                .Width = 75
                .Format = "0.000"
                .DefaultCellValue = 0
                ' This later assignment is the Format in force, replacing the "0.000" above. Then
                ' 12.34 shows as "12.3cm" and the default 0 shows as blank.
                .Format = "0.0'cm';;''"

                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            'Prix Net
            With e.Layout.Bands(0).Columns("PrixNet")
                .Hidden = False
                .Header.Caption = "Prix Net"
                .Width = 75
                .DefaultCellValue = 0
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                ' Prices show two decimals, so 12.5 displays as "12.50". The net, gross and prefab
                ' price columns share this setup.
                .Format = "0.00"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            'Prix Brut
            With e.Layout.Bands(0).Columns("PrixBrut")
                .Hidden = False
                .Header.Caption = "Prix Brut"
                .Width = 75
                .DefaultCellValue = 0
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                .Format = "0.00"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            'Prix Préfabrication
            With e.Layout.Bands(0).Columns("PrixPrefab")
                .Hidden = False
                .Header.Caption = "Prix Prefab"
                .Width = 75
                .DefaultCellValue = 0
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
                .Format = "0.00"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            'Prix Total
            With e.Layout.Bands(0).Columns("PrixTotal")
                .Hidden = False
                .Header.Caption = "Total"
                .Width = 75
                .DefaultCellValue = 0
                ' The total column takes RowSelect on click, so clicking selects the row rather
                ' than opening the cell for editing as the price columns do.
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Format = "0.00"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = [Infragistics].Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = [Infragistics].Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            'display
            With e.Layout.Bands(0).Override
                ' Allowing delete is what routes deletions through the BeforeRowsDeleted and
                ' AfterRowsDeleted handlers below.
                .AllowDelete = Infragistics.Win.DefaultableBoolean.True
                ' The template add row stays fixed at the bottom. A row typed there is created
                ' with the column defaults set above.
                .AllowAddNew = AllowAddNew.FixedAddRowOnBottom
                .AllowColMoving = AllowColMoving.NotAllowed
                ' Users cannot resize, move or swap columns, so the widths and order set in this
                ' method stay as given unless code changes them.
                .AllowColSizing = AllowColSizing.None
                .AllowColSwapping = AllowColSwapping.NotAllowed

                .RowSizing = RowSizing.AutoFree
                ' Caps automatic row growth at five lines of text, which bounds the multiline
                ' Désignation cells.
                .RowSizingAutoMaxLines = 5
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowSelectorStyle = Infragistics.Win.HeaderStyle.XPThemed
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                ' The row-selector header becomes a column chooser button, through which the user
                ' can show or hide columns.
                .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
                .TemplateAddRowPromptAppearance.ForeColor = System.Drawing.Color.Maroon
                .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .TemplateAddRowAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
                .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
                .AddRowAppearance.BackColor = System.Drawing.Color.LightYellow
                .AddRowAppearance.ForeColor = System.Drawing.Color.Blue
                .TemplateAddRowSpacingAfter = -1
                .TemplateAddRowSpacingBefore = -1
                ' Draws a separator above the summary row, coloured maroon by the next line.
                .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.SummaryRow
                .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
                .SelectedRowAppearance.BackColor = Color.Silver

                ' Shows an inline filter row instead of header drop-downs.
                .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Edit
                ' Filters re-evaluate on every cell value change in the filter row, so results
                ' update while typing.
                .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                ' StartsWith applies to columns that set no operator default of their own, such as
                ' NoArticle, Unité and Dimension.
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
                .FilterRowPrompt = ""
                .FilterRowAppearance.BackColor = Color.LightYellow

                ' Called with explicit arguments rather than through the With block. Because it
                ' runs after all the assignments above, any property it also sets ends up with its
                ' value.
                CalriBexInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)
            End With

            ' Immediate scrolling updates the rows while the scroll thumb is dragged.
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToLastItem

            ' At layout time the caption counts all rows, whereas after a deletion it counts only
            ' the rows that pass the filter row.
            GridPrefabrication.Text = "Liste Préfabrication (" & GridPrefabrication.Rows.Count.ToString & ")"

            ' Resizing runs after all column widths are set, so it works on the final layout.
            Me.GridResize(GridPrefabrication)

            'Tri des colonnes
            GridPrefabricationSortColumn()

        Catch ex As Exception
            ' Errors are only shown, not rethrown, so the grid keeps whatever settings were
            ' applied before the failing step.
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, _
                   "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the hint once the pointer leaves the grid, so the text set by MouseHover does not
    ''' linger.
    ''' </summary>
    Private Sub GridPrefabrication_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles GridPrefabrication.MouseLeave
        StatusBar.Panels.Item("Status").Text = ""
    End Sub

    Private Sub GridPrefabrication_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPrefabrication.MouseHover
        ' The hint depends on whether any row is currently selected: only editing is suggested
        ' when one is, and the full add, delete and edit list when none is.
        If (GridPrefabrication.Selected.Rows.Count > 0) Then
            StatusBar.Panels.Item("Status").Text = "Editer"
        Else
            StatusBar.Panels.Item("Status").Text = "Ajouter, Supprimer, Editer la Liste"
        End If
    End Sub


    ''' <summary>
    ''' Runs only after the user has confirmed in BeforeRowsDeleted.
    ''' </summary>
    Private Sub GridPrefabrication_AfterRowsDeleted(ByVal sender As Object, ByVal e As EventArgs) Handles GridPrefabrication.AfterRowsDeleted
        Try
            ' FilteredInRowCount excludes rows hidden by the filter row. With 10 rows and a filter
            ' showing 4, the caption reads "(4)".
            GridPrefabrication.Text = "Liste Préfabrication (" & GridPrefabrication.Rows.FilteredInRowCount.ToString & ")"
            ' Commits the grid's pending changes to its bound data source before the form is
            ' flagged as changed.
            GridPrefabrication.UpdateData()
            DataChanged = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la suppression des Articles" & vbCrLf & vbCrLf & ex.Message, _
                            "GridObjets_AfterRowsDeleted", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GridPrefabrication_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridPrefabrication.BeforeRowsDeleted
        ' Turns off the grid's own confirmation prompt so that only the message box below is
        ' shown.
        e.DisplayPromptMsg = False
        Dim result As DialogResult
        ' Button2 makes No the default, so pressing Enter keeps the rows. The count comes from the
        ' rows being deleted, such as "3 Article(s)".
        result = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Article(s) ?." _
               , "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        ' Cancelling stops the deletion entirely, so AfterRowsDeleted does not run and DataChanged
        ' stays unchanged.
        If System.Windows.Forms.DialogResult.No = result Then e.Cancel = True : Return
    End Sub


    ''' <summary>
    ''' Replaces whatever sort the user or layout has applied with a fixed order. Setting each
    ''' SortIndicator after the Clear adds that column to the sorted columns in turn, so rows sort
    ''' by NoTroncon, then Tarif, then Désignation. Swapping these lines changes the priority.
    ''' </summary>
    Private Sub GridPrefabricationSortColumn()
        Dim sortedColumns As SortedColumnsCollection = GridPrefabrication.DisplayLayout.Bands(0).SortedColumns
        Dim band As UltraGridBand = GridPrefabrication.DisplayLayout.Bands(0)

        ' Clearing first removes earlier sort columns, including ObjectType from the layout, so
        ' only the three below remain.
        sortedColumns.Clear()

        band.Columns("NoTroncon").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
        band.Columns("Tarif").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
        band.Columns("Désignation").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
        ' Repaints the grid so the new order and sort indicators are shown at once.
        GridPrefabrication.Refresh()
    End Sub


#End Region

    ''' <summary>
    ''' Shared handler for the four option buttons. A change to any of them resizes both cutting
    ''' grids, and GridPrefabrication is not resized here.
    ''' </summary>
    Private Sub OptDcolCAN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptDColPrixPrefab.CheckedChanged, OptDColPrixBrut.CheckedChanged, OptDColPrixNet.CheckedChanged, OptDcolCAN.CheckedChanged
        GridResize(GridDebitage)
        GridResize(GridDebitageRegroup)
    End Sub

End Class
