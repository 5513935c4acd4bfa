' Handles field editing, grid options, grid layout and cell-button dialogs for the material form.
' Option Compare Text makes every string comparison here case-insensitive, including the Select
' Case on control names and column keys. The Enter handler saves each editor's value in its Tag.
' The Validating handlers then compare against that snapshot or restore it, and Escape undoes
' typing. GridsRefresh and GridsMatRefresh run GridResize on each grid, which shows or hides price
' columns, stretches one column to fill the width, and re-sorts. Cell buttons open catalogue and
' article dialogs that write Tarif, Désignation and NoArticle back into the row.
Option Compare Text

Imports TelreNex.DsDatas
Imports TelreNex.DsDatas.SMAT_ARTICLESDataTable
Imports TelreNex.DsDatas.CATALOGUEDataTable
Imports TelreNex.DsDatas.SMAT_DET_MATERIELDataTable
Imports VB = Microsoft.VisualBasic
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports LanvoVia.CsHandleValidation
Imports TelreNex.CsDsCatalogue

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Dispatches on the option set's name and does nothing while no header row is current. Each
    ''' total option passes its CheckedIndex and a majoration flag from the header row to
    ''' SetColumnTotal: reference totals always get False, material gets MajorationMat, and both
    ''' prefabrication and débitage get MajorationPref.
    ''' </summary>
    Private Sub SetOption(Opt As UltraOptionSet)

        Dim GridLayout As UltraGridLayout = Nothing

        Try
            If m_CurEnteteRow IsNot Nothing Then
                Select Case Opt.Name
                    Case "OptRefTotal"
                        GridLayout = GridAcReference.DisplayLayout
                        SetColumnTotal(GridLayout, Opt.CheckedIndex, False)
                    Case "OptMatTotal"
                        GridLayout = GridMateriel.DisplayLayout
                        SetColumnTotal(GridLayout, Opt.CheckedIndex, m_CurEnteteRow.MajorationMat)
                    Case "OptPrefTotal"
                        GridLayout = GridPrefabrication.DisplayLayout
                        SetColumnTotal(GridLayout, Opt.CheckedIndex, m_CurEnteteRow.MajorationPref)
                    Case "OptDebitageTotal"
                        GridLayout = GridDebitage.DisplayLayout
                        SetColumnTotal(GridLayout, Opt.CheckedIndex, m_CurEnteteRow.MajorationPref)
                    Case "OptPrefSort"
                        Dim GBand As UltraGridBand = GridPrefabrication.DisplayLayout.Bands(0)
                        ' The existing sort keys are cleared first so the new indicators replace
                        ' the old sort instead of adding to it. Each SortIndicator assignment adds
                        ' a column to SortedColumns, so the order of the lines below sets sort
                        ' priority.
                        GBand.SortedColumns.Clear()
                        Select Case Opt.CheckedIndex
                            ' Index 0 leaves the prefabrication grid unsorted; the second Clear is
                            ' redundant with the one above.
                            Case 0
                                GBand.SortedColumns.Clear()
                            Case 1
                                GBand.Columns("NoTroncon").SortIndicator = SortIndicator.Ascending
                                GBand.Columns("Tarif").SortIndicator = SortIndicator.Ascending
                                GBand.Columns("Désignation").SortIndicator = SortIndicator.Ascending
                            Case 2
                                GBand.Columns("Désignation").SortIndicator = SortIndicator.Ascending
                                GBand.Columns("Dimension").SortIndicator = SortIndicator.Ascending
                                GBand.Columns("Longueur").SortIndicator = SortIndicator.Ascending
                            Case 3
                                GBand.Columns("Tarif").SortIndicator = SortIndicator.Ascending
                                GBand.Columns("Désignation").SortIndicator = SortIndicator.Ascending
                                GBand.Columns("NoTroncon").SortIndicator = SortIndicator.Ascending
                            Case 4
                                GBand.Columns("Tarif").SortIndicator = SortIndicator.Ascending
                                GBand.Columns("Désignation").SortIndicator = SortIndicator.Ascending
                                GBand.Columns("Dimension").SortIndicator = SortIndicator.Ascending
                                GBand.Columns("Longueur").SortIndicator = SortIndicator.Ascending
                        End Select
                    ' Both débitage grids get the same sort routine so the detailed and grouped
                    ' views stay in the same order.
                    Case "OptDebitageSort"
                        GridDebitageSortColumn(GridDebitage)
                        GridDebitageSortColumn(GridDebitageRegroup)
                End Select
            End If
        Catch ex As Exception
            ' Any exception ends up here with a generic message. Changes already made to a grid
            ' before the failure are kept.
            MessageBox.Show("Une Erreur c'est produite !.", "SetOption", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Saves a new exit number only if it is not already in use. Tag holds the value captured by
    ''' Chp_Enter, so the check runs only when the text was both edited and really changed.
    ''' </summary>
    Private Sub NoSortieValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpNoSortie.Validating
        Dim Chp As UltraTextEditor = sender

        If Chp.Modified Then
            Select Case Chp.Name
                Case "ChpNoSortie"
                    If Not Chp.Value.Equals(Chp.Tag) Then
                        ' If ExistNoSortie reports the number as taken, cancelling keeps focus in
                        ' the field and the text is set back to the saved value. Otherwise EndEdit
                        ' pushes the new value into the header data.
                        If ExistNoSortie(Chp.Text, True) Then
                            e.Cancel = True
                            Chp.Text = Chp.Tag.ToString
                        Else
                            'Mise a jour des datas.
                            Me.BdsEntete.EndEdit()
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Records the key of the tab being left in m_PreviousActiveTabKey for other code to read. On
    ''' the first activation there is no previous tab, so the stored key is not touched.
    ''' </summary>
    Private Sub Tab_ActiveTabChanged(sender As Object, e As ActiveTabChangedEventArgs) Handles Tab.ActiveTabChanged

        If e.PreviousActiveTab IsNot Nothing Then

            m_PreviousActiveTabKey = e.PreviousActiveTab.Key

            Select Case m_PreviousActiveTabKey
                Case "Reference"
                    Exit Sub
                Case "Materiel"
                Case "Prefabrication"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' One handler serves three editor kinds, so each type is tested separately before its Value is
    ''' copied into Tag. That snapshot is what NoSortieValidating compares against and what
    ''' NumValidating and DateValidating restore.
    ''' </summary>
    Private Sub Chp_Enter(sender As Object, e As EventArgs) Handles _
        ChpDésignation.Enter _
        , ChpNoSortie.Enter _
        , ChpObjet.Enter _
        , ChpChantier.Enter _
        , ChpDate.Enter _
        , ChpQte.Enter

        If TypeOf sender Is UltraTextEditor Then
            Dim Chp As UltraTextEditor = sender
            Chp.Tag = Chp.Value
        End If

        If TypeOf sender Is UltraDateTimeEditor Then
            Dim Chp As UltraDateTimeEditor = sender
            Chp.Tag = Chp.Value
        End If

        If TypeOf sender Is UltraNumericEditor Then
            Dim Chp As UltraNumericEditor = sender
            Chp.Tag = Chp.Value
        End If

    End Sub

    ''' <summary>
    ''' Escape reverts the editor's pending changes. The direct cast works because only text editors
    ''' are wired to this handler.
    ''' </summary>
    Private Sub Chp_KeyUp(sender As Object, e As KeyEventArgs) Handles _
        ChpDésignation.KeyUp _
        , ChpNoSortie.KeyUp _
        , ChpObjet.KeyUp _
        , ChpChantier.KeyUp

        Dim Chp As UltraTextEditor

        If e.KeyCode = Keys.Escape Then
            Chp = sender
            Chp.Undo()
        End If
    End Sub

    ''' <summary>
    ''' Unmodified fields skip validation, so Annule stays False. Each modified field passes its
    ''' trimmed text and raw value to HandleValidation, and a True result is treated as a rejection.
    ''' </summary>
    Private Sub TextValidating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _
        ChpObjet.Validating _
        , ChpChantier.Validating _
        , ChpDésignation.Validating

        Dim Chp As UltraTextEditor = sender
        Dim Annule As Boolean
        If Chp.Modified Then
            Select Case Chp.Name
                Case "ChpObjet"
                    Annule = HandleValidation(sender, e, ChpObjet.Text.Trim, ChpObjet.Value, False, False)
                Case "ChpChantier"
                    Annule = HandleValidation(sender, e, ChpChantier.Text.Trim, ChpChantier.Value, False, False)
                Case "ChpDésignation"
                    Annule = HandleValidation(sender, e, ChpDésignation.Text.Trim, ChpDésignation.Value, False, False)
            End Select
        End If
        ' A rejected entry is undone so the field goes back to its content from before the edit.
        If Annule Then Chp.Undo()
    End Sub

    ''' <summary>
    ''' Unlike TextValidating, this runs even when the quantity was not modified. A True result from
    ''' HandleValidation puts back the value saved in Tag on Enter.
    ''' </summary>
    Private Sub NumValidating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ChpQte.Validating
        Dim Chp As UltraNumericEditor = sender
        If HandleValidation(sender, e, ChpQte.Text.Trim, ChpQte.Value, True, True) Then
            Chp.Value = Chp.Tag
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as NumValidating with a different second flag: a rejected date is replaced by
    ''' the Tag snapshot taken on Enter.
    ''' </summary>
    Private Sub DateValidating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ChpDate.Validating
        Dim Chp As UltraDateTimeEditor = sender
        If HandleValidation(sender, e, ChpDate.Text.Trim, ChpDate.Value, False, True) Then
            Chp.Value = Chp.Tag
        End If
    End Sub

    ''' <summary>
    ''' Only controls whether users can pick the NoSortie column in each grid's column chooser. The
    ''' same setting is applied to all five material grids so they stay consistent, and the column's
    ''' Hidden state is not changed.
    ''' </summary>
    Private Sub ShowNoSortie(Show As Boolean)
        If Show Then
            GridAcReference.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.False
            GridMateriel.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.False
            GridPrefabrication.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.False
            GridDebitage.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.False
            GridDebitageRegroup.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.False
        Else
            GridAcReference.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
            GridMateriel.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
            GridPrefabrication.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
            GridDebitage.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
            GridDebitageRegroup.DisplayLayout.Bands(0).Columns("NoSortie").ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
        End If
    End Sub


    ''' <summary>
    ''' Records which grid opened a cell dropdown in m_ActiveGrid. Only GridMateriel is wired to
    ''' this handler.
    ''' </summary>
    Private Sub GridMateriel_BeforeCellListDropDown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableCellEventArgs) Handles GridMateriel.BeforeCellListDropDown
        Me.m_ActiveGrid = sender
    End Sub

    ''' <summary>
    ''' Sets the active, alternate and selected row colours on the layout-wide Override, so they
    ''' apply to every band of the given grid.
    ''' </summary>
    Private Sub RowApparence(ByVal Grid As UltraGrid)
        'Grids appearence.
        With Grid.DisplayLayout.Override

            .ActiveRowAppearance.BackColor = Color.FromArgb(255, 255, 128)
            .ActiveRowAppearance.ForeColor = Color.Red

            .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)

            .SelectedRowAppearance.BackColor = Color.FromArgb(0, 192, 0)
            .SelectedRowAppearance.ForeColor = Color.White

        End With
    End Sub

    Private Sub GridPrefabrication_AfterRowFilterChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles GridPrefabrication.AfterRowFilterChanged
        ' The caption counts only the rows that pass the current filter, for example "Liste
        ' Préfabrication (12)" when 12 rows remain visible.
        GridPrefabrication.Text = "Liste Préfabrication (" & GridPrefabrication.Rows.FilteredInRowCount.ToString & ")"
    End Sub

    ''' <summary>
    ''' Full refresh: majoration settings are applied from the two checkboxes before any resizing.
    ''' Every grid is then resized, and captions are set last so they reflect the final state.
    ''' </summary>
    Private Sub GridsRefresh()
        SetMajorationMateriel(Me.CkFmMateriel.Checked)
        SetMajorationPrefabrication(Me.CkFmPrefabrication.Checked)
        GridResize(Me.GridAcReference)
        GridResize(Me.GridMateriel)
        GridResize(Me.GridPrefabrication)
        GridResize(Me.GridCatalogue)
        GridResize(Me.GridClients)
        GridResize(Me.GridObjets)
        GridResize(Me.GridDebitage)
        ' GridDebitage gets its custom column sort after the resize, because GridResize re-sorts
        ' using whatever columns are already marked sorted.
        GridDebitageSortColumn(Me.GridDebitage)
        GridResize(Me.GridDebitageRegroup)

        SetCaptionGrid()
    End Sub

    ''' <summary>
    ''' Lighter refresh for the material grids only: it skips majoration and the catalogue, clients
    ''' and objects grids.
    ''' </summary>
    Private Sub GridsMatRefresh()
        GridResize(Me.GridAcReference)
        GridResize(Me.GridMateriel)
        GridResize(Me.GridPrefabrication)
        GridResize(Me.GridDebitage)
        GridDebitageSortColumn(Me.GridDebitage)
        GridResize(Me.GridDebitageRegroup)

        SetCaptionGrid()
    End Sub

    ''' <summary>
    ''' Works in two passes. First it hides CAN and price columns according to that grid's option
    ''' buttons and picks the column to stretch. Then it widens that column to take up the width
    ''' left over.
    ''' </summary>
    Private Sub GridResize(Grid As UltraGrid)
        Dim ColWidth As String = String.Empty

        ' A grid with no columns yet, for example one not bound, is skipped, because the column
        ' lookups below would fail.
        If Grid.DisplayLayout.Bands(0).Columns.Count > 0 Then
            Select Case Grid.Name
                Case "GridAcReference"
                    With Grid.DisplayLayout.Bands(0)
                        .Columns("NoTarifCAN").Hidden = Not OptRcolCAN.Checked
                        .Columns("NoCAN").Hidden = Not OptRcolCAN.Checked
                        .Columns("PrixNet").Hidden = Not OptRColPrixNet.Checked
                        .Columns("PrixBrut").Hidden = Not OptRColPrixBrut.Checked
                        .Columns("PrixPrefab").Hidden = Not OptRColPrixPrefab.Checked
                    End With
                    ColWidth = "Désignation"
                Case "GridMateriel"
                    With Grid.DisplayLayout.Bands(0)
                        .Columns("NoTarifCAN").Hidden = Not OptMcolCAN.Checked
                        .Columns("NoCAN").Hidden = Not OptMcolCAN.Checked
                        .Columns("PrixNet").Hidden = Not OptMColPrixNet.Checked
                        .Columns("PrixBrut").Hidden = Not OptMColPrixBrut.Checked
                        .Columns("PrixPrefab").Hidden = Not OptMColPrixPrefab.Checked
                    End With
                    ColWidth = "Désignation"
                Case "GridPrefabrication"
                    With Grid.DisplayLayout.Bands(0)
                        .Columns("NoTarifCAN").Hidden = Not OptPcolCAN.Checked
                        .Columns("NoCAN").Hidden = Not OptPcolCAN.Checked
                        .Columns("PrixNet").Hidden = Not OptPColPrixNet.Checked
                        .Columns("PrixBrut").Hidden = Not OptPColPrixBrut.Checked
                        .Columns("PrixPrefab").Hidden = Not OptPColPrixPrefab.Checked
                    End With
                    ColWidth = "Désignation"
                ' The detailed and grouped débitage grids share the same D option buttons.
                Case "GridDebitage", "GridDebitageRegroup"
                    With Grid.DisplayLayout.Bands(0)
                        .Columns("NoTarifCAN").Hidden = Not OptDcolCAN.Checked
                        .Columns("NoCAN").Hidden = Not OptDcolCAN.Checked
                        .Columns("PrixNet").Hidden = Not OptDColPrixNet.Checked
                        .Columns("PrixBrut").Hidden = Not OptDColPrixBrut.Checked
                        .Columns("PrixPrefab").Hidden = Not OptDColPrixPrefab.Checked
                    End With
                    ColWidth = "Désignation"
                Case "GridCatalogue"
                    ColWidth = "Désignation"
                Case "GridClients"
                    ColWidth = "NomPrenom"
                Case "GridObjets"
                    ColWidth = "NomPrenom"
            End Select

        End If


        If Grid.DisplayLayout.Bands(0).Columns.Count > 0 Then
            With Grid.DisplayLayout.Bands(0)
                ' Worked example: a grid 1000 wide whose other visible columns total 600 and which
                ' shows a vertical scrollbar leaves 1000 - 600 - 39 = 361 for the stretch column.
                Dim ColWidthVal As Integer = Grid.Width
                Dim ColWidthMin As Integer
                Dim GridColumn As UltraGridColumn

                If .Columns.Count > 0 Then
                    ' For a grid name not listed above, ColWidth stays empty, this test fails, and
                    ' no column is stretched.
                    If .Columns.Exists(ColWidth) Then
                        ColWidthMin = .Columns.Item(ColWidth).MinWidth
                        For Each GridColumn In .Columns
                            If GridColumn.Hidden = False Then
                                If GridColumn.Key <> ColWidth Then
                                    ColWidthVal -= GridColumn.Width
                                End If
                            End If
                        Next
                        If HasVertScrollBar(Grid) Then
                            ' A fixed margin of 23 is always subtracted, plus 16 more when a
                            ' vertical scrollbar is showing.
                            ColWidthVal -= 23 + 16
                        Else
                            ColWidthVal -= 23
                        End If
                        ' The width is kept as it is when the space left is not positive or not
                        ' above the column's MinWidth, so a narrow grid never shrinks the column
                        ' below its minimum.
                        If ColWidthVal > 0 And ColWidthVal > ColWidthMin Then
                            .Columns(ColWidth).Width = ColWidthVal
                        End If
                    End If
                End If
            End With
        End If

        ' Re-sorts the rows with the current sorted columns after the layout changes; this runs
        ' even for a grid with no columns.
        With Grid.DisplayLayout.Bands(0).SortedColumns
            .RefreshSort(True)
        End With

    End Sub

    ''' <summary>
    ''' Handles the cell buttons for the Tarif and NoArticle columns of four grids; buttons in other
    ''' columns do nothing.
    ''' </summary>
    Private Sub ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles GridAcReference.ClickCellButton, GridPrefabrication.ClickCellButton, GridMateriel.ClickCellButton, GridDebitage.ClickCellButton

        Dim Grid As UltraGrid = sender
        Dim Row As UltraGridRow = e.Cell.Row

        Select Case e.Cell.Column.Key
            Case "Tarif"

                ' The catalogue list form is created on first use and reused for every later
                ' click.
                If ObjCatalogueList Is Nothing Then
                    ObjCatalogueList = New ObnoTia.CFCatalogueList
                End If

                With ObjCatalogueList
                    .ShowDialog()
                    Select Case .DialogResult
                        ' On OK the chosen tariff is written to the cell. The designation is then
                        ' looked up for the row's NoArticle under that tariff and copied only if
                        ' the lookup finds a row.
                        Case DialogResult.OK
                            e.Cell.Value = .Tarif
                            Dim NoArticle As String = Row.Cells("NoArticle").Text
                            Dim RowA As TelreNex.DsCatalogue.Article_TexteRow = GetNoArticle(.Tarif, NoArticle)
                            If RowA IsNot Nothing Then
                                Row.Cells("Désignation").Value = RowA.Désignation
                            End If
                            ' The chosen tariff becomes the default Tarif for new rows in the
                            ' clicked grid only; other grids keep their own default.
                            m_DefTarif = .Tarif
                            With Grid.DisplayLayout.Bands(0)
                                .Columns("Tarif").DefaultCellValue = m_DefTarif
                            End With
                            Me.Visible = True
                        Case DialogResult.Cancel
                    End Select
                End With
            ' The article dialog opens only when LoadTarif succeeds for the row's current tariff.
            ' An OK with an empty article number leaves the cell unchanged.
            Case "NoArticle"
                Dim Ctarif As String = Row.Cells("Tarif").Text
                If LoadTarif(Ctarif) Then
                    With ObjDlgArticle
                        .Tarif = Ctarif
                        .DataSetCatalogue = Me.Ds_Catalogue
                        .ShowDialog()
                        If .DialogResult = DialogResult.OK Then
                            If .NoArticle <> String.Empty Then
                                Row.Cells("NoArticle").Value = .NoArticle
                            End If
                        End If

                    End With
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Stops NoArticle from being cleared: when the new value's text is empty, the update is
    ''' cancelled and the cell keeps its old value. The Majoration case allows every change.
    ''' GridDebitage is not wired to this handler.
    ''' </summary>
    Private Sub BeforeCellUpdate(ByVal sender As Object, ByVal e As BeforeCellUpdateEventArgs) Handles GridAcReference.BeforeCellUpdate, GridPrefabrication.BeforeCellUpdate, GridMateriel.BeforeCellUpdate

        Select Case e.Cell.Column.Key
            Case "NoArticle"
                If e.NewValue.ToString = "" Then
                    e.Cancel = True
                    Exit Sub
                End If
            Case "Majoration"

        End Select
    End Sub

End Class
