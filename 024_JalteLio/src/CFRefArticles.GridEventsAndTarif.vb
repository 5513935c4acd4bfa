' Handles the article grid, the symbol list grid and the tariff combos of the reference form,
' keeping the active symbol row in step with the articles listed for it. Row updates and deletions
' in GridArticle call CtrlNbReference, which resets the NoPrincipal default through
' CtrlNoPrincipal and writes the AsRef flag and a multi-line designation summary into the active
' GridFilesList row. Events on both grids are switched off while one writes into the other, so
' those cell writes do not re-enter these handlers. Choosing a tariff raises LoadCatalogue for
' catalogues not yet loaded, moves BdsTarif onto it and makes m_DefTarif, the current tariff, the
' default Tarif for new article rows. Option Compare Text makes every string comparison here
' case-insensitive, including column keys in Select Case and tariff names.
Option Compare Text

Imports TelreNex.DsCatalogue
Imports System.Data.OleDb
Imports BellaRel

Partial Public Class CFRefArticles
    Inherits System.Windows.Forms.Form

#Region "Membres privés"

#End Region

#Region "EventsHandles..."

    ''' <summary>
    ''' Once a whole article row is committed, the symbol row's summary is rebuilt first, and only
    ''' then is the symbol grid repainted so that the new Désignation text and AsRef flag are shown.
    ''' </summary>
    Private Sub GridArticle_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridArticle.AfterRowUpdate
        Console.WriteLine("AfterRowUpdate")
        CtrlNbReference()
        GridFilesList.Update()
        GridFilesList.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.RefreshDisplay)

        DataChanged = True
    End Sub

    ''' <summary>
    ''' Deleting rows changes which article is principal and which designations are listed, so the
    ''' summary is rebuilt here too, but without forcing a repaint of the symbol grid.
    ''' </summary>
    Private Sub GridArticle_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticle.AfterRowsDeleted
        CtrlNbReference()
        GridFilesList.Update()
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Runs before an edited value is stored and can veto it through e.Cancel.
    ''' </summary>
    Private Sub GridArticle_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridArticle.BeforeCellUpdate
        Dim Col = e.Cell.Column.Key

        Select Case Col
            Case "NoPrincipal"
                Dim nb = GridArticle.Rows.Count

            Case "NoArticle"
                ' An empty article number is refused, so the cell keeps its previous value rather
                ' than being blanked.
                If e.NewValue.ToString = "" Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reacts to a committed cell value: a new principal flag is made exclusive, and a new article
    ''' number pulls its designation from the catalogue of the row's own Tarif.
    ''' </summary>
    Private Sub GridArticle_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridArticle.AfterCellUpdate
        Dim Row = e.Cell.Row

        Try
            Dim Col = e.Cell.Column.Key

            Select Case Col
                Case "NoPrincipal"
                    SetNoPrincipal()
                Case "NoArticle"
                    ' A cleared number also clears the designation, so the row never shows text
                    ' for an article it no longer references.
                    If e.Cell.Value.ToString = "" Then
                        Row.Cells("Désignation").Value = ""
                    Else
                        ' The lookup leaves its result in m_ArticleTexteRow, which the next lines
                        ' read; when it is Nothing the article is unknown in that tariff and the
                        ' designation is blanked.
                        GetArticleTexte(Row.Cells("Tarif").Text, e.Cell.Text)
                        If m_ArticleTexteRow Is Nothing Then
                            Row.Cells("Désignation").Value = ""
                        Else
                            Row.Cells("Désignation").Value = m_ArticleTexteRow.Désignation
                        End If
                    End If
            End Select

            ' Commits the designation write to the data source before the form is flagged as
            ' changed.
            GridArticle.UpdateData()
            DataChanged = True
        Catch ex As Exception
            ' Any failure rolls back every pending edit of the row, not only the current cell,
            ' before the error is shown.
            Row.CancelUpdate()
            MessageBox.Show("Erreur lors de la mise à jour de l'article" & vbCrLf & vbCrLf & ex.Message, "AfterCellUpdate", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub

    Private Sub GridArticle_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridArticle.AfterRowInsert
    End Sub

    Private Sub GridArticle_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridArticle.ClickCellButton
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim Col = e.Cell.Column.Key

        Select Case Col
            Case "Tarif"
            Case "NoArticle"
                Dim Row = e.Cell.Row
        End Select
    End Sub

#Region "UltraGrid Article"

    Private Sub GridArticle_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticle.SizeChanged
        GridResize()
    End Sub

    ''' <summary>
    ''' Re-applies the designation from whatever m_ArticleTexteRow holds from the last lookup,
    ''' without a new lookup, so it reflects the most recently looked-up article; errors are
    ''' swallowed and the grid is committed in every case.
    ''' </summary>
    Private Sub GridArticle_DoubleClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickCellEventArgs) Handles GridArticle.DoubleClickCell
        Dim Row = e.Cell.Row
        Try
            Select Case e.Cell.Column.Key
                Case "NoArticle"
                    If e.Cell.Value.ToString = "" Then
                        Row.Cells("Désignation").Value = ""
                    Else
                        If m_ArticleTexteRow Is Nothing Then
                            Row.Cells("Désignation").Value = ""
                        Else
                            Row.Cells("Désignation").Value = m_ArticleTexteRow.Désignation
                        End If
                    End If
            End Select
        Catch ex As Exception
        Finally
            GridArticle.UpdateData()
        End Try
    End Sub

    ''' <summary>
    ''' Makes the active row the single principal article among the rows currently visible; rows
    ''' hidden by a filter keep their flag. Returns True on success and the default False when an
    ''' exception is swallowed.
    ''' </summary>
    Private Function SetNoPrincipal() As Boolean

        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim ActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow

        Console.WriteLine("SetNoPrincipal")
        ' Events are off because the cell writes below would otherwise raise AfterCellUpdate on
        ' NoPrincipal and call this method again for each row.
        GridArticle.EventManager.AllEventsEnabled = False
        Try
            ' Enlève les IsDefault de toutes les Lignes de la grid
            ActiveRow = GridArticle.ActiveRow
            ' Clears the flag on every visible row, then sets it on the active row; with three
            ' visible rows where the second was principal and the third is clicked, the result is
            ' False, False, True.
            For Each Row In GridArticle.Rows
                If Not Row.IsFilteredOut Then
                    Row.Cells("NoPrincipal").Value = False
                End If
            Next

            ' Active la ligne cliquée
            GridArticle.ActiveRow.Cells("NoPrincipal").Value = True
            GridArticle.UpdateData()

            Return True
        Catch ex As Exception
        Finally
            ' Events are restored in Finally so that an exception cannot leave the grid
            ' permanently silent.
            GridArticle.EventManager.AllEventsEnabled = True
            GridArticle.UpdateData()
        End Try
    End Function

    ''' <summary>
    ''' Colours in light green every article row whose DataChanged cell is True; rows with False
    ''' keep their current appearance.
    ''' </summary>
    Private Sub SetGridDataChanged()

        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow

        Try
            If GridArticle.Rows.Count > 0 Then

                For Each Row In GridArticle.Rows
                    ' CBool throws on a null or non-boolean cell value, which ends up in the Catch
                    ' and stops the colouring of later rows.
                    If CBool(Row.Cells("DataChanged").Value) = True Then
                        Row.Appearance.BackColor = Color.FromArgb(192, 255, 192)
                    End If
                Next
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des References", "SetGridDataChanged" & vbCrLf & vbCrLf & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the default NoPrincipal value used for new article rows: True when no visible row is
    ''' principal yet, False as soon as one is, so the first article added becomes the principal
    ''' one.
    ''' </summary>
    Private Sub CtrlNoPrincipal()
        Dim Band As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow

        Console.WriteLine("CtrlNoPrincipal")
        Try
            Band = GridArticle.DisplayLayout.Bands(0)
            ' The default starts at True in both branches; the loop can only lower it to False,
            ' and filtered-out rows never count.
            If GridArticle.Rows.Count = 0 Then
                Band.Columns("NoPrincipal").DefaultCellValue = True
            Else
                Band.Columns("NoPrincipal").DefaultCellValue = True
                For Each Row In GridArticle.Rows
                    If Not Row.IsFilteredOut Then
                        If CBool(Row.Cells("NoPrincipal").Value) Then
                            Band.Columns("NoPrincipal").DefaultCellValue = False
                        End If
                    End If
                Next
            End If
            Band = Nothing

        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des NoPrincipal" & vbCrLf & vbCrLf & ex.Message, "CtrlNoPrincipal", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds, for the active symbol row, AsRef (whether a visible principal article exists) and
    ''' Désignation (the visible article designations joined by line breaks). Nothing happens when
    ''' the symbol list is empty.
    ''' </summary>
    Private Sub CtrlNbReference()
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim RowList As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim NoPrincipal As String

        Console.WriteLine("CtrlNbReference")
        Try
            If GridFilesList.Rows.Count > 0 Then

                ' Both grids are silenced because writing into GridFilesList and committing
                ' GridArticle here would otherwise fire the update handlers that call this method.
                GridFilesList.EventManager.AllEventsEnabled = False
                GridArticle.EventManager.AllEventsEnabled = False

                ' Sorting NoPrincipal descending puts the principal row first, so its designation
                ' opens the summary text built below.
                GridArticle.DisplayLayout.Bands(0).Columns("NoPrincipal").SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Descending
                CtrlNoPrincipal()
                GridArticle.UpdateData()

                ' The summary goes to the active symbol row, so a row must be active; otherwise
                ' the first cell write throws and the error box is shown.
                RowList = GridFilesList.ActiveRow

                If GridFilesList.Rows.Count > 0 Then
                    ' Contrôle dela Présence du No Principal dans le tableaux des articles
                    NoPrincipal = String.Empty
                    RowList.Cells("AsRef").Value = False
                    ' Trace with visible rows A (principal), B and C: A sets AsRef and starts the
                    ' text, B and C append, giving A, B and C on three lines; with no principal
                    ' AsRef stays False and the text is the same join.
                    For Each Row In GridArticle.Rows
                        If Not Row.IsFilteredOut Then
                            If CBool(Row.Cells("NoPrincipal").Value) Then
                                RowList.Cells("AsRef").Value = True
                                NoPrincipal = Row.Cells("Désignation").Text
                            ElseIf NoPrincipal = String.Empty Then
                                NoPrincipal = Row.Cells("Désignation").Text
                            Else
                                NoPrincipal = NoPrincipal + vbCrLf + Row.Cells("Désignation").Text
                            End If
                        End If
                    Next

                    ' The multi-line text is shown in full because the symbol grid allows
                    ' multi-line Désignation cells and auto-sized rows of up to five lines.
                    RowList.Cells("Désignation").Value = NoPrincipal
                End If

                GridFilesList.UpdateData()
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors du contrôle des References" & vbCrLf & vbCrLf & ex.Message, "CtrlNbReference", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Both grids are re-enabled even when they were never disabled because the list was
            ' empty; setting True again has no effect then.
            GridArticle.EventManager.AllEventsEnabled = True
            GridFilesList.EventManager.AllEventsEnabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Gives the Désignation column all the grid width the fixed columns leave, keeping a 30 pixel
    ''' margin for the row selector and scroll bar.
    ''' </summary>
    Private Sub GridResize()
        ' Resize des colonnes du Grid
        Dim Band As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim MaxWidth As Integer

        Band = GridArticle.DisplayLayout.Bands(0)
        If Band.Columns.Count > 0 Then
            ' Example: a grid 800 pixels wide whose four other columns total 500 gives Désignation
            ' 800 - 530 = 270 pixels.
            MaxWidth = Band.Columns("NoArticle").Width +
                       Band.Columns("Tarif").Width +
                       Band.Columns("Qte").Width +
                       Band.Columns("NoPrincipal").Width
            ' When the remaining width would be zero or negative the column keeps its width and
            ' the grid scrolls horizontally instead.
            If GridArticle.Width - (MaxWidth + 30) > 0 Then
                Band.Columns("Désignation").Width = (GridArticle.Width - (MaxWidth + 30))
            End If
        End If
        Band = Nothing

    End Sub

#End Region

#Region "UltraGrid Symbole"

    ''' <summary>
    ''' Shows a status bar hint on how to use the two grids whenever focus enters the symbol list.
    ''' </summary>
    Private Sub GridFilesList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridFilesList.Enter
        StatusBar.Panels("Status").Text = "Sélectionnez dans la liste de symbole, et éditer la liste des Articles..."
    End Sub

    Private Sub GridFilesList_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridFilesList.AfterRowActivate
    End Sub

    Private Sub GridFilesList_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridFilesList.AfterSelectChange
    End Sub

    Private Sub GridFilesList_BeforeSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeSelectChangeEventArgs) Handles GridFilesList.BeforeSelectChange
    End Sub

    ''' <summary>
    ''' Lays out the symbol list as read-only: only Dimension and Désignation are visible, rows
    ''' cannot be added, deleted or resized by column, and clicks select whole rows.
    ''' </summary>
    Private Sub GridFilesList_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridFilesList.InitializeLayout
        Try

            GridFilesList.Text = "Liste des symboles"

            ' Initialise l'affichage des colonnes
            Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn
            col = e.Layout.Bands(0).Columns("FolderPath")
            col.Hidden = True
            col.Header.Caption = "FolderPath"
            col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            col.Width = 100
            col.DefaultCellValue = ""

            col = e.Layout.Bands(0).Columns("DwgName")
            col.Hidden = True
            col.Header.Caption = "DwgName"
            col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            col.Width = 100
            col.DefaultCellValue = ""

            col = e.Layout.Bands(0).Columns("FullFolderPath")
            col.Hidden = True
            col.Header.Caption = "FullPath"
            col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            col.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            col.Width = 100
            col.DefaultCellValue = m_DefTarif

            col = e.Layout.Bands(0).Columns("Files")
            col.Hidden = False
            col.Header.Caption = "Dimension"
            col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            col.Width = 100
            col.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

            col = e.Layout.Bands(0).Columns("Désignation")
            col.Hidden = False
            col.Header.Caption = "Désignation"
            col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            col.CellMultiLine = Infragistics.Win.DefaultableBoolean.True
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            col.Width = 200
            col.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

            col = e.Layout.Bands(0).Columns("AsRef")
            col.Hidden = True
            col.Header.Caption = "AsRef"
            col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            col.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            col.Width = 65
            col.DefaultCellValue = False

            col = e.Layout.Bands(0).Columns("IsDynamic")
            col.Hidden = True
            col.Header.Caption = "Dynamic"
            col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            col.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            col.Width = 65
            col.DefaultCellValue = False

            col = e.Layout.Bands(0).Columns("DynBlockName")
            col.Hidden = True
            col.Header.Caption = "Bloc Dynamic"
            col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            col.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            col.Width = 65
            col.DefaultCellValue = False

            col = e.Layout.Bands(0).Columns("IndexList")
            col.Hidden = True
            col.Header.Caption = "IndexList"

            col = e.Layout.Bands(0).Columns("Selected")
            col.Hidden = True
            col.Header.Caption = "Selected"

            With e.Layout.Bands(0).Override
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
                .AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
                .AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed

                ' Auto-sized rows capped at five lines let the multi-line Désignation summary
                ' written by CtrlNbReference show several articles per symbol.
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                .RowSizingAutoMaxLines = 5
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
                .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ExtendFirstColumn

                ' Met en Rouge le Panomrama principal de la Grid
                .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
                .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                ' Le background du Panorama
                .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
                .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
                ' le background de la ligne du panorama
                .AddRowAppearance.BackColor = Color.LightYellow
                .AddRowAppearance.ForeColor = Color.Blue
                .TemplateAddRowSpacingAfter = -1
                .TemplateAddRowSpacingBefore = -1

                ' Initialise le séparateur de fin de Grid
                .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.FixedRows
                .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

                ' Initialise la couleur du curseur de selection
                .SelectedRowAppearance.BackColor = Color.Silver

            End With

            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "CbDefTarif"

    ''' <summary>
    ''' Shared by both tariff combos; columns that are hidden still stay in the row data, which is
    ''' how RowSelected reads DataBaseName and Loaded.
    ''' </summary>
    Private Sub CbDefTarif_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CbTarif.InitializeLayout, CbDefTarif.InitializeLayout
        CalriBexInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)
        e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

        ' Tarifs Column
        CbDefTarif.DisplayMember = "Tarif"

        ' DisplayMember is set on CbDefTarif even when the layout belongs to CbTarif, so the
        ' combo's text shows the tariff name and not the information text.
        Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn = e.Layout.Bands(0).Columns("Tarif")
        col.Header.Caption = "Tarif"
        col.Hidden = False
        col.Width = 150

        col = e.Layout.Bands(0).Columns("Information")
        col.Header.Caption = "Information"
        col.Hidden = False
        col.Width = 200

        col = e.Layout.Bands(0).Columns("DataBaseName")
        col.Header.Caption = "DataBaseName"
        col.Hidden = True
        col.Width = 200

        col = e.Layout.Bands(0).Columns("NoTarif")
        col.Header.Caption = "NoTarif"
        col.Hidden = True
        col.Width = 100

        col = e.Layout.Bands(0).Columns("URL")
        col.Header.Caption = "URL"
        col.Hidden = True
        col.Width = 100

        col = e.Layout.Bands(0).Columns("IdList")
        col.Header.Caption = "IdList"
        col.Hidden = True
        col.Width = 50

        col = e.Layout.Bands(0).Columns("IdYear")
        col.Header.Caption = "IdYear"
        col.Hidden = True
        col.Width = 50

        col = e.Layout.Bands(0).Columns("Loaded")
        col.Header.Caption = "Chargé"
        col.Hidden = False
        col.Width = 50

    End Sub

    ''' <summary>
    ''' The editor button on CbTarif makes the tariff typed or chosen there the default and applies
    ''' it; an empty text is ignored.
    ''' </summary>
    Private Sub CbDefTarif_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CbTarif.EditorButtonClick
        If CbTarif.Text <> String.Empty Then
            m_DefTarif = CbTarif.Text
            SetDefTarif()
        End If
    End Sub

    Private Sub CbDefTarif_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles CbDefTarif.MouseEnterElement
    End Sub

    Private Sub CbDefTarif_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles CbDefTarif.MouseLeaveElement
    End Sub

    ''' <summary>
    ''' Both combos share the same status bar hint while the mouse is over them, and MouseLeave
    ''' clears it.
    ''' </summary>
    Private Sub CbDefTarif_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbTarif.MouseHover, CbDefTarif.MouseHover
        StatusBar.Panels("Status").Text = "Sélectionnez un Tarif"
    End Sub

    Private Sub CbDefTarif_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbTarif.MouseLeave, CbDefTarif.MouseLeave
        StatusBar.Panels("Status").Text = ""
    End Sub

    ''' <summary>
    ''' Switches the current tariff when a combo row is chosen: loads its catalogue on demand, moves
    ''' BdsTarif onto it, and records its database name in m_BaseName.
    ''' </summary>
    Private Sub CbDefTarif_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CbTarif.RowSelected, CbDefTarif.RowSelected
        Dim UI As Infragistics.Win.UltraWinGrid.UltraCombo = CType(sender, Infragistics.Win.UltraWinGrid.UltraCombo)

        Console.WriteLine("CbDefTarif_RowSelected")

        CbDefTarifRowSelected = e.Row
        If Not CbDefTarifRowSelected Is Nothing Then
            Dim Tarif = CbDefTarifRowSelected.Cells("Tarif").Value.ToString
            Dim Loaded = CBool(CbDefTarifRowSelected.Cells("Loaded").Value)

            ' Comparison is case-insensitive under Option Compare Text, so picking the same tariff
            ' again reloads nothing, though m_BaseName is still refreshed below.
            If m_DefTarif = Tarif Then
                ' Idem ==> On ne fait rien...
            Else
                Try
                    ' Only tariffs whose Loaded cell is False are loaded; the status bar is
                    ' refreshed by hand because the UI thread is busy until the load returns.
                    If Not Loaded Then
                        ' Charge le Catalogue
                        StatusBar.Panels("Status").Text = "Charge le Tarif " & Tarif & " ..."
                        StatusBar.Refresh()
                        ' Combo events stay off during the load and are switched on again at the
                        ' end of the method whether or not the load failed.
                        UI.EventManager.AllEventsEnabled = False
                        UI.PerformAction(Infragistics.Win.UltraWinGrid.UltraComboAction.CloseDropdown)
                        ' RaiseEvent runs the LoadCatalogue handlers synchronously, so the
                        ' catalogue is loaded before BdsTarif is positioned on it.
                        RaiseEvent LoadCatalogue(Me, New ObnoTia.LoadCatalogueEndEventArgs(Tarif))
                        StatusBar.Panels("Status").Text = "Tarif " & Tarif & " Chargé..."
                        StatusBar.Refresh()
                    End If

                    ' Position le BdsTarif sur le Tarif cliqué
                    SetBdsTarif(Tarif)

                    ' Setting the combo value shows the chosen tariff in the combo itself.
                    UI.Value = Tarif

                    ' New article rows take m_DefTarif as their tariff, which SetBdsTarif has just
                    ' updated when the tariff was found in BdsTarif.
                    GridArticle.DisplayLayout.Bands(0).Columns("Tarif").DefaultCellValue = m_DefTarif
                Catch ex As Exception
                    MessageBox.Show("Erreur lors du changement d'un Catalogue !." & vbCrLf &
                                    ex.Message, "Liste Catalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                End Try

            End If
        End If

        ' m_BaseName follows any non-null selection, including one that needed no reload.
        If Not CbDefTarifRowSelected Is Nothing Then
            m_BaseName = CbDefTarifRowSelected.Cells("DataBaseName").Value.ToString()
        End If
        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        ' Events are re-enabled here, outside the Try, so a failed load cannot leave the combo
        ' unresponsive; DoEvents then lets queued paint and input messages run.
        UI.EventManager.AllEventsEnabled = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Moves BdsTarif to the entry whose Tarif matches and makes it m_DefTarif; with no match, or
    ''' an empty source, both position and m_DefTarif are left unchanged.
    ''' </summary>
    Private Sub SetBdsTarif(ByVal Tarif As String)
        ' Gestion du bindings source des fichiers catalogue au restart
        If BdsTarif.Count > 0 Then
            For Each objTarif As Object In BdsTarif.List
                ' on récupère les rowviews du bindingsource qui sont contenus dans la liste
                Dim rv As DataRowView = DirectCast(objTarif, DataRowView)
                ' The whole list is scanned without stopping, so if two entries match, the later
                ' one decides the final position.
                If Tarif = rv("Tarif").ToString Then
                    ' On place le curseur sur le bon rowview
                    BdsTarif.Position = BdsTarif.List.IndexOf(objTarif)
                    m_DefTarif = Tarif
                End If
            Next
        End If
    End Sub

#End Region

#End Region

End Class
