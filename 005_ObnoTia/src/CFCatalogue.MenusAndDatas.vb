' Handles the catalogue form's toolbar and grid context menus, and loads and saves its typed
' catalogue dataset, Ds_Catalogue. Toolbar clicks are dispatched by button name. They save, create
' or delete a tarif, or open dialogs that edit units, dimensions and tabelles; changed rows from
' those dialogs are merged back and DataChanged is raised. A right-click on either article grid
' records the row under the cursor in m_RowContext. The context menu's Opening handler requires
' that row before it shows items for the grid. LoadDatas merges an incoming dataset while all
' binding sources are suspended, and UpdateDatas hands pending changes to DataUpdated subscribers,
' who report failure through the event arguments. Option Compare Text makes every string = and
' Select Case comparison in this file case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinStatusBar
Imports TelreNex

Partial Public Class CFCatalogue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared handler for the toolbar buttons, dispatched on the sender's Name. The cast assumes
    ''' every wired sender is a ToolStripButton.
    ''' </summary>
    Private Sub Mnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveColumnChooser.Click, MnuClearGridFilter.Click, MnuNewCatalogue.Click, _
        MnuNewTarif.Click, MnuDeleteTarif.Click, MnuDlgDimension.Click, MnuDlgTabelles.Click, MnuDlgUnité.Click, MnuSave.Click

        Dim Mnu As System.Windows.Forms.ToolStripButton = CType(sender, System.Windows.Forms.ToolStripButton)

        ' Commits any pending edit in the article text binding first, so a half-typed row is part
        ' of the dataset before saving or merging.
        BdsTarifToTexte.EndEdit()

        Select Case Mnu.Name
            Case "MnuSave"
                UpdateDatas()

            Case "MnuNewCatalogue"
                Dim Frm_NewCatalogue As New CFNewCatalogue
                Frm_NewCatalogue.TypeNewCatalogue = TypeCatalogue.Catalogue
                Frm_NewCatalogue.CreatedOnlyCatalogue = False
                Frm_NewCatalogue.CreatedOnlyCatalogueEnabled = False
                Frm_NewCatalogue.ShowDialog()
                ' On OK the tarif combo is refreshed, then every row whose Tarif text equals the
                ' dialog's Tarif is selected. Because of Option Compare Text, an entered "abc"
                ' also matches a row "ABC". An empty Tarif selects nothing.
                If Frm_NewCatalogue.DialogResult = DialogResult.OK Then
                    CbTarif.Refresh()
                    If CbTarif.Rows.Count > 0 Then
                        If Not Frm_NewCatalogue.Tarif = String.Empty Then
                            Dim Row As UltraGridRow
                            Dim RowEnum As RowEnumerator = CbTarif.Rows.GetEnumerator
                            Do While RowEnum.MoveNext
                                Row = RowEnum.Current
                                If Row.Cells("Tarif").Value.ToString = Frm_NewCatalogue.Tarif Then
                                    Row.Selected = True
                                End If
                            Loop
                        End If
                    End If
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here explicitly.
                Frm_NewCatalogue.Dispose()
                Frm_NewCatalogue = Nothing

            Case "MnuNewTarif"
                Dim Frm_NewCatalogue As New CFNewCatalogue
                Frm_NewCatalogue.TypeNewCatalogue = TypeCatalogue.Tarif
                Frm_NewCatalogue.DataBaseName = m_BaseName
                Frm_NewCatalogue.CreatedOnlyCatalogue = False
                Frm_NewCatalogue.CreatedOnlyCatalogueEnabled = False
                Frm_NewCatalogue.ListCatalogue = Ds_Catalogue.TblListCatalogue
                Frm_NewCatalogue.ShowDialog()
                If Frm_NewCatalogue.DialogResult = DialogResult.OK Then
                    ' CreateNewTarif receives the dialog's tarif, information and URL, with an
                    ' empty string as third argument. The same case-insensitive selection loop as
                    ' above then runs, without a prior combo refresh.
                    CreateNewTarif(Frm_NewCatalogue.Tarif, Frm_NewCatalogue.Information, String.Empty, Frm_NewCatalogue.URL)

                    If CbTarif.Rows.Count > 0 Then
                        If Not Frm_NewCatalogue.Tarif = String.Empty Then
                            Dim Row As UltraGridRow
                            Dim RowEnum As RowEnumerator = CbTarif.Rows.GetEnumerator
                            Do While RowEnum.MoveNext
                                Row = RowEnum.Current
                                If Row.Cells("Tarif").Value.ToString = Frm_NewCatalogue.Tarif Then
                                    Row.Selected = True
                                End If
                            Loop
                        End If
                    End If
                End If
                Frm_NewCatalogue.Dispose()
                Frm_NewCatalogue = Nothing

            Case "MnuDeleteTarif"
                ' Button2 is the default, so pressing Enter answers No and nothing is deleted.
                Dim RepSup As DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer ce Tarif ?.", "Supression d'un Tarif", System.Windows.Forms.MessageBoxButtons.YesNo, _
                                                             System.Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If RepSup = DialogResult.Yes Then
                    ' Removes the current tarif from BdsTarif and deletes the combo's selected
                    ' TblListCatalogue row. The combo's events are disabled around the deletion,
                    ' so its own handlers do not react while its selected row is being removed.
                    BdsTarif.RemoveCurrent()
                    BdsTarif.EndEdit()
                    CbTarif.EventManager.AllEventsEnabled = False
                    Dim Drv_Tarif As DataRowView = CbTarif.SelectedRow.ListObject
                    Dim Drw_Tarif As DsCatalogue.TblListCatalogueRow = Drv_Tarif.Row
                    Drw_Tarif.Delete()
                    CbTarif.EventManager.AllEventsEnabled = True
                    ' Set first, so that a first tarif of another file asks to save before its load.
                    DataChanged = True
                    ' With events on again, selecting the first remaining tarif lets the combo
                    ' load it; with no rows left, nothing is selected.
                    If CbTarif.Rows.Count > 0 Then
                        CbTarif.Rows(0).Selected = True
                    End If
                End If

            Case "MnuDlgUnité"
                ' Reuses the dialog kept in Me.DlgUnité; only the local reference is released
                ' afterwards, so the same instance is shown next time. On OK, a merge happens only
                ' when Article_Unité has no row errors and GetChanges returns a table. GetChanges
                ' returns Nothing when nothing changed, which skips the merge and leaves
                ' DataChanged as it was.
                Dim DlgUnité As CFDlgUnité = Me.DlgUnité
                DlgUnité.DataSet_Datas = Ds_Catalogue
                DlgUnité.ShowDialog()
                If DlgUnité.DialogResult = Windows.Forms.DialogResult.OK Then
                    If Not DlgUnité.DataSet_Datas.Article_Unité.HasErrors Then
                        Dim DatasChanged As DsCatalogue.Article_UnitéDataTable = DlgUnité.DataSet_Datas.Article_Unité.GetChanges
                        If Not DatasChanged Is Nothing Then
                            Ds_Catalogue.Article_Unité.Merge(DlgUnité.DataSet_Datas.Article_Unité)
                            DataChanged = True
                        End If
                    Else
                        MessageBox.Show("Erreur dans une des lignes !.", "Unité <HasErrors> ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    End If
                End If
                DlgUnité = Nothing

            Case "MnuDlgDimension"
                ' Same pattern as the unit dialog, with the current tarif m_Tarif passed in.
                ' DpdDimension is refreshed whatever the dialog result, so cancelled edits are
                ' also redrawn.
                Dim DlgDimension As CFDlgDimension = Me.DlgDimension
                DlgDimension.Tarif = m_Tarif
                DlgDimension.DataSet_Datas = Ds_Catalogue
                DlgDimension.ShowDialog()
                If DlgDimension.DialogResult = Windows.Forms.DialogResult.OK Then
                    If Not DlgDimension.DataSet_Datas.Article_Dimension.HasErrors Then
                        Dim DatasChanged As DsCatalogue.Article_DimensionDataTable = DlgDimension.DataSet_Datas.Article_Dimension.GetChanges
                        If Not DatasChanged Is Nothing Then
                            Ds_Catalogue.Article_Dimension.Merge(DlgDimension.DataSet_Datas.Article_Dimension)
                            DataChanged = True
                        End If
                    Else
                        MessageBox.Show("Erreur dans une des lignes !.", "Dimension <HasErrors> ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    End If
                End If
                DpdDimension.Refresh()
                DlgDimension = Nothing

            Case "MnuDlgTabelles"
                ' Unlike the unit and dimension dialogs, the tabelle dialog is rebuilt on each
                ' click, and any previous instance is disposed first. NoTabelle starts at 0.
                If Not Me.DlgTabelle Is Nothing Then
                    Me.DlgTabelle.Dispose()
                End If
                Me.DlgTabelle = New CFDlgTabelle
                Dim DlgTabelle As CFDlgTabelle = Me.DlgTabelle
                DlgTabelle.Tarif = m_Tarif
                DlgTabelle.NoTabelle = 0
                DlgTabelle.DataSet_Datas = Ds_Catalogue
                DlgTabelle.ShowDialog()
                If DlgTabelle.DialogResult = Windows.Forms.DialogResult.OK Then
                    If Not DlgTabelle.DataSet_Datas.Article_Tabelles.HasErrors Then
                        Dim DatasModify As DsCatalogue.Article_TabellesDataTable = DlgTabelle.DataSet_Datas.Article_Tabelles.GetChanges
                        If Not DatasModify Is Nothing Then
                            Ds_Catalogue.Article_Tabelles.Merge(DlgTabelle.DataSet_Datas.Article_Tabelles)
                            DataChanged = True
                        End If
                    Else
                        MessageBox.Show("Erreur dans une des lignes !.", "Tabelles <HasErrors> ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    End If
                End If
                ' Refreshes the tabelle combo even when the dialog was cancelled or reported
                ' errors.
                CbTarifToTabelles.Refresh()
                DlgTabelle = Nothing

            Case "MnuClearGridFilter"
                ClearAllFilters()

            Case "MnuSaveColumnChooser"
                ' Saves the grid column layouts, then disables this button.
                SaveGridsColumnsState()
                MnuSaveColumnChooser.Enabled = False
        End Select
        ' Runs after every branch, including names that match no case.
        GridArticleTexte.Refresh()
    End Sub

    ''' <summary>
    ''' On a right-click, clears all context fields, then hit-tests the mouse position, which is in
    ''' grid client coordinates. GetContext walks up from the hit element to the row that contains
    ''' it. A click on a header or on empty space leaves m_RowContext as Nothing, and the Opening
    ''' handler then cancels the menu.
    ''' </summary>
    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridArticleTexte.MouseDown, GridArticlePrix.MouseDown

        Dim Grid As UltraGrid = CType(sender, UltraGrid)

        If e.Button = Windows.Forms.MouseButtons.Right Then
            NullifyAllContextObjects()

            Dim uiElement As Infragistics.Win.UIElement
            Dim point As New Point(e.X, e.Y)

            uiElement = Grid.DisplayLayout.UIElement.ElementFromPoint(point)

            If Not uiElement Is Nothing Then
                Dim pRowContext As UltraGridRow = CType(uiElement.GetContext(GetType(UltraGridRow)), UltraGridRow)
                If Not pRowContext Is Nothing Then
                    m_RowContext = pRowContext
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the five context fields; of these, only m_RowContext is set again by the handlers
    ''' here.
    ''' </summary>
    Private Sub NullifyAllContextObjects()
        m_BandContext = Nothing
        m_CellContext = Nothing
        m_ColumnContext = Nothing
        m_ColumnHeaderContext = Nothing
        m_RowContext = Nothing
    End Sub

    ''' <summary>
    ''' The menu opens only for an UltraGrid source that has rows and at least one selected row,
    ''' when a real row was right-clicked. A right-click on the add row or the template add row
    ''' cancels it. VB's Or evaluates all three operands, and none of them dereference m_RowContext,
    ''' so a Nothing value just makes the test true.
    ''' </summary>
    Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MnuStripCommun.Opening

        Try
            Dim CtxMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)
            If TypeOf CtxMenu.SourceControl Is UltraGrid Then
                Dim CtxGrid As UltraGrid = CType(CtxMenu.SourceControl, UltraGrid)
                If m_RowContext Is Nothing Or CtxGrid.Rows.Count = 0 Or CtxGrid.Selected.Rows.Count = 0 Then
                    e.Cancel = True
                    Exit Sub
                Else
                    If m_RowContext.IsTemplateAddRow Or m_RowContext.IsAddRow Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Dim CollRowSel As SelectedRowsCollection = CtxGrid.Selected.Rows

                ' Picks the item setup by grid name; any other grid shows the items in whatever
                ' state they were last left.
                Select Case CtxGrid.Name
                    Case "GridArticleTexte"
                        InitCtxGridTexte(CtxMenu, CollRowSel)

                    Case "GridArticlePrix"
                        InitCtxGridPrix(CtxMenu, CollRowSel)

                    Case Else
                End Select
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            ' Also catches a Nothing item returned by a missing name key in the Init methods,
            ' which throws when its Text is set.
            MessageBox.Show("Erreur : " & ex.Message, "ContextMenuStrip_Opening", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' For MnuStripCommun, hides Actualise and the first separator, and shows New, Delete, Select
    ''' None and Select All with their French captions. Items are looked up by name, and a missing
    ''' key yields Nothing.
    ''' </summary>
    Private Sub InitCtxGridTexte(ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As SelectedRowsCollection)
        If CtxMenu.Name = "MnuStripCommun" Then
            Dim CtxItem As ToolStripItem = CtxMenu.Items("CtxActualise")
            CtxItem.Text = "Actualise"
            CtxItem.Visible = False
            CtxItem.Enabled = True
            CtxMenu.Items("CtxSep0").Visible = False
            CtxItem = CtxMenu.Items("CtxNew")
            CtxItem.Text = "Nouveau"
            CtxItem.Visible = True
            CtxItem.Enabled = True
            CtxItem = CtxMenu.Items("CtxDel")
            CtxItem.Text = "Supprimer"
            CtxItem.Visible = True
            CtxItem.Enabled = True
            CtxMenu.Items("CtxSep1").Visible = True
            CtxItem = CtxMenu.Items("CtxSelNone")
            CtxItem.Text = "Aucune Sélection"
            CtxItem.Visible = True
            CtxItem.Enabled = True
            CtxItem = CtxMenu.Items("CtxSelAll")
            CtxItem.Text = "Sélectionner Tout"
            CtxItem.Visible = True
            CtxItem.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Applies the same item configuration as InitCtxGridTexte, for the price grid.
    ''' </summary>
    Private Sub InitCtxGridPrix(ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As SelectedRowsCollection)
        If CtxMenu.Name = "MnuStripCommun" Then
            Dim CtxItem As ToolStripItem = CtxMenu.Items("CtxActualise")
            CtxItem.Text = "Actualise"
            CtxItem.Visible = False
            CtxItem.Enabled = True
            CtxMenu.Items("CtxSep0").Visible = False
            CtxItem = CtxMenu.Items("CtxNew")
            CtxItem.Text = "Nouveau"
            CtxItem.Visible = True
            CtxItem.Enabled = True
            CtxItem = CtxMenu.Items("CtxDel")
            CtxItem.Text = "Supprimer"
            CtxItem.Visible = True
            CtxItem.Enabled = True
            CtxMenu.Items("CtxSep1").Visible = True
            CtxItem = CtxMenu.Items("CtxSelNone")
            CtxItem.Text = "Aucune Sélection"
            CtxItem.Visible = True
            CtxItem.Enabled = True
            CtxItem = CtxMenu.Items("CtxSelAll")
            CtxItem.Text = "Sélectionner Tout"
            CtxItem.Visible = True
            CtxItem.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The clicked item's Owner is the context strip, and its SourceControl is the grid that opened
    ''' it. Opening cancels for any non-grid source, so the cast holds when an item is clicked.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxNew.Click, CtxActualise.Click, CtxSelNone.Click, CtxDel.Click, CtxSelAll.Click

        Dim CtxItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim CtxGrid As UltraGrid = CType(CType(CtxItem.Owner, ContextMenuStrip).SourceControl, UltraGrid)

        Select Case CtxItem.Name
            ' Actualise does nothing for either grid, and the Init methods keep it hidden.
            Case "CtxActualise"

                Select Case CtxGrid.Name
                    Case "GridArticleTexte"

                    Case "GridArticlePrix"
                End Select

            Case "CtxNew"
                ' Adds a new row to the root band, whichever band was right-clicked.
                CtxGrid.DisplayLayout.Bands(0).AddNew()
            Case "CtxDel"
                ' Deletion is offered only while the grid has at least two root rows. With one
                ' row, nothing happens even if it is selected.
                If CtxGrid.Rows.Count > 1 Then
                    CollRowSel = CtxGrid.Selected.Rows
                    If CollRowSel.Count > 0 Then
                        CtxGrid.DeleteSelectedRows()
                    End If
                End If
            Case "CtxSelNone"
                CtxGrid.Selected.Rows.Clear()
            Case "CtxSelAll"
                ' Selects every row of the root collection; child-band rows are not added.
                CtxGrid.Selected.Rows.AddRange(CType(CtxGrid.Rows.All, UltraGridRow()))
        End Select

    End Sub

    Private Sub OptListe_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptListe.ValueChanged
        ' CheckedIndex is -1 when no option is checked, and then the view is left as it is.
        If OptListe.CheckedIndex > -1 Then
            SetOptListe()
        End If
    End Sub

    ''' <summary>
    ''' Option 0 shows the text grid multi-band with its child band visible. Option 1 shows it
    ''' single-band with the child band hidden. Option 2 shows the price grid instead and disables
    ''' the second tab. In options 0 and 1, the second tab is enabled only when the text grid has
    ''' more than one band. GridResize runs even after an error.
    ''' </summary>
    Private Sub SetOptListe()
        Try
            Select Case OptListe.CheckedIndex
                Case 0
                    GridArticleTexte.Visible = True
                    GridArticlePrix.Visible = False
                    GridArticleTexte.DisplayLayout.ViewStyle = UltraWinGrid.ViewStyle.MultiBand
                    GridArticleTexte.DisplayLayout.Bands(0).Hidden = False
                    If GridArticleTexte.DisplayLayout.Bands.Count > 1 Then
                        GridArticleTexte.DisplayLayout.Bands(1).Hidden = False
                        Tab.Tabs(1).Enabled = True
                    End If

                Case 1
                    GridArticleTexte.Visible = True
                    GridArticlePrix.Visible = False
                    GridArticleTexte.DisplayLayout.ViewStyle = UltraWinGrid.ViewStyle.SingleBand
                    GridArticleTexte.DisplayLayout.Bands(0).Hidden = False
                    If GridArticleTexte.DisplayLayout.Bands.Count > 1 Then
                        GridArticleTexte.DisplayLayout.Bands(1).Hidden = True
                        Tab.Tabs(1).Enabled = True
                    End If

                Case 2
                    GridArticleTexte.Visible = False
                    GridArticlePrix.Visible = True
                    GridArticlePrix.DisplayLayout.ViewStyle = UltraWinGrid.ViewStyle.SingleBand
                    Tab.Tabs(1).Enabled = False
            End Select
        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbCrLf & ex.Message, "SetOptListe", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
        GridResize(GridArticleTexte)
    End Sub

    Public Sub ClearDataSet()
        Try
            ' Constraints are off while the six article tables are cleared, so clearing a parent
            ' table before its children does not break a relation. Turning them back on validates
            ' the now-empty tables. TblListCatalogue is not cleared, so the tarif list survives.
            Ds_Catalogue.EnforceConstraints = False
            Ds_Catalogue.Article_Tabelles.Clear()
            Ds_Catalogue.Article_Prix.Clear()
            Ds_Catalogue.Article_Texte.Clear()
            Ds_Catalogue.Article_Tarifs_Settings.Clear()
            Ds_Catalogue.Article_Dimension.Clear()
            Ds_Catalogue.Article_Unité.Clear()
            Ds_Catalogue.EnforceConstraints = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the merge and AcceptChanges succeed. After an exception, the message
    ''' is shown and the function returns its default, False.
    ''' </summary>
    Private Function LoadDatas(ByVal DataSet As DsCatalogue) As Boolean

        Try
            ' All six binding sources are suspended and stop raising ListChanged, so the bound
            ' grids are not refreshed row by row during the merge.
            BdsTarif.SuspendBinding()
            BdsTarif.RaiseListChangedEvents = False

            BdsTarifToDimension.SuspendBinding()
            BdsTarifToDimension.RaiseListChangedEvents = False

            BdsTarifToSettings.SuspendBinding()
            BdsTarifToSettings.RaiseListChangedEvents = False

            BdsTarifToTexte.SuspendBinding()
            BdsTarifToTexte.RaiseListChangedEvents = False

            BdsTexteToPrix.SuspendBinding()
            BdsTexteToPrix.RaiseListChangedEvents = False

            BdsTabelles.SuspendBinding()
            BdsTabelles.RaiseListChangedEvents = False

            ' Merge matches incoming rows to existing ones by primary key, overwriting matches and
            ' adding the rest.
            Ds_Catalogue.Merge(DataSet)

            BdsTarif.ResumeBinding()
            BdsTarif.RaiseListChangedEvents = True

            BdsTarifToDimension.ResumeBinding()
            BdsTarifToDimension.RaiseListChangedEvents = True

            BdsTarifToSettings.ResumeBinding()
            BdsTarifToSettings.RaiseListChangedEvents = True

            BdsTarifToTexte.ResumeBinding()
            BdsTarifToTexte.RaiseListChangedEvents = True

            BdsTexteToPrix.ResumeBinding()
            BdsTexteToPrix.RaiseListChangedEvents = True

            BdsTabelles.ResumeBinding()
            BdsTabelles.RaiseListChangedEvents = True

            ' Marks every row, merged or already pending, as unchanged, so the next UpdateDatas
            ' sends none of them unless they are edited again.
            Ds_Catalogue.AcceptChanges()

            LoadDatas = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "SetDatas", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Commits pending edits from all binding sources, then passes Ds_Catalogue.GetChanges to the
    ''' DataUpdated handlers. Success is decided by e.UpdateError after the event. The result is
    ''' True on success, False otherwise.
    ''' </summary>
    Private Function UpdateDatas() As Boolean

        ' The counts start at 0 and UpdateError at False. With no subscriber, or with no changes
        ' at all, the save counts as a success.
        Dim e As New UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)

        Me.Update()
        BdsTarif.EndEdit()
        BdsTarifToDimension.EndEdit()
        BdsTarifToSettings.EndEdit()
        BdsTarifToTexte.EndEdit()
        BdsTexteToPrix.EndEdit()
        ' EndEdit must run before HasChanges is read, otherwise edits still open in a grid would
        ' not count as changes.
        BdsTabelles.EndEdit()

        Try
            With StatusBar
                'Clear StatusPanels
                .Panels.Item("Updated").Text = String.Empty
                .Panels.Item("Deleted").Text = String.Empty
                .Panels.Item("Added").Text = String.Empty
                .Panels.Item("Status").Text = "Veuillez patienter, Enregistrements des Catalogues..."
                With StatusBar.Panels.Item("ProgressBar").ProgressBarInfo
                    .Value = 0
                    .Minimum = 0
                    .Maximum = 100
                End With
                StatusBar.Refresh()
                ' The led stays red during the save and turns lime only on success.
                StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Red
            End With

            If Ds_Catalogue.HasChanges = True Then

                ' GetChanges returns a separate dataset holding only the added, modified and
                ' deleted rows; its row errors block the save.
                Dim DatasModify As DsCatalogue = CType(Ds_Catalogue.GetChanges(), DsCatalogue)

                If Not DatasModify Is Nothing Then
                    If DatasModify.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des Catalogues !.", "UpdateDatas <HasErrors> ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                        e.UpdateError = True
                    Else
                        e.DataSetChange = DatasModify
                        e.DataSet = Ds_Catalogue
                        ' Handlers receive both the change set and the whole dataset. They may set
                        ' UpdateError, which prevents AcceptChanges, and the counts they leave in
                        ' e are shown afterwards.
                        RaiseEvent DataUpdated(Me, e)
                        If Not e.UpdateError Then
                            StatusBar.Panels.Item("Status").Text = "Catalogues enregistrée(s)..."
                            Ds_Catalogue.AcceptChanges()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Catalogues !." & vbCrLf & ex.Message, "UpdateDatas", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            e.UpdateError = True
        End Try

        ' On success, even with nothing saved, the panels show the counts (for example "0"), and
        ' DataChanged and NewRecord are reset. On error they stay set, so the changes remain
        ' pending.
        If e.UpdateError Then
            StatusBar.Panels.Item("Status").Text = "Erreur lors de l'enregistrement des Catalogues !."
        Else
            With StatusBar
                .Panels.Item("Updated").Text = e.DatasModified.ToString
                .Panels.Item("Deleted").Text = e.DatasDeleted.ToString
                .Panels.Item("Added").Text = e.DatasAdded.ToString
            End With
            UpdateDatas = True
            DataChanged = False
            NewRecord = False
            StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Lime
        End If
        StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Refresh()

    End Function

    ''' <summary>
    ''' Find uses the composite key (m_Tarif, NoTabelle), in that order, which must match the
    ''' primary key of Article_Tabelles. When no tabelle matches, the row's FacteurMatériel and
    ''' PrixHeure are left unchanged.
    ''' </summary>
    Private Sub SetTabelle(ByVal iRow As UltraGridRow, ByVal NoTabelle As Int16)

        Try
            Dim DrwTabelle As DsCatalogue.Article_TabellesRow = Ds_Catalogue.Article_Tabelles.Rows.Find(New Object() {m_Tarif, NoTabelle})
            If Not DrwTabelle Is Nothing Then
                iRow.Cells("FacteurMatériel").Value = DrwTabelle.MFmFacteur

                iRow.Cells("PrixHeure").Value = DrwTabelle.MSnVc

            End If
        Catch ex As Exception
            MessageBox.Show("Erreur : " & ex.Message, "SetTabelle", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CbTabelles_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CbTarifToTabelles.EditorButtonClick

        ' The combo is used as a cell editor, so e.Context is the grid cell being edited. Its
        ' resolved value is the tabelle number, converted to Short for the lookup.
        Dim cell As UltraGridCell = CType(e.Context, UltraGridCell)
        Dim Row As UltraGridRow = cell.Row
        SetTabelle(Row, CShort(cell.EditorResolved.Value))

    End Sub

    Private Sub ChpNoArticle_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpNoArticle.AfterEnterEditMode
        ' Keeps the value from when editing began, so an invalid entry can be restored when
        ' editing ends.
        ChpNoArticle.Tag = ChpNoArticle.Value
    End Sub

    ''' <summary>
    ''' Validates only while the text binding has rows. An empty number cancels leaving the editor
    ''' and restores the kept value. A changed number is checked with ExistNoArticle. An unchanged
    ''' number skips the duplicate check, so the row's own number is not reported as a duplicate.
    ''' </summary>
    Private Sub ChpNoArticle_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles ChpNoArticle.BeforeExitEditMode

        If BdsTarifToTexte.Count > 0 Then
            If Not ChpNoArticle.Value Is Nothing Then
                If ChpNoArticle.Value.ToString = String.Empty Then
                    MessageBox.Show("Ce Numéro d'Article ne peut pas être Vide !.", _
                                    "NoArticle", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                    ChpNoArticle.Value = ChpNoArticle.Tag
                Else
                    ' Object.Equals on strings is ordinal and case-sensitive, unlike the =
                    ' comparisons under Option Compare Text. So a value changed from "A1" to "a1"
                    ' counts as changed and goes through ExistNoArticle.
                    If Not Object.Equals(ChpNoArticle.Tag, ChpNoArticle.Value) Then
                        If ExistNoArticle(ChpNoArticle.Value.ToString) Then
                            MessageBox.Show("Ce Numéro d'Article existe déjà !.", _
                                            "NoArticle", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            e.Cancel = True
                            ChpNoArticle.Value = ChpNoArticle.Tag
                        End If
                        ' Re-checks for an empty value after a possible restore, for the case
                        ' where the kept value was itself empty.
                        If Not ChpNoArticle.Value Is Nothing AndAlso ChpNoArticle.Value.ToString = String.Empty Then
                            MessageBox.Show("Ce Numéro d'Article ne peut pas être Vide !.", _
                                            "NoArticle", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            e.Cancel = True
                            ChpNoArticle.Value = ChpNoArticle.Tag
                        End If
                    End If
                End If
            End If
        End If

    End Sub

End Class
