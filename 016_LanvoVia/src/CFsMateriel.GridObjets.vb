' Sets up and drives the objects grid on the materials form. Its layout handler fixes each
' column's visibility, caption and width, turns on a filter row and allows multi-row selection.
' The row-deletion handlers pair a confirmation prompt with a refresh of the caption and the dirty
' flag. The cell handlers keep the Désignation cell in step with the Tarif and NoArticle cells
' through GetNoArticle and the shared m_ArticleTexteRow field. Clicking the row selector header
' toggles selecting all visible rows, and selection size decides whether BtnGroupMat is enabled.
Option Compare Text
Option Explicit On

Imports ObnoTia 'ObjCatalogueList
Imports CalriBexInfragisticsShared

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form


#Region "GridObjets"

    ''' <summary>
    ''' Each column is looked up by key. If any key is absent from band 0, the lookup throws and the
    ''' catch shows the message. Every setting after the failing column is then left unapplied.
    ''' Hidden columns stay in the bound data and can still be read through the row's Cells.
    ''' </summary>
    Private Sub GridObjets_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridObjets.InitializeLayout
        Try
            With e.Layout.Bands(0).Columns.Item("NoSortie")
                .Hidden = False
                .Header.Caption = "No Sortie"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            ' Date is the only column with Disabled activation, so its cells cannot be entered or
            ' edited. Its ascending sort indicator orders the rows by date when the layout is
            ' built.
            With e.Layout.Bands(0).Columns.Item("Date")
                .Hidden = False
                .Header.Caption = "Date"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
            End With

            With e.Layout.Bands(0).Columns.Item("Qte")
                .Hidden = True
                .Header.Caption = "Qte"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            With e.Layout.Bands(0).Columns.Item("DwgName")
                .Hidden = True
                .Header.Caption = "Nom Dwg"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            ' The caption "No Entete" does not match the key NoClient. Code must keep using the
            ' key, since captions are display text only.
            With e.Layout.Bands(0).Columns.Item("NoClient")
                .Hidden = True
                .Header.Caption = "No Entete"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            With e.Layout.Bands(0).Columns.Item("Objet")
                .Hidden = False
                .Header.Caption = "Objet/Entete"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 175
            End With

            With e.Layout.Bands(0).Columns.Item("NoAffaire")
                .Hidden = True
                .Header.Caption = "NoAffaire"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            With e.Layout.Bands(0).Columns.Item("Chantier")
                .Hidden = False
                .Header.Caption = "Chantier"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 175
            End With

            With e.Layout.Bands(0).Columns.Item("Désignation")
                .Hidden = False
                .Header.Caption = "Désignation"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            ' RemLstMat and RemLstPref both carry the caption "Remarques". If both were unhidden,
            ' their headers would show identical text.
            With e.Layout.Bands(0).Columns.Item("RemLstMat")
                .Hidden = True
                .Header.Caption = "Remarques"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            With e.Layout.Bands(0).Columns.Item("RemLstPref")
                .Hidden = True
                .Header.Caption = "Remarques"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            With e.Layout.Bands(0).Columns.Item("MajorationMat")
                .Hidden = True
                .Header.Caption = "MajorationMat"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 20
            End With

            With e.Layout.Bands(0).Columns.Item("MajorationPref")
                .Hidden = True
                .Header.Caption = "MajorationPref"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 20
            End With

            ' The band-wide override allows deleting rows but not adding them. Deletions pass
            ' through the BeforeRowsDeleted and AfterRowsDeleted handlers below.
            With e.Layout.Bands(0).Override
                .AllowDelete = Infragistics.Win.DefaultableBoolean.True
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                .RowSizingAutoMaxLines = 5
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                ' Extended selection lets Ctrl and Shift clicks pick several rows.
                ' AfterSelectChange depends on this to see more than one selected row and enable
                ' BtnGroupMat.
                .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended

                'Ligne Template Ajout
                .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
                ' The template-row and add-row appearances only apply to rows for adding records.
                ' While AllowAddNew is No, the band has none to paint.
                .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
                .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
                'Ligne Ajout
                .AddRowAppearance.BackColor = Color.LightYellow
                .AddRowAppearance.ForeColor = Color.Blue
                .TemplateAddRowSpacingAfter = -1
                .TemplateAddRowSpacingBefore = -1
                .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.FixedRows
                .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
                'Ligne Selectionné
                .SelectedRowAppearance.BackColor = Color.Silver
                'Ligne Filtre
                .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                ' The filter row has its operator hidden and StartsWith as the default. Typing
                ' "AB" under Chantier keeps only rows whose Chantier begins with "AB". Rows are
                ' re-filtered on every keystroke because evaluation runs on each cell value
                ' change.
                .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Edit
                .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
                .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
                .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
                .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
                .FilterRowPrompt = ""
                .FilterRowAppearance.BackColor = Color.LightYellow

                'Apparence
                Call CsApparence.SetGridAppearance(e.Layout, 0)
            End With

            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem

            ' The row selector header style and colours are set after the shared appearance call.
            ' This leaves these values in force for that header. SeparateElement makes the header
            ' its own UI element, which the Click handler finds by type.
            Dim m_rowSelectorHeaderStyle As Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle
            m_rowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement

            e.Layout.Bands(0).Override.RowSelectorHeaderStyle = m_rowSelectorHeaderStyle
            e.Layout.Bands(0).Override.RowSelectorHeaderAppearance.BackColor = Color.Gray
            e.Layout.Bands(0).Override.RowSelectorHeaderAppearance.BackColor2 = Color.Gray

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The grid's built-in prompt is switched off and replaced by a French message box showing the
    ''' row count. Three selected rows give "supprimer 3 Objets(s)". Button2 makes No the default,
    ''' so pressing Enter cancels. Setting Cancel stops the deletion, and AfterRowsDeleted does not
    ''' run.
    ''' </summary>
    Private Sub GridObjets_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridObjets.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        Dim mResult As System.Windows.Forms.DialogResult
        mResult = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Objets(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If Windows.Forms.DialogResult.No = mResult Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The caption counts only rows that pass the current filter. With 15 rows all visible,
    ''' deleting 3 shows "Liste des Objets (12)". UpdateData pushes the deletion to the bound data.
    ''' DataChanged is the form's flag that data differs from what was loaded.
    ''' </summary>
    Private Sub GridObjets_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridObjets.AfterRowsDeleted
        Try
            GridObjets.Text = "Liste des Objets" & " (" & GridObjets.Rows.FilteredInRowCount.ToString & ")"
            GridObjets.UpdateData()
            DataChanged = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la suppression des Objets" & vbCrLf & vbCrLf & ex.Message, "GridObjets_AfterRowsDeleted", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GridObjets_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridObjets.ClickCellButton
        ' Option Compare Text makes this key comparison and the Select Case tests below
        ' case-insensitive.
        If e.Cell.Column.Key = "Tarif" Then
            Dim ActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row

            ' The catalogue form is created on the first button click and reused on later ones, so
            ' it keeps whatever state it held after its last use.
            If ObjCatalogueList Is Nothing Then ObjCatalogueList = New ObnoTia.CFCatalogueList
            With ObjCatalogueList
                .ShowDialog()
                Select Case .DialogResult
                    Case DialogResult.OK
                        e.Cell.Value = .Tarif

                        ' GetNoArticle receives the row's Tarif and NoArticle text. Afterwards,
                        ' the shared field m_ArticleTexteRow is read to fill Désignation. When
                        ' that field is Nothing, Désignation keeps its old value.
                        Call GetNoArticle(ActiveRow.Cells("Tarif").Text, ActiveRow.Cells("NoArticle").Text)
                        If Not m_ArticleTexteRow Is Nothing Then
                            ActiveRow.Cells("Désignation").Value = m_ArticleTexteRow.Désignation
                        End If
                    ' A cancelled catalogue dialog leaves Tarif and Désignation as they were.
                    Case DialogResult.Cancel
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Blanking NoArticle is refused. The edit is cancelled, so the cell keeps its previous article
    ''' number. Other columns pass through unchecked.
    ''' </summary>
    Private Sub GridObjets_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridObjets.BeforeCellUpdate
        Dim key As String = e.Cell.Column.Key
        Select Case key
            Case "NoArticle"
                If e.NewValue.ToString = "" Then
                    e.Cancel = True
                    Exit Sub
                End If
        End Select
    End Sub

    ''' <summary>
    ''' When NoArticle changes, Désignation is refreshed from the same lookup used after the Tarif
    ''' button. Writing Désignation raises this event again, but with key Désignation, which matches
    ''' no case, so it does not recurse.
    ''' </summary>
    Private Sub GridObjets_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridObjets.AfterCellUpdate
        Dim ActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        Dim key As String = e.Cell.Column.Key
        Select Case key
            Case "NoArticle"
                ' Typed edits that empty NoArticle are already cancelled in BeforeCellUpdate. When
                ' this branch does see an empty value, it clears Désignation to match.
                If e.Cell.Value.ToString = "" Then
                    ActiveRow.Cells("Désignation").Value = ""
                Else
                    ' The lookup result travels through m_ArticleTexteRow rather than a return
                    ' value. That field must be read right after the call, before another lookup
                    ' replaces it.
                    Call GetNoArticle(ActiveRow.Cells("Tarif").Text, ActiveRow.Cells("NoArticle").Text)
                    If Not m_ArticleTexteRow Is Nothing Then
                        ActiveRow.Cells("Désignation").Value = m_ArticleTexteRow.Désignation
                    End If
                End If
        End Select
    End Sub

    Private Sub GridObjets_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridObjets.AfterSelectChange
        ' The group button needs at least two rows. One selected row, or none, disables it.
        If GridObjets.Selected.Rows.Count > 1 Then
            BtnGroupMat.Enabled = True
        Else
            BtnGroupMat.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This Click handler fires for clicks anywhere on the grid. The mouse position is hit-tested
    ''' in client coordinates. GetAncestor then walks up from the element under the cursor, so the
    ''' handler acts only when the click landed inside the row selector header.
    ''' </summary>
    Private Sub GridObjets_RowSelectorHeaderStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridObjets.Click
        'Check if the click is from the RowSelectorHeaderStyle
        Dim mouseUIElement As Infragistics.Win.UIElement = GridObjets.DisplayLayout.UIElement
        Dim currentMousePosition As Point = GridObjets.PointToClient(Control.MousePosition)
        Dim elem As Infragistics.Win.UIElement = mouseUIElement.ElementFromPoint(currentMousePosition)

        If elem IsNot Nothing Then
            elem = elem.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowSelectorHeaderUIElement))
        End If

        'The click was from the RowSelectorHeaderStyle
        If elem IsNot Nothing Then
            ' Only rows left visible by the filter row are counted. With 10 visible rows all
            ' selected, a click clears the selection. With 4 of them selected, the selection is
            ' rebuilt as all 10.
            Dim totRow As Integer = GridObjets.Rows.FilteredInRowCount

            ' The header acts as a toggle. If every visible row is already selected it clears the
            ' selection, otherwise it selects all rows left visible by the filter.
            If GridObjets.Selected.Rows.Count = totRow Then
                GridObjets.Selected.Rows.Clear()
            Else
                GridObjets.Selected.Rows.Clear()
                ' GetFilteredInNonGroupByRows excludes group-by header rows, so only data rows are
                ' selected.
                GridObjets.Selected.Rows.AddRange(GridObjets.Rows.GetFilteredInNonGroupByRows())
            End If
        End If
    End Sub

#End Region

#Region "ÉvènementsHandles"

    ''' <summary>
    ''' This one handler serves all four option buttons and resizes GridAcReference, not GridObjets.
    ''' Any change in checked state on any of the four triggers the resize.
    ''' </summary>
    Private Sub OptRcolCAN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptRColPrixPrefab.CheckedChanged, OptRColPrixBrut.CheckedChanged, OptRColPrixNet.CheckedChanged, OptRcolCAN.CheckedChanged
        Call GridResize(GridAcReference)
    End Sub

#End Region

End Class
