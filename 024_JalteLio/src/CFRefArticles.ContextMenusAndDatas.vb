' Drives the right-click menus of the article grid and the catalogue grid, copies chosen catalogue
' articles into the reference list, and loads, merges and saves the form's typed dataset. A right
' mouse press on either grid clears the shared context fields and stores the row under the pointer
' in m_RowContext, which the menu Opening handlers then read to cancel or set up the menu. The
' Click handlers dispatch on the menu item's Name. Catalogue look-ups cache their result in
' m_ArticleTexteRow and m_ArticlePrixRows, which the Actualise command later reads. Edits set
' DataChanged until UpdateDatas hands the changes to DataUpdated handlers and accepts them. Option
' Compare Text makes each = and <> between strings and each string Select Case in this file
' case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.Misc
Imports CalriBexControls.GaldaNex
Imports MelviBex
Imports BellaRel
Imports TelreNex
Imports CalriBexInfragisticsShared.CalriBexInfragisticsShared
Imports ObnoTia

Partial Public Class CFRefArticles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handler shape taking UpdateDataEndEventArgs, the argument type UpdateDatas passes when
    ''' raising DataUpdated.
    ''' </summary>
    Public Delegate Sub DataUpdatedEventHandler(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs)
    Public Delegate Sub FilterRefEventHandler(ByVal sender As Object, ByVal e As FilterFile)
    ''' <summary>
    ''' Handler shape taking LoadCatalogueEndEventArgs, the argument type LoadTarif passes when
    ''' raising LoadCatalogue.
    ''' </summary>
    Public Delegate Sub LoadCatalogueEventHandler(ByVal sender As Object, ByVal e As ObnoTia.LoadCatalogueEndEventArgs)

    'Contextes Globaux de données pour les Menus Contextuels

#Region "Variables Propres"
#End Region

    ''' <summary>
    ''' Acts only when the flag set by the Click handler is up, so a Checked value assigned from
    ''' code does nothing here.
    ''' </summary>
    Private Sub CkSetNoPrincipal_CheckedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkSetNoPrincipal.CheckedValueChanged

        If Me.CkSetNoPrincipalCliked Then
            ' The flag is cleared before any work, so a value change raised while this handler
            ' runs finds it down and does not repeat the work.
            Me.CkSetNoPrincipalCliked = False

            If Me.CkSetNoPrincipal.Checked Then

                ' The active row is captured before SetNoPrincipal so that this same row can be
                ' re-placed in the sort order once its data has changed.
                Dim Row As UltraGridRow = Me.GridArticle.ActiveRow
                Me.SetNoPrincipal()
                Me.CkSetNoPrincipal.Checked = True
                ' After a row is made principal, the box is disabled, so unchecking it cannot run
                ' this path.
                Me.CkSetNoPrincipal.Enabled = False
                Row.RefreshSortPosition()
                Me.GridArticle.UpdateData()

                Me.DataChanged = True

            End If

        End If

    End Sub

    Private Sub CkSetNoPrincipal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkSetNoPrincipal.Click
        Me.CkSetNoPrincipalCliked = True
    End Sub

#Region "Construction des Menus Contextuels"

    ''' <summary>
    ''' Called on each right press so that a context captured by an earlier click, on either grid,
    ''' cannot drive the menu about to open.
    ''' </summary>
    Private Sub NullifyAllContextObjects()
        Me.m_BandContext = Nothing
        Me.m_CellContext = Nothing
        Me.m_ColumnContext = Nothing
        Me.m_ColumnHeaderContext = Nothing
        Me.m_RowContext = Nothing
    End Sub

#Region "Articles"

    ''' <summary>
    ''' Only the right button is handled; this runs before the context menu's Opening event, which
    ''' reads the m_RowContext stored here.
    ''' </summary>
    Private Sub GridArticle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridArticle.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.NullifyAllContextObjects()
            Dim clickPoint As New Point(e.X, e.Y)

            ' Select the UIElement the point was clicked on
            Dim myUIElement As UIElement = Me.GridArticle.DisplayLayout.UIElement.ElementFromPoint(clickPoint)
            If Not myUIElement Is Nothing Then
                ' Here we check to see if the point has been clicked on a row
                Dim mRowContext As UltraGridRow = DirectCast(myUIElement.GetContext(GetType(UltraGridRow)), UltraGridRow)
                If Not mRowContext Is Nothing Then
                    m_RowContext = mRowContext
                End If
            End If
        End If

    End Sub

    Private Sub CtxArticleMenuStrip_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MnuStripGridArticle.Opening

        ' Or evaluates every operand. None of them reads m_RowContext, which is why the add-row
        ' test that does read it is a separate If placed after the Nothing check.
        If Me.m_RowContext Is Nothing Or _
            Me.GridArticle.Rows.Count = 0 Or _
            Me.GridArticle.Selected.Rows.Count = 0 Then e.Cancel = True : Exit Sub
        ' Template and add rows are new, uncommitted rows, so no menu is shown for them.
        If Me.m_RowContext.IsTemplateAddRow _
                Or Me.m_RowContext.IsAddRow Then e.Cancel = True : Exit Sub

        Dim MyContextMenuStrip As ContextMenuStrip = CType(sender, ContextMenuStrip)

        If Me.GridArticle.Selected.Rows.Count > 0 Then
            ' Items are set up only when the strip's Name is "MnuStripCommun"; for any other name
            ' the menu opens with its items as they stand.
            If MyContextMenuStrip.Name = "MnuStripCommun" Then

                Dim CtxNewRef As ToolStripItem = MyContextMenuStrip.Items.Item("CtxNewRef")
                With CtxNewRef
                    .Text = "Nouveau"
                    ' The new-row command stays hidden from this menu, although the Click handler
                    ' still supports it.
                    .Visible = False
                    .Enabled = True
                End With

                Dim CtxDelRef As ToolStripItem = MyContextMenuStrip.Items.Item("CtxDelRef")
                With CtxDelRef
                    .Text = "Supprimer" 'Libellé Modifiable
                    .Visible = True
                    .Enabled = True
                End With

                Dim CtxSetNoPrincipal As ToolStripItem = MyContextMenuStrip.Items.Item("CtxSetNoPrincipal")
                With CtxSetNoPrincipal
                    .Text = "Définir comme No Principal"
                    .Visible = True
                    ' Enabled only when the current article is not already the principal one.
                    .Enabled = Not (Me.m_CurArticleRow.NoPrincipal)
                End With

                Dim CtxSetDefTarif As ToolStripItem = MyContextMenuStrip.Items.Item("CtxSetDefTarif")
                With CtxSetDefTarif
                    .Text = "Définir comme Tarif par défaut"
                    .Visible = True
                    .Enabled = (Not Me.m_CurArticleRow Is Nothing)
                End With


                Dim CtxActualise As ToolStripItem = MyContextMenuStrip.Items.Item("CtxActualise")
                With CtxActualise
                    .Text = "Actualise"
                    .Visible = True
                    .Enabled = True
                End With
            End If
        Else
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Caption holds the item's Name, not its displayed Text, so relabelling an item does not
    ''' change which case runs.
    ''' </summary>
    Private Sub CtxArticleMenuStrip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CtxNewRef.Click, _
                    CtxDelRef.Click, CtxSetNoPrincipal.Click, CtxSetDefTarif.Click, CtxActualise.Click

        Dim Caption As String = CType(sender, ToolStripMenuItem).Name

        Select Case Caption

            Case "CtxNewRef"
                Me.GridArticle.DisplayLayout.Bands(0).AddNew()

            Case "CtxDelRef"
                If Me.GridArticle.Rows.Count > 0 Then
                    ' The selection is kept in CollRowSel before the grid deletes the selected
                    ' rows.
                    Me.CollRowSel = Me.GridArticle.Selected.Rows
                    If Me.CollRowSel.Count > 0 Then Me.GridArticle.DeleteSelectedRows()
                End If

            Case "CtxActualise"
                If Me.GridArticle.Rows.Count > 0 Then
                    Dim ClickedRow As UltraGridRow = Me.GridArticle.ActiveRow

                    If Not ClickedRow Is Nothing Then

                        ' Uses the catalogue text cached by the last GetNoArticle call. For
                        ' example, a cached row with NoArticle "A1" and Désignation "Vis" writes
                        ' "A1", a line break, then "Vis". With no cached row the cell is emptied.
                        If Me.m_ArticleTexteRow Is Nothing Then
                            ClickedRow.Cells("Désignation").Value = ""
                        Else
                            ClickedRow.Cells("Désignation").Value = Me.m_ArticleTexteRow.NoArticle & vbCrLf & Me.m_ArticleTexteRow.Désignation
                        End If


                    End If
                    Me.GridArticle.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
                End If

            ' Same steps as the checkbox path, so the menu and the checkbox leave the grid in the
            ' same state.
            Case "CtxSetNoPrincipal"
                Dim Row As UltraGridRow = Me.GridArticle.ActiveRow
                Me.SetNoPrincipal()
                Me.CkSetNoPrincipal.Checked = True
                Me.CkSetNoPrincipal.Enabled = False
                Row.RefreshSortPosition()
                Me.GridArticle.UpdateData()
                Me.DataChanged = True

            Case "CtxSetDefTarif"

                ' Runs only when the row has a tariff that differs from the default. Under Option
                ' Compare Text, a row tariff "t1" against a default of "T1" counts as equal and
                ' nothing happens.
                If m_CurArticleRow.Tarif <> String.Empty AndAlso Not m_CurArticleRow.Tarif = m_DefTarif Then
                    m_DefTarif = m_CurArticleRow.Tarif
                    Me.SetDefTarif()
                End If

        End Select

    End Sub

#End Region

#Region "Référence"

    ''' <summary>
    ''' Same capture as for the article grid; both grids share the one m_RowContext field.
    ''' </summary>
    Private Sub GridCatalogue_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridCatalogue.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.NullifyAllContextObjects()
            Dim clickPoint As New Point(e.X, e.Y)

            ' Select the UIElement the point was clicked on
            Dim myUIElement As UIElement = Me.GridCatalogue.DisplayLayout.UIElement.ElementFromPoint(clickPoint)
            If Not myUIElement Is Nothing Then
                ' Here we check to see if the point has been clicked on a row
                Dim mRowContext As UltraGridRow = DirectCast(myUIElement.GetContext(GetType(UltraGridRow)), UltraGridRow)
                If Not mRowContext Is Nothing Then
                    m_RowContext = mRowContext
                End If
            End If
        End If

    End Sub

    Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MnuStripGridCatalogue.Opening

        If Me.m_RowContext Is Nothing Or _
            Me.GridCatalogue.Rows.Count = 0 Or _
            Me.GridCatalogue.Selected.Rows.Count = 0 Then e.Cancel = True : Exit Sub
        If Me.m_RowContext.IsTemplateAddRow _
                Or Me.m_RowContext.IsAddRow Then e.Cancel = True : Exit Sub

        Dim MyContextMenuStrip As ContextMenuStrip = CType(sender, ContextMenuStrip)

        Dim CollRows As SelectedRowsCollection = GridCatalogue.Selected.Rows

        If CollRows.Count > 0 Then
            If MyContextMenuStrip.Name = "MnuStripGridCatalogue" Then

                Dim CtxCatAddRef As ToolStripItem = MyContextMenuStrip.Items.Item("CtxCatAddArticle")
                With CtxCatAddRef
                    ' Shows the selection count, for example "Ajouter 3 Article(s)" when three
                    ' catalogue rows are selected.
                    .Text = "Ajouter " & CollRows.Count.ToString & " Article(s)"
                    .Visible = True
                    .Enabled = Me.GridCatalogue.Selected.Rows.Count > 0
                End With

                Dim CtxCatActualise As ToolStripItem = MyContextMenuStrip.Items.Item("CtxCatActualise")
                With CtxCatActualise
                    .Text = "Actualise"
                    .Visible = True
                    .Enabled = True
                End With

            End If
        Else
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Dispatch is by item Name; only the names listed in the Select Case do anything.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CtxActualise.Click, CtxCatAddArticle.Click

        Dim RowSel As UltraGridRow
        Dim Caption As String = CType(sender, ToolStripMenuItem).Name

        Select Case Caption

            Case "CtxCatAddArticle"

                ' The one-row and many-row branches exclude each other by count. Each added
                ' article takes the default tariff plus the catalogue row's NoArticle and
                ' Désignation cell text.
                If Me.GridCatalogue.Selected.Rows.Count = 1 Then
                    RowSel = Me.GridCatalogue.Selected.Rows(0)
                    Me.AddNewArticle(Me.m_DefTarif, RowSel.Cells("NoArticle").Text, RowSel.Cells("Désignation").Text)
                End If

                If Me.GridCatalogue.Selected.Rows.Count > 1 Then
                    Dim [Enum] As RowEnumerator = Me.GridCatalogue.Selected.Rows.GetEnumerator
                    Do While [Enum].MoveNext
                        RowSel = [Enum].Current
                        Me.AddNewArticle(Me.m_DefTarif, RowSel.Cells("NoArticle").Text, RowSel.Cells("Désignation").Text)
                    Loop
                End If
                ' Commits the last row opened by AddNew so that it becomes a real row in the
                ' table.
                Me.BdsInsertToReference.EndEdit()

                ' When the box is checked, the first tab is selected and the article grid takes
                ' focus.
                If Me.CkStayInCatalogue.Checked Then
                    Me.TabMain.Tabs(0).Selected = True
                    Me.GridArticle.Select()
                End If


            Case "CtxCatActualise"
                Me.GridCatalogue.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)

        End Select


    End Sub

#End Region

    Private Sub AddNewArticle(ByVal Tarif As String, ByVal NoArticle As String, ByVal Désignation As String)
        Try
            ' AddNew on the binding source returns a DataRowView, and its Row is the typed
            ' reference row whose fields are then filled.
            Dim iRowArticle As TelreNex.DsPinsert.pIns_Reference_ArticleRow = CType(DirectCast(Me.BdsInsertToReference.AddNew(), DataRowView).Row, TelreNex.DsPinsert.pIns_Reference_ArticleRow)

            ' Called for its side effect of refreshing m_ArticleTexteRow and m_ArticlePrixRows;
            ' its return value is not used here.
            Me.GetNoArticle(Tarif, NoArticle)
            iRowArticle.Tarif = Tarif
            iRowArticle.NoArticle = NoArticle
            iRowArticle.Désignation = Désignation
            iRowArticle.Qte = 1
            ' True only when the binding source holds exactly one item after AddNew. The first
            ' article added to an empty list becomes principal (count 1), and the second does not
            ' (count 2).
            iRowArticle.NoPrincipal = (Me.BdsInsertToReference.Count = 1)

            Me.DataChanged = True

        Catch ex As Exception
            ' On failure only a message is shown; DataChanged is left as it was.
            MessageBox.Show("Erreur lors d'un nouvel Article !." & vbCrLf & ex.Message, "AddNewArticle", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The key order FolderPath, DwgName, Tarif, NoArticle must match the table's primary key
    ''' column order. Find searches the whole table; a row edited in place finds itself, which is
    ''' no duplicate.
    ''' </summary>
    Private Function ExistArticle(ByVal iRow As TelreNex.DsPinsert.pIns_Reference_ArticleRow) As Boolean
        ' VB array bounds are inclusive, so (3) gives the four key slots 0 to 3.
        Dim PkArticles(3) As Object
        PkArticles(0) = iRow.FolderPath
        PkArticles(1) = iRow.DwgName
        PkArticles(2) = iRow.Tarif
        PkArticles(3) = iRow.NoArticle

        Dim Found As DataRow = Me.Ds_Pinsert.pIns_Reference_Article.Rows.Find(PkArticles)
        Return Found IsNot Nothing AndAlso Found IsNot iRow

    End Function

#Region "Catalogue"

    ''' <summary>
    ''' Returns True whether the tariff was loaded, was already loaded or is not listed at all. Only
    ''' an exception gives the default False.
    ''' </summary>
    Private Function LoadTarif(ByVal Tarif As String) As Boolean

        Dim CollRef As New ArrayList

        Try

            ' A tariff not found in TblListCatalogue is skipped silently.
            If Me.Ds_Catalogue.TblListCatalogue.Rows.Contains(Tarif) Then
                Dim Row As DsCatalogue.TblListCatalogueRow = CType(Me.Ds_Catalogue.TblListCatalogue.Rows.Find(New Object() {Tarif}), DsCatalogue.TblListCatalogueRow)
                If Not Row.Loaded Then
                    Me.StatusBar.Panels("Status").Text = "Charge le Tarif " & Tarif & " ..."
                    Me.StatusBar.Refresh()

                    ' Combo events are switched off so that closing the dropdown from code does
                    ' not trigger the combo's own handlers while the catalogue loads.
                    Me.CbDefTarif.EventManager.AllEventsEnabled = False

                    Me.CbDefTarif.PerformAction(UltraComboAction.CloseDropdown)
                    ' Loading is left to the LoadCatalogue handlers, and RaiseEvent returns only
                    ' after they have run.
                    RaiseEvent LoadCatalogue(Me, New LoadCatalogueEndEventArgs(Tarif))

                    Me.StatusBar.Panels("Status").Text = "Tarif " & Tarif & " Chargé..."
                    Me.StatusBar.Refresh()
                End If
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors du chargement d'un Tarifs !.", "LoadTarif", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.StatusBar.Panels("Status").Text = ""
            Me.StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            Me.StatusBar.Refresh()

            Me.CbDefTarif.EventManager.AllEventsEnabled = True

        End Try

    End Function

    ''' <summary>
    ''' Looks the article up under m_DefTarif, but the guard tests the Tarif member, not a
    ''' parameter. Errors are swallowed, so the result is Nothing when there is no match or a
    ''' failure.
    ''' </summary>
    Public Function GetNoArticle(ByVal NoArticle As String) As DsCatalogue.Article_TexteRow
        Try
            m_ArticleTexteRow = Nothing
            m_ArticlePrixRows = Nothing

            If Tarif <> String.Empty Then
                GetArticleTexte(Me.m_DefTarif, NoArticle)
            End If

        Catch ex As Exception

        End Try
        Return Me.m_ArticleTexteRow
    End Function

    ''' <summary>
    ''' Clears the cached text and price rows first, so an empty tariff, a miss or an exception all
    ''' leave both at Nothing and return Nothing.
    ''' </summary>
    Private Function GetNoArticle(ByVal Tarif As String, ByVal NoArticle As String) As DsCatalogue.Article_TexteRow
        Try
            m_ArticleTexteRow = Nothing
            m_ArticlePrixRows = Nothing

            If Tarif <> String.Empty Then
                GetArticleTexte(Tarif, NoArticle)
            End If

        Catch ex As Exception

        End Try
        Return Me.m_ArticleTexteRow
    End Function

    Private Sub GetArticleTexte(ByVal Tarif As String, ByVal NoArticle As String)

        ' Single quotes are doubled for the DataTable filter syntax. For example, NoArticle A'1
        ' becomes 'A''1' inside the expression.
        Dim Rqt As String = "Tarif ='" & Replace(Tarif, "'", "''") & "' And NoArticle='" & Replace(NoArticle, "'", "''") & "'"

        Try
            If Not Ds_Catalogue.Article_Texte Is Nothing AndAlso Ds_Catalogue.Article_Texte.Rows.Count > 0 Then
                ' The key array order (Tarif, NoArticle) must follow the column order of
                ' Article_Texte's primary key.
                Me.m_ArticleTexteRow = CType(Ds_Catalogue.Article_Texte.Rows.Find(New Object() {Tarif, NoArticle}), DsCatalogue.Article_TexteRow)
                ' Price rows are selected only when a text row was found. Select can return an
                ' empty array, which differs from the Nothing left when no text row exists.
                If Not m_ArticleTexteRow Is Nothing And Not Me.Ds_Catalogue.Article_Prix Is Nothing Then
                    Me.m_ArticlePrixRows = CType(Me.Ds_Catalogue.Article_Prix.Select(Rqt), DsCatalogue.Article_PrixRow())
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Function LoadDatas(ByVal DataSet As DataSet) As Boolean

        Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Me.StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des données..."
        ' DoEvents lets the red indicator and the message paint before the blocking merge.
        Application.DoEvents()

        Try
            Me.BdsInsertToReference.SuspendBinding()
            Me.BdsInsertToReference.RaiseListChangedEvents = False
            Me.BdsListInsert.SuspendBinding()
            Me.BdsInsertToReference.RaiseListChangedEvents = False

            ' The merge runs with binding suspended and list-change notifications off, so the
            ' grids are not refreshed row by row.
            Me.Ds_Pinsert.Merge(DataSet)
            ' AcceptChanges marks the merged rows as unchanged, so UpdateDatas will not report
            ' them through GetChanges as edits to save.
            Me.Ds_Pinsert.AcceptChanges()

            Me.BdsListInsert.ResumeBinding()
            Me.BdsListInsert.RaiseListChangedEvents = True
            Me.BdsInsertToReference.ResumeBinding()
            Me.BdsInsertToReference.RaiseListChangedEvents = True
            ' The first symbol becomes current, so that the related list of its references follows it.
            Me.BdsListInsert.Position = 0

            Return True

        Catch ex As Exception

            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            Me.StatusBar.Panels("Status").Text = ""

        End Try

    End Function

    Private Function UpdateDatas() As Boolean

        Try
            Me.StatusBar.Panels("Status").Text = "Veuillez patienter, Enregistrements des listes..."
            Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
            With Me.StatusBar.Panels("ProgressBar").ProgressBarInfo
                .Value = 0
                .Minimum = 0
                .Maximum = 24
            End With
            Me.StatusBar.Refresh()
            Me.Update()

            ' Pending grid edits and binding-source edits are pushed into the DataSet first;
            ' otherwise HasChanges would miss them.
            Me.GridArticle.UpdateData()
            Me.GridFilesList.UpdateData()
            Me.BdsListInsert.EndEdit()
            Me.BdsInsertToReference.EndEdit()

            If Me.Ds_Pinsert.HasChanges() Then
                ' GetChanges copies only the added, modified and deleted rows, and that copy is
                ' what the DataUpdated handlers receive.
                Dim DsChanges As TelreNex.DsPinsert = CType(Me.Ds_Pinsert.GetChanges(), TelreNex.DsPinsert)
                If Not DsChanges Is Nothing Then
                    ' A change set that carries row errors is not sent, and the function returns
                    ' False.
                    If DsChanges.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Dim UpdateArgs As New TelreNex.UpdateDataEndEventArgs(Me.Ds_Pinsert, DsChanges, 0, 0, 0, False)
                        ' The outcome is read back from UpdateArgs once the handlers return.
                        ' UpdateError and the three counters shown below come from whatever the
                        ' handlers set on it.
                        RaiseEvent DataUpdated(Me, UpdateArgs)

                        If UpdateArgs.UpdateError Then
                            Me.StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Listes !."
                        Else
                            Me.StatusBar.Panels("Status").Text = "Listes enregistrée(s)..."
                            Me.StatusBar.Refresh()
                            ' Only a save reported as successful accepts the changes and clears
                            ' DataChanged; after an error the changes stay pending for a later
                            ' attempt.
                            Me.Ds_Pinsert.AcceptChanges()
                            UpdateDatas = True
                            Me.DataChanged = False
                        End If

                        With Me.StatusBar
                            .Panels("Updated").Text = UpdateArgs.DatasModified.ToString()
                            .Panels("Deleted").Text = UpdateArgs.DatasDeleted.ToString()
                            .Panels("Added").Text = UpdateArgs.DatasAdded.ToString()
                        End With
                    End If
                Else
                    ' The result is returned by assigning to the function name. Paths that never
                    ' assign it, such as the error and exception paths, return False.
                    UpdateDatas = True
                End If
            Else
                UpdateDatas = True
                Me.DataChanged = False
            End If

            Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        Me.StatusBar.Refresh()

    End Function

    ''' <summary>
    ''' Makes sure a reference row exists for the folder and drawing pair. It returns True when both
    ''' are non-empty, and False when either is empty or an exception occurs.
    ''' </summary>
    Private Function CtrlReference(ByVal FolderPath As String, ByVal DwgName As String) As Boolean

        Try
            If FolderPath <> "" And DwgName <> "" Then
                Dim RowRef As TelreNex.DsPinsert.pIns_Reference_ArticleRow
                Dim PkRef(3) As Object
                PkRef(0) = FolderPath
                PkRef(1) = DwgName
                ' The key also holds Tarif and NoArticle, empty as in the row added below.
                PkRef(2) = String.Empty
                PkRef(3) = String.Empty

                ' Contains and Find search by primary key, so the four values must follow the
                ' key's column order.
                If Me.Ds_Pinsert.pIns_Reference_Article.Rows.Contains(PkRef) Then
                    RowRef = CType(Me.Ds_Pinsert.pIns_Reference_Article.Rows.Find(PkRef), TelreNex.DsPinsert.pIns_Reference_ArticleRow)
                    RowRef.FolderPath = FolderPath
                    RowRef.DwgName = DwgName
                Else
                    RowRef = CType(Me.Ds_Pinsert.pIns_Reference_Article.NewRow(), TelreNex.DsPinsert.pIns_Reference_ArticleRow)
                    RowRef.FolderPath = FolderPath
                    RowRef.DwgName = DwgName
                    Me.Ds_Pinsert.pIns_Reference_Article.AddpIns_Reference_ArticleRow(RowRef)
                End If

                Return True
            End If

            Return False

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function SetDatas(ByVal DataSet As DataSet) As Boolean

        Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Me.StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des données..."
        Application.DoEvents()

        Try
            ' AcceptChanges then Clear drops the current rows, with any pending edits, before the
            ' merge replaces the contents.
            Me.Ds_Pinsert.AcceptChanges()
            Me.Ds_Pinsert.Clear()
            ' Unlike LoadDatas, no AcceptChanges follows this merge, so merged rows keep the row
            ' states they had in the source DataSet and can show up as changes in UpdateDatas.
            Me.Ds_Pinsert.Merge(DataSet)

            Return True

        Catch ex As Exception

            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            Me.StatusBar.Panels("Status").Text = ""

        End Try

    End Function


    Private Function LoadCatalogueDatas() As Boolean

        Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Me.StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Catalogues..."
        Application.DoEvents()

        Try
            ' The catalogue server is created once and reused on later calls.
            If Me.ObjCatalogueServer Is Nothing Then
                Me.ObjCatalogueServer = New CsCatalogueOleDbServer(False, True)
            End If

            If Not Me.ObjCatalogueServer Is Nothing Then
                With Me.ObjCatalogueServer
                    ' The server's tariff is copied to m_CurTarif before FillDatas runs.
                    Me.m_CurTarif = .Tarif
                    .FillDatas(True, False)
                End With
                Return True
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des Catalogues !." & vbCrLf & ex.Message, "LoadCatalogueDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            Me.StatusBar.Panels("Status").Text = ""
        End Try

    End Function

#End Region

#End Region

    ''' <summary>
    ''' Restores the default tariff when the text is cleared. Setting Text raises this event again,
    ''' but the text is then no longer empty; with an empty default the value does not change, so no
    ''' further event is raised.
    ''' </summary>
    Private Sub CbDefTarif_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbTarif.TextChanged
        If Me.CbTarif.Text = String.Empty Then
            Me.CbTarif.Text = Me.m_DefTarif
        End If
    End Sub

    ''' <summary>
    ''' Runs before the grid commits a row to its data source. Cancelling keeps the row in edit, so
    ''' a duplicate key never reaches the table through the grid.
    ''' </summary>
    Private Sub GridArticle_BeforeRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableRowEventArgs) Handles GridArticle.BeforeRowUpdate
        Dim Artic As DataRowView = CType(e.Row.ListObject, DataRowView)
        If Me.ExistArticle(CType(Artic.Row, TelreNex.DsPinsert.pIns_Reference_ArticleRow)) Then
            MessageBox.Show("Ce No d'article existe déjà, changer la Qte de celui qui existe !.", "Nouvel Article", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub
End Class
