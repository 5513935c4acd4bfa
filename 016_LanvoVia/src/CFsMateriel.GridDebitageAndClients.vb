' Configures and drives the grids of the CFsMateriel form: one layout handler shapes both
' cutting-list grids, GridDebitage and GridDebitageRegroup, and then sorts them according to the
' OptDebitageSort option, while further handlers confirm and commit row deletions and set
' status-bar hints. A second group serves GridClients: each row gets a composed name column,
' clicking an email cell opens a new message, and double-clicking a row copies that client into
' the form's header. The handlers share form state: DataChanged is raised after edits, and
' m_CurNoSortie and m_DefTarif give new rows their defaults. Option Compare Text makes every
' string equality in the file case-insensitive, including the grid-name and column-key checks.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports CalriBexInfragisticsShared

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both grids use this one layout handler, so every column key below must exist in band 0 of
    ''' each grid. A missing key throws, and the Catch then skips everything after it, including the
    ''' caption, the resize and the sort.
    ''' </summary>
    Private Sub GridDebitage_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles _
        GridDebitage.InitializeLayout,
        GridDebitageRegroup.InitializeLayout

        ' The sender identifies which of the two grids is being laid out; it chooses the NoTroncon
        ' visibility and is handed to the resize and sort helpers at the end.
        Dim Grid As UltraGrid = sender

        Try

            Me.SetSummariesProp(e.Layout)
            Me.SetSummaryDebitage(e.Layout.Bands(0))

            ' NoSortie stays hidden but remains filterable; clicking one of its cells selects the
            ' row rather than opening an editor.
            With e.Layout.Bands(0).Columns("NoSortie")
                .Hidden = True
                .Header.Caption = "No Sortie"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
                ' New rows get the current header's number (Binding_PositionChanged sets it again).
                .DefaultCellValue = Me.m_CurNoSortie
            End With

            e.Layout.Bands(0).Columns("Index").Hidden = True

            ' The EditButton style draws a button showing the GListe image inside the cell; the
            ' text can still be typed because the click action is Edit.
            With e.Layout.Bands(0).Columns("NoArticle")
                .Hidden = False
                .Header.Caption = "No Article"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
                .CellButtonAppearance.Image = My.Resources.GListe
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            'Tarif

            With e.Layout.Bands(0).Columns("Tarif")
                ' The Tarif cell uses the CbTarif control as its editor, and the DropDownList
                ' style limits input to that list. New rows start with m_DefTarif, and the
                ' ascending sort indicator set here is replaced when GridDebitageSortColumn runs
                ' at the end.
                .Header.Caption = "Tarif"
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .Hidden = False
                .Width = 175
                .DefaultCellValue = m_DefTarif
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .EditorComponent = Me.CbTarif
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.DropDownList
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Match
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand
            End With

            'Type d'objet

            With e.Layout.Bands(0).Columns("ObjectType")
                ' ObjectType is hidden but keeps the same drop-down filter setup as Tarif, with an
                ' empty default for new rows.
                .Header.Caption = "Type d'objet"
                .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
                .Hidden = True
                .Width = 175
                .DefaultCellValue = String.Empty
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.DropDownList
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Match
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand
            End With

            With e.Layout.Bands(0).Columns("NoTarifCAN")
                .Header.Caption = "Tarif CAN"
                ' A disabled cell can be neither entered nor edited by the user, so this column
                ' only displays its value; a click selects the whole row.
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Hidden = False
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 75
                .DefaultCellValue = 426
                ' The format has three sections (positive;negative;zero): 5 shows as "005", -5
                ' uses the first section with a minus sign ("-005"), and 0 shows as an empty cell.
                .Format = "000;;''"
            End With

            With e.Layout.Bands(0).Columns("NoCAN")
                .Header.Caption = "No CAN"
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Hidden = False
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 75
                .DefaultCellValue = 0
                ' The same three-section rule applies here: 1.5 shows as "001.500", and the
                ' default of 0 leaves the cell blank.
                .Format = "000.000;;''"
            End With

            With e.Layout.Bands(0).Columns("Désignation")
                .Hidden = False
                .CellClickAction = UltraWinGrid.CellClickAction.Edit
                ' Multi-line text works with the band's AutoFree row sizing, so a long designation
                ' grows its row up to the five-line limit set in the override. Filtering defaults
                ' to Contains, so typing a word anywhere in the text matches.
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.True
                .Width = 150
                .MinWidth = 150
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Default
            End With

            With e.Layout.Bands(0).Columns("Qte")
                .Hidden = False
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .Width = 75
                ' Quantities show three decimals (2 becomes "2.000"). The filter operator is
                ' hidden and defaults to GreaterThan, so typing 5 in the filter row keeps only
                ' rows with Qte above 5.
                .Format = "0.000"
                .DefaultCellValue = 1
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("MQte")
                ' MQte is hidden and selects the row on click, so users cannot edit it directly
                ' from the grid.
                .Hidden = True
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .Width = 75
                .Format = "0.000"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .DefaultCellValue = 1
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("Majoration")
                .Hidden = True
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .Width = 75
                ' A percent format multiplies by 100 for display: the default value of 1 shows as
                ' "100.00%", and 1.15 shows as "115.00%".
                .Format = "0.00%"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .DefaultCellValue = 1
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("Unité")
                .Hidden = False
                .Header.Caption = "Unité"
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
                ' New rows get the unit "pce" unless one is entered.
                .DefaultCellValue = "pce"
            End With

            With e.Layout.Bands(0).Columns("EDV")
                .Hidden = True
                .Header.Caption = "EDV"
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
                .DefaultCellValue = 0
            End With

            With e.Layout.Bands(0).Columns("Dimension")
                .Hidden = False
                .Header.Caption = "Dimension"
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 75
                .DefaultCellValue = String.Empty
            End With

            With e.Layout.Bands(0).Columns("NoTroncon")
                ' Because of Option Compare Text this name test ignores case. The column is
                ' visible in GridDebitage and hidden in GridDebitageRegroup.
                If Grid.Name = "GridDebitage" Then
                    .Hidden = False
                Else
                    .Hidden = True
                End If
                .Header.Caption = "No Troncon"
                .Width = 75
                .DefaultCellValue = 0
                ' The zero section is empty, so the default troncon number of 0 shows as a blank
                ' cell.
                .Format = "0;;''"
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("Longueur")
                .Hidden = False
                .Header.Caption = "Longueur"
                .Width = 75
                .Format = "0.000"
                .DefaultCellValue = 0
                ' This second Format assignment replaces "0.000" from a few lines above, so the
                ' effective display is, for example, 12.34 as "12.3cm", with 0 shown blank.
                .Format = "0.0'cm';;''"
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            ' The three price columns below share one setup: editable on click, two decimals,
            ' right-aligned, and a hidden GreaterThan filter operator.
            With e.Layout.Bands(0).Columns("PrixNet")
                .Hidden = False
                .Header.Caption = "Prix Net"
                .Width = 75
                .DefaultCellValue = 0
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                .Format = "0.00"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("PrixBrut")
                .Hidden = False
                .Header.Caption = "Prix Brut"
                .Width = 75
                .DefaultCellValue = 0
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                .Format = "0.00"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("PrixPrefab")
                .Hidden = False
                .Header.Caption = "Prix Prefab"
                .Width = 75
                .DefaultCellValue = 0
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                .Format = "0.00"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("PrixTotal")
                .Hidden = False
                .Header.Caption = "Total"
                .Width = 75
                .DefaultCellValue = 0
                ' The total selects the row on click instead of opening an editor, unlike the
                ' three price columns before it.
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Format = "0.00"
                .CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Default
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            End With

            ' These are band-wide defaults. Column-level filter settings above take precedence, so
            ' the StartsWith default only reaches columns that set no operator of their own, such
            ' as NoArticle, Unité, EDV and Dimension.
            With e.Layout.Bands(0).Override
                .AllowDelete = Infragistics.Win.DefaultableBoolean.True
                ' The fixed template row stays at the bottom of the grid; a row added through it
                ' takes the DefaultCellValue of each column configured above.
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
                .AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
                .AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
                .AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
                .RowSizing = UltraWinGrid.RowSizing.AutoFree
                .RowSizingAutoMaxLines = 5
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowSelectorStyle = Infragistics.Win.HeaderStyle.XPThemed
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement

                .TemplateAddRowPromptAppearance.ForeColor = System.Drawing.Color.Maroon
                .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .TemplateAddRowAppearance.BackColor = System.Drawing.Color.FromArgb(245, 250, 255)
                .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
                .AddRowAppearance.BackColor = System.Drawing.Color.LightYellow
                .AddRowAppearance.ForeColor = System.Drawing.Color.Blue

                .TemplateAddRowSpacingAfter = -1
                .TemplateAddRowSpacingBefore = -1
                .SpecialRowSeparator = UltraWinGrid.SpecialRowSeparator.FixedRows
                .SpecialRowSeparatorAppearance.BackColor = System.Drawing.Color.Maroon
                .SelectedRowAppearance.BackColor = System.Drawing.Color.Silver

                .FilterUIType = UltraWinGrid.FilterUIType.FilterRow
                .FilterOperandStyle = UltraWinGrid.FilterOperandStyle.UseColumnEditor
                ' With OnCellValueChange the filter is re-evaluated on each change in the filter
                ' row, not only when the filter cell is left.
                .FilterEvaluationTrigger = UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
                .FilterRowPrompt = ""
                .FilterRowAppearance.BackColor = System.Drawing.Color.LightYellow

                ' This runs after the override settings above, so any band-0 setting it also
                ' assigns ends up with its value.
                CsApparence.SetGridAppearance(e.Layout, 0, False)
            End With

            ' Immediate scrolling moves the rows while the scroll thumb is dragged, and
            ' ScrollToLastItem stops scrolling once the last row is visible.
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem

            ' The order is caption, resize, then sort. The sort comes last because it clears the
            ' sort indicators set earlier on Tarif, ObjectType and NoTroncon and applies the
            ' option chosen by the user.
            Me.SetCaptionGrid()

            Me.GridResize(Grid)

            'Trier les données (TblDébitage)
            GridDebitageSortColumn(Grid)

        Catch ex As Exception
            ' On any error the user sees the message and the handler returns, leaving the layout
            ' applied only up to the failing step.
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message,
                                "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return

        End Try

    End Sub

    ''' <summary>
    ''' Only GridDebitage is hooked here, so deletions in GridDebitageRegroup still get the grid's
    ''' built-in prompt.
    ''' </summary>
    Private Sub GridDebitage_BeforeRowsDeleted(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridDebitage.BeforeRowsDeleted

        ' Turning off the built-in prompt makes this message box the only confirmation the user
        ' sees.
        e.DisplayPromptMsg = False   'Message par défaut à False

        Dim Result As DialogResult
        ' The count comes from the rows being deleted: three selected rows give "Voulez-vous
        ' vraiment supprimer 3 Article(s) ?.". Button2 is the default, so pressing Enter answers
        ' No and cancels.
        Result = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Article(s) ?.", "Supprimer",
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If DialogResult.No = Result Then e.Cancel = True
        Return

    End Sub

    ''' <summary>
    ''' After the rows leave the grid, the caption is refreshed and the deletion is pushed to the
    ''' data source.
    ''' </summary>
    Private Sub GridDebitage_AfterRowsDeleted(sender As Object, e As EventArgs) Handles GridDebitage.AfterRowsDeleted
        Try
            ' FilteredInRowCount counts only rows that pass the current filter. For example, if
            ' the filter shows 8 of 20 rows and 2 of those are deleted, the caption becomes "Liste
            ' Debitage (6)".
            Me.GridDebitage.Text = "Liste Debitage (" & GridDebitage.Rows.FilteredInRowCount.ToString + ")"
            ' UpdateData commits pending grid changes to the bound data. DataChanged then marks
            ' the form as modified.
            Me.GridDebitage.UpdateData()
            Me.DataChanged = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la suppression des Articles" & vbCrLf & vbCrLf & ex.Message,
                      "GridObjets_AfterRowsDeleted", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub GridDebitage_MouseHover(sender As Object, e As EventArgs) Handles GridDebitage.MouseHover
        ' The hint depends on the selection: with at least one row selected only editing is
        ' suggested, otherwise adding, deleting and editing are offered.
        If Me.GridDebitage.Selected.Rows.Count > 0 Then
            Me.StatusBar.Panels("Status").Text = "Editer"
        Else
            Me.StatusBar.Panels("Status").Text = "Ajouter, Supprimer, Editer la Liste"
        End If
    End Sub

    ''' <summary>
    ''' Leaving the grid clears the hint set on hover.
    ''' </summary>
    Private Sub GridDebitage_MouseLeave(sender As Object, e As EventArgs) Handles GridDebitage.MouseLeave
        Me.StatusBar.Panels("Status").Text = ""
    End Sub


    ''' <summary>
    ''' Sorts band 0 according to OptDebitageSort. Setting a column's SortIndicator adds it to the
    ''' band's SortedColumns in the order of assignment, so within each case the first column is the
    ''' main key. For example, case 1 orders rows by NoTroncon, then by Tarif within the same
    ''' troncon, then by Désignation.
    ''' </summary>
    Private Sub GridDebitageSortColumn(ByVal Grid As UltraGrid)
        'Trier par : No Troncon, Tarif, Désignation, Dimension, longueur
        Dim SortedCol As Infragistics.Win.UltraWinGrid.SortedColumnsCollection = Grid.DisplayLayout.Bands(0).SortedColumns
        Dim L As UltraGridBand = Grid.DisplayLayout.Bands(0)

        ' Clearing first removes any previous sort, including the indicators set during layout, so
        ' only the chosen option's columns remain.
        SortedCol.Clear()

        ' Indexes 0 to 4 are handled. Case 0, or any other index such as -1 when nothing is
        ' checked, leaves the grid unsorted.
        Select Case Me.OptDebitageSort.CheckedIndex
            Case 0
                SortedCol.Clear()

            Case 1
                L.Columns("NoTroncon").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                L.Columns("Tarif").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                L.Columns("Désignation").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

            Case 2
                L.Columns("Désignation").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                L.Columns("Dimension").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                L.Columns("Longueur").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

            Case 3
                L.Columns("Tarif").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                L.Columns("Désignation").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                L.Columns("NoTroncon").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

            Case 4
                L.Columns("Tarif").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                L.Columns("Désignation").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                L.Columns("Dimension").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                L.Columns("Longueur").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

        End Select

        ' Refresh repaints the grid so the new order and sort arrows show at once.
        Grid.Refresh()

    End Sub

    ''' <summary>
    ''' Only URL-styled cells in the Email column react, and the key test ignores case because of
    ''' Option Compare Text. Clicks on the URL column, which shares the style, do nothing in this
    ''' handler.
    ''' </summary>
    Private Sub GridClients_ClickCell(sender As Object, e As ClickCellEventArgs) Handles GridClients.ClickCell
        If e.Cell.StyleResolved = UltraWinGrid.ColumnStyle.URL Then
            If e.Cell.Column.Key = "Email" Then
                Dim Email As String = e.Cell.Text
                Email = Email.Trim

                ' A blank address, after trimming, is ignored with no message.
                If Not Email = String.Empty Then
                    ' The check only requires both characters somewhere in the text: "a@b" is
                    ' rejected for lacking a dot, while "a.b@c" is accepted. And evaluates both
                    ' Contains calls, which have no side effects.
                    If Email.Contains("@") And Email.Contains(".") Then
                        Me.OpenNewEmail(e.Cell.Text, "", "")
                    Else
                        MessageBox.Show("Adresse Email invalide !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a client row hands that row to SetObjet, puts its NoClient into CbAdresse,
    ''' commits the header binding and marks the form as changed.
    ''' </summary>
    Private Sub GridClients_DoubleClickRow(sender As Object, e As DoubleClickRowEventArgs) Handles GridClients.DoubleClickRow
        Me.SetObjet(e.Row)
        Me.CbAdresse.Value = e.Row.Cells("NoClient").Value
        ' EndEdit runs after the combo value is set, so the pending edit on BdsEntete is applied
        ' to its data source before DataChanged is raised.
        Me.BdsEntete.EndEdit()
        Me.DataChanged = True
    End Sub

    ''' <summary>
    ''' Auto-fit and appearance are set before the Try block, so an exception from them leaves the
    ''' handler without the error message shown below.
    ''' </summary>
    Private Sub GridClients_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridClients.InitializeLayout
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        CsApparence.SetGridAppearance(e.Layout, 0, False)

        Try
            With e.Layout.Bands(0)
                .ColHeaderLines = 1
                ' NomPrenom holds the name composed in InitializeRow. It is sorted ascending, so
                ' the list opens ordered by that name.
                .Columns("NomPrenom").Hidden = False
                .Columns("NomPrenom").Header.Caption = "Nom & Prenom"
                .Columns("NomPrenom").Width = 150
                .Columns("NomPrenom").MinWidth = 150
                .Columns("NomPrenom").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .Columns("Catégorie").Hidden = False
                .Columns("Catégorie").Width = 100
                ' Category filtering offers a drop-down of values with Equals as the default
                ' operator, and the operator selector is hidden.
                .Columns("Catégorie").FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.DropDownList
                .Columns("Catégorie").FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Equals
                .Columns("Catégorie").FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.NotEquals
                .Columns("Catégorie").FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
                ' The URL style is what GridClients_ClickCell checks before acting on an email
                ' click.
                .Columns("Email").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.URL
                .Columns("URL").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.URL

            End With
            ' The address combo displays the NomPrenom field rather than a raw column.
            Me.CbAdresse.DisplayMember = "NomPrenom"

            With e.Layout.Bands(0).Override
                .FilterUIType = UltraWinGrid.FilterUIType.FilterRow
                .FilterOperandStyle = UltraWinGrid.FilterOperandStyle.UseColumnEditor
                .FilterEvaluationTrigger = UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
                .FilterRowPrompt = ""
                .FilterRowAppearance.BackColor = System.Drawing.Color.LightYellow
                ' Extended selection allows several rows to be selected with Ctrl or Shift.
                .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
                .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
            End With

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message,
                     "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' This runs for each row when it is loaded and again when it is re-initialized, so NomPrenom
    ''' always follows Nom and Prenom. It uses the cells' display text: Nom "A" and Prenom "B" give
    ''' "A B", and an empty Prenom leaves a trailing space ("A ").
    ''' </summary>
    Private Sub GridClients_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridClients.InitializeRow
        With e.Row
            .Cells("NomPrenom").Value = .Cells("Nom").Text & " " & .Cells("Prenom").Text
        End With
    End Sub

    ''' <summary>
    ''' A new tooltip provider is attached each time the mouse enters a cell element; other elements
    ''' such as headers keep theirs.
    ''' </summary>
    Private Sub GridClients_MouseEnterElement(sender As Object, e As UIElementEventArgs) Handles GridClients.MouseEnterElement
        If TypeOf e.Element Is CellUIElement Then
            e.Element.ToolTipItem = New sMaterielLtToolTipProvider
        End If
    End Sub

End Class
