' Configures and drives the reference grid of the equipment form. When the grid lays itself out,
' the layout handler applies summaries, then sets each band 0 column's visibility, caption,
' format, default value and filter behavior, then sets band-wide editing, add-row and filter-row
' settings. It finishes by writing the row count into the caption, resizing the grid and applying
' the three-column sort. Deletion passes through a Yes/No confirmation that replaces the grid's
' own prompt; afterwards the caption is recounted, edits are committed and DataChanged is raised.
' Selection, hover, leave and row-selector-header clicks keep the status bar and the select-all
' toggle in step.
Imports CalriBexInfragisticsShared.CsApparence
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports CalriBexInfragisticsShared.SearchTextMatchByCharGrid
Imports ObnoTia.CsCatalogueQuery.eObjectInfo
Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

#Region "Gestion du Grid Reference"
    ''' <summary>
    ''' Runs when the grid builds its layout, so column settings here only take effect once a data
    ''' source with these column keys is bound. Every step sits in one Try, so an exception in any
    ''' step skips all the steps after it and is reported in a message box.
    ''' </summary>
    Private Sub GridAcReference_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridAcReference.InitializeLayout

        Try
            SetSummariesProp(e.Layout)
            SetSummariesColl(e.Layout)
            SetSummary(e.Layout.Bands(0))

            e.Layout.Bands(0).Columns("Handle").Hidden = True

            ' NoSortie is hidden and excluded from the column chooser, yet it still gets a
            ' default. Each row the user adds through the bottom template row therefore carries
            ' the current number without the user ever typing or seeing it.
            With e.Layout.Bands(0).Columns("NoSortie")
                .Hidden = True
                .Header.Caption = "No Sortie"
                .CellClickAction = CellClickAction.EditAndSelectText
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
                ' The default is the current header's number (Binding_PositionChanged keeps it so).
                .DefaultCellValue = m_CurNoSortie
                .ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
            End With

            e.Layout.Bands(0).Columns("Index").Hidden = True

            With e.Layout.Bands(0).Columns("NoArticle")
                .Hidden = False
                .Header.Caption = "No Article"
                .CellClickAction = CellClickAction.CellSelect
                .CellMultiLine = DefaultableBoolean.False
                ' The EditButton style draws a cell button showing the GListe image next to the
                ' text. Pressing it raises the grid's cell-button event instead of entering edit
                ' mode, while clicking the text only selects the cell.
                .Style = ColumnStyle.EditButton
                .CellButtonAppearance.Image = My.Resources.GListe
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With

            ' ObjectType stays hidden but keeps its filter settings: an exact-match operand picked
            ' from a combo, with the operator shown beside the operand.
            With e.Layout.Bands(0).Columns("ObjectType")
                .Header.Caption = "ObjectType"
                .Style = ColumnStyle.DropDownList
                .Hidden = True
                .Width = 175
                .DefaultCellValue = String.Empty
                .SortIndicator = SortIndicator.Ascending
                .AllowRowFiltering = DefaultableBoolean.True
                .FilterOperandStyle = FilterOperandStyle.Combo
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Match
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = FilterOperatorLocation.WithOperand
            End With

            With e.Layout.Bands(0).Columns("Tarif")
                .Header.Caption = "Tarif"
                .Style = ColumnStyle.DropDownList
                .Hidden = False
                .Width = 175
                .DefaultCellValue = m_DefTarif
                .SortIndicator = SortIndicator.Ascending
                ' Tarif values are edited through the CbTarif combo. New rows start with
                ' m_DefTarif, and the filter row offers a combo for exact matching on this column.
                .EditorComponent = Me.CbTarif
                .AllowRowFiltering = DefaultableBoolean.True
                .FilterOperandStyle = FilterOperandStyle.Combo
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Match
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = FilterOperatorLocation.WithOperand
            End With

            ' Tarif CAN cannot be edited. Its three-section format zero-pads nonzero values to
            ' three digits and shows zero as blank: 426 displays "426", 7 displays "007" and 0
            ' displays nothing.
            With e.Layout.Bands(0).Columns("NoTarifCAN")
                .Header.Caption = "Tarif CAN"
                .CellActivation = Activation.NoEdit
                .CellClickAction = CellClickAction.EditAndSelectText
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 65
                .DefaultCellValue = 426
                .Format = "000;;''"
            End With

            ' No CAN follows the same pattern with three decimals: 1.5 displays "001.500" and the
            ' default 0 displays blank.
            With e.Layout.Bands(0).Columns("NoCAN")
                .Header.Caption = "No CAN"
                .CellActivation = Activation.NoEdit
                .CellClickAction = CellClickAction.EditAndSelectText
                .Hidden = False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 65
                .DefaultCellValue = 0
                .Format = "000.000;;''"
            End With

            With e.Layout.Bands(0).Columns("Désignation")
                .Hidden = False
                .CellClickAction = CellClickAction.CellSelect
                .CellMultiLine = DefaultableBoolean.True
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 200
                .MinWidth = 200
                .SortIndicator = SortIndicator.Ascending
            End With

            ' Qte defaults to 1, shown as "1.000". Its filter operator is hidden and defaults to
            ' GreaterThan, so typing 10 in the filter row keeps only rows whose quantity is above
            ' 10.
            With e.Layout.Bands(0).Columns("Qte")
                .Hidden = False
                .CellClickAction = CellClickAction.CellSelect
                .CellMultiLine = DefaultableBoolean.False
                .Width = 75
                .Format = "0.000"
                .DefaultCellValue = 1
                .AllowRowFiltering = DefaultableBoolean.True
                .FilterOperandStyle = FilterOperandStyle.Default
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("Unité")
                .Hidden = False
                .Header.Caption = "Unité"
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 50
                .DefaultCellValue = "pce"
            End With

            With e.Layout.Bands(0).Columns("EDV")
                .Hidden = True
                .Header.Caption = "EDV"
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 50
                .DefaultCellValue = 0
            End With

            With e.Layout.Bands(0).Columns("Dimension")
                .Hidden = False
                .Header.Caption = "Dimension"
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 75
                .DefaultCellValue = String.Empty
            End With

            ' The "0;;''" format shows a troncon number of 3 as "3" and the default 0 as an empty
            ' cell, so rows without a section look blank rather than showing zero.
            With e.Layout.Bands(0).Columns("NoTroncon")
                .Hidden = False
                .Header.Caption = "No Troncon"
                .Width = 75
                .DefaultCellValue = 0
                .Format = "0;;''"
                .SortIndicator = SortIndicator.Ascending
                .AllowRowFiltering = DefaultableBoolean.True
                .FilterOperandStyle = FilterOperandStyle.Default
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = FilterOperatorLocation.Hidden
            End With

            ' The literal 'cm' suffix is display only: 12.5 shows as "12.5cm", the stored value
            ' stays numeric, and 0 shows blank.
            With e.Layout.Bands(0).Columns("Longueur")
                .Hidden = False
                .Header.Caption = "Longueur"
                .Width = 75
                .Format = "0.0'cm';;''"
                .DefaultCellValue = 0
                .AllowRowFiltering = DefaultableBoolean.True
                .FilterOperandStyle = FilterOperandStyle.Default
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = FilterOperatorLocation.Hidden
            End With

            ' Prix Net, Prix Brut and Prix Prefab share the same pattern: two decimals, right
            ' aligned, default 0, and a hidden GreaterThan filter operator.
            With e.Layout.Bands(0).Columns("PrixNet")
                .Hidden = False
                .Header.Caption = "Prix Net"
                .Width = 65
                .DefaultCellValue = 0
                .CellClickAction = CellClickAction.CellSelect
                .Format = "0.00"
                .CellAppearance.TextHAlign = HAlign.Right
                .AllowRowFiltering = DefaultableBoolean.True
                .FilterOperandStyle = FilterOperandStyle.Default
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("PrixBrut")
                .Hidden = False
                .Header.Caption = "Prix Brut"
                .Width = 65
                .DefaultCellValue = 0
                .CellClickAction = CellClickAction.CellSelect
                .Format = "0.00"
                .CellAppearance.TextHAlign = HAlign.Right
                .AllowRowFiltering = DefaultableBoolean.True
                .FilterOperandStyle = FilterOperandStyle.Default
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = FilterOperatorLocation.Hidden
            End With

            With e.Layout.Bands(0).Columns("PrixPrefab")
                .Hidden = False
                .Header.Caption = "Prix Prefab"
                .Width = 65
                .DefaultCellValue = 0
                .CellClickAction = CellClickAction.CellSelect
                .Format = "0.00"
                .CellAppearance.TextHAlign = HAlign.Right
                .AllowRowFiltering = DefaultableBoolean.True
                .FilterOperandStyle = FilterOperandStyle.Default
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = FilterOperatorLocation.Hidden
            End With

            ' Unlike the three price columns above, Total selects its text on click so it can be
            ' typed over directly.
            With e.Layout.Bands(0).Columns("PrixTotal")
                .Hidden = False
                .Header.Caption = "Total"
                .Width = 75
                .DefaultCellValue = 0
                .CellClickAction = CellClickAction.EditAndSelectText
                .Format = "0.00"
                .CellAppearance.TextHAlign = HAlign.Right
                .AllowRowFiltering = DefaultableBoolean.True
                .FilterOperandStyle = FilterOperandStyle.Default
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.GreaterThan
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorLocation = FilterOperatorLocation.Hidden
            End With

            ' These band-wide settings apply only where a column sets nothing of its own. The
            ' filter row's StartsWith operator therefore governs columns such as NoArticle,
            ' Désignation, Unité and Dimension, while the columns configured above keep Match or
            ' GreaterThan.
            With e.Layout.Bands(0).Override
                .AllowDelete = DefaultableBoolean.True
                ' A fixed template row stays at the bottom of the grid; typing in it creates a new
                ' row, which takes the column defaults set above.
                .AllowAddNew = AllowAddNew.FixedAddRowOnBottom
                .AllowRowFiltering = DefaultableBoolean.True
                .AllowColMoving = AllowColMoving.NotAllowed
                .AllowColSizing = AllowColSizing.None
                .AllowColSwapping = AllowColSwapping.NotAllowed
                .RowSizing = RowSizing.AutoFree
                .RowSizingAutoMaxLines = 5
                .RowSelectors = DefaultableBoolean.True
                .RowSelectorStyle = HeaderStyle.WindowsXPCommand
                .RowSizing = RowSizing.AutoFree

                .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
                .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
                .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
                .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
                .AddRowAppearance.BackColor = Color.LightYellow
                .AddRowAppearance.ForeColor = Color.Blue
                .TemplateAddRowSpacingAfter = -1
                .TemplateAddRowSpacingBefore = -1
                .SpecialRowSeparator = SpecialRowSeparator.FixedRows
                .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
                .SelectedRowAppearance.BackColor = Color.Silver

                .FilterUIType = FilterUIType.FilterRow
                .FilterOperandStyle = FilterOperandStyle.Edit
                ' Filters are re-evaluated on every cell value change in the filter row, so the
                ' visible row set narrows while the user types.
                .FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
                .FilterOperatorLocation = FilterOperatorLocation.Hidden
                .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
                .FilterOperatorDefaultValue = FilterOperatorDefaultValue.StartsWith
                .FilterRowPrompt = ""
                .FilterRowAppearance.BackColor = Color.LightYellow

                Call SetGridAppearance(e.Layout, 0, False)

            End With

            With e.Layout
                .ScrollStyle = ScrollStyle.Immediate
                .ScrollBounds = ScrollBounds.ScrollToLastItem
            End With

            ' The row selector header is drawn as a separate element so that the click handler
            ' further down can find it by hit-testing.
            Dim RSelectorHeaderStyle As RowSelectorHeaderStyle
            ' -----------------------------------
            ' Set RowSelector Header Style
            ' -----------------------------------
            RSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement
            e.Layout.Bands(0).Override.RowSelectorHeaderStyle = RSelectorHeaderStyle
            e.Layout.Bands(0).Override.RowSelectorHeaderAppearance.BackColor = Color.Gray
            e.Layout.Bands(0).Override.RowSelectorHeaderAppearance.BackColor2 = Color.Gray

            ' The caption counts every row in the band, including rows a filter hides, whereas the
            ' handler after deletion counts only filtered-in rows.
            Me.GridAcReference.Text = "Liste des Réferences (" & Me.GridAcReference.Rows.Count.ToString & ")"
            GridResize(GridAcReference)
            ' The layout must be complete before the sort is applied, because the sort looks up
            ' band 0 columns by key.
            Call GridReferenceSortColumn()

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbNewLine & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Setting DisplayPromptMsg to False suppresses the grid's built-in confirmation, so this
    ''' dialog is the only prompt. Its count comes from the rows being deleted: with three rows
    ''' selected it asks about "3 Article(s)". The default button is No, so pressing Enter keeps the
    ''' rows.
    ''' </summary>
    Private Sub GridAcReference_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridAcReference.BeforeRowsDeleted
        Dim Ans As DialogResult
        e.DisplayPromptMsg = False
        Ans = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Article(s) ?.", _
                           "Supprimer", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2)

        If (Ans = Windows.Forms.DialogResult.Yes) Then
            For Each Rows As UltraGridRow In e.Rows

            Next

        End If

        ' Only an explicit No cancels; on Yes the grid goes on to delete the rows.
        If Windows.Forms.DialogResult.No = Ans Then
            e.Cancel = True
        End If


    End Sub

    ''' <summary>
    ''' Runs only after a confirmed deletion. UpdateData pushes the removal and any pending edit
    ''' into the bound data source, and DataChanged marks the form as modified.
    ''' </summary>
    Private Sub GridAcReference_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAcReference.AfterRowsDeleted
        Try
            Me.GridAcReference.Text = "Liste des Références (" & Me.GridAcReference.Rows.FilteredInRowCount.ToString & ")"
            GridAcReference.UpdateData()
            Me.DataChanged = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la suppression des Objets" & vbNewLine & vbNewLine & ex.Message, "GridAcReference_AfterRowsDeleted", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Both branches enable BtnViewEntity; only the status bar wording changes, depending on
    ''' whether the action would apply to the selected rows or to the whole list.
    ''' </summary>
    Private Sub GridAcReference_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridAcReference.AfterSelectChange

        If Me.GridAcReference.Selected.Rows.Count > 0 Then
            StatusBar.Panels("Status").Text = "Remplacer ou Ajouter la sélection"
            BtnViewEntity.Enabled = True

        Else
            StatusBar.Panels("Status").Text = "Remplacer ou Ajouter le contenu de la liste"
            BtnViewEntity.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Rewrites the same hint as the selection handler, so the status bar shows it again after
    ''' MouseLeave has cleared it.
    ''' </summary>
    Private Sub GridAcReference_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAcReference.MouseHover
        If Me.GridAcReference.Selected.Rows.Count > 0 Then
            StatusBar.Panels("Status").Text = "Remplacer ou Ajouter la sélection"
        Else
            StatusBar.Panels("Status").Text = "Remplacer ou Ajouter le contenu de la liste"
        End If

    End Sub

    Private Sub GridAcReference_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAcReference.MouseLeave
        StatusBar.Panels("Status").Text = ""
    End Sub

    ''' <summary>
    ''' The old sort is cleared first so earlier sort columns do not linger. Each SortIndicator
    ''' assignment then adds its column to the band's sorted columns in order of assignment, so rows
    ''' sort by NoTroncon, then Tarif within equal troncons, then Désignation.
    ''' </summary>
    Private Sub GridReferenceSortColumn()
        ' Clear any grouped or sorted columns. 
        Dim sortedColumnsColl As SortedColumnsCollection = GridAcReference.DisplayLayout.Bands(0).SortedColumns
        Dim Band As UltraGridBand = GridAcReference.DisplayLayout.Bands(0)
        sortedColumnsColl.Clear()

        ' Sort more than one column by simply adding the columns to the SortedColumnsCollection. 

        Band.Columns("NoTroncon").SortIndicator = SortIndicator.Ascending
        Band.Columns("Tarif").SortIndicator = SortIndicator.Ascending
        Band.Columns("Désignation").SortIndicator = SortIndicator.Ascending

        ' Refresh redraws the grid so the new sort order and sort arrows appear immediately.
        GridAcReference.Refresh()
    End Sub

    ''' <summary>
    ''' Handles every click on the grid but acts only on clicks that land on the row selector
    ''' header. The screen mouse position is converted to grid client coordinates and hit-tested
    ''' against the layout's UI elements.
    ''' </summary>
    Private Sub GridAcReference_RowSelectorHeaderStyle_Click(sender As System.Object, e As System.EventArgs) Handles GridAcReference.Click

        Dim layoutElement As UIElement = GridAcReference.DisplayLayout.UIElement
        Dim elementHit As UIElement

        ' Determine what got hit 
        Dim clickPoint As Point = GridAcReference.PointToClient(MousePosition)

        elementHit = layoutElement.ElementFromPoint(clickPoint)
        '   If user pressed the row selector then ... 
        If Not (elementHit Is Nothing) Then
            ' GetAncestor walks up from the element under the pointer, so a click on any child of
            ' the row selector header still counts. Elsewhere it yields Nothing and no selection
            ' change follows.
            elementHit = elementHit.GetAncestor(GetType(RowSelectorHeaderUIElement))
        Else
            Exit Sub
        End If

        ' Worked case: with 10 rows passing the filter and 4 selected, the counts differ, so the
        ' selection is replaced by all 10. A second click finds 10 of 10 selected and clears them.
        ' Group-by rows are left out of the rows added.
        If Not (elementHit Is Nothing) Then
            ' Click the row selector header clicks the select all state 
            Dim visibleRowCount As Integer = GridAcReference.Rows.FilteredInRowCount
            ' If every visible row is already selected the click clears the selection, otherwise it
            ' selects all rows that pass the filter, so a partial selection becomes a full one.
            If GridAcReference.Selected.Rows.Count = visibleRowCount Then
                GridAcReference.Selected.Rows.Clear()
            Else
                GridAcReference.Selected.Rows.Clear()
                GridAcReference.Selected.Rows.AddRange(GridAcReference.Rows.GetFilteredInNonGroupByRows())
            End If

        End If

    End Sub

#End Region


    ''' <summary>
    ''' One handler serves the four option buttons; any change in their checked state resizes the
    ''' equipment grid, not the reference grid.
    ''' </summary>
    Private Sub OptMColCAN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptMColPrixNet.CheckedChanged, OptMColPrixBrut.CheckedChanged, OptMColPrixPrefab.CheckedChanged, OptMcolCAN.CheckedChanged
        GridResize(GridMateriel)



    End Sub


End Class
