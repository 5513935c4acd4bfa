' Manages, inside the converter form, the list of conversion models and the layer rows tied to
' each model by ModelName, all held in the typed dataset Ds_AcLyConvert and shown through
' BdsModel, BdsModelToListLayers, CbModel and GridLayers. Button and navigator clicks are
' dispatched by control name to routines that add, rename, delete or duplicate a model and edit
' its layers, and each one sets DataChanged when it alters data. Datasets are loaded by clearing,
' merging and then AcceptChanges, so a later GetChanges reports only user edits. UpdateDatas
' passes those edits to the DataUpdated handler and accepts them only on success, while
' m_HldDataSet holds a snapshot for cancelling. Option Compare Text makes every string = and
' Select Case test here case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports System.IO
Imports MelviBex
Imports JallaVan
Imports BelnoTia
Imports TelreNex
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid


Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

#Region " Controles "
#End Region

#Region " Variables Membres "
    ' Déclaration d'un Evenement de Mise à jour
    ' Nom de Modèle par Défault
#End Region

#Region " Procedures & Functions "
    ' Modèle
    Private Sub BtnModel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDeleteModel.Click, BtnAddModel.Click, BtnUpdateModel.Click, BtnEditModel.Click

        ' The handler serves four buttons, so the clicked one is found from the sender's Name. The
        ' cast assumes each wired sender is an UltraButton.
        Dim Button As String = CType(sender, UltraButton).Name

        Select Case Button
            Case "BtnAddModel"
                AddNewModel()
            Case "BtnUpdateModel"
                UpdateDatas()
            Case "BtnDeleteModel"
                DeleteModel()
            Case "BtnEditModel"
                EditModel()
        End Select
    End Sub
    ''' <summary>
    ''' Opens the dialog in NewModel mode with a generated name. On OK a row is added only if the
    ''' trimmed name is not found. The grid row with that name is then selected in either case, so
    ''' typing an existing name selects that model instead of adding one.
    ''' </summary>
    Private Sub AddNewModel()
        ' Dialogue de Saisie
        Dim Dlg As New CFAcLayersConverterDlg
        ' m_NewModelName is shared with EditModel and DuplicateModel, so it is reset before each
        ' use rather than carrying an older name.
        m_NewModelName = String.Empty

        ' Assignation des propriétés du Dialogue
        With Dlg
            .DataRowModel = Ds_AcLyConvert.CadNorm_LyConvert_Model
            .DialogueMode = LycDlgMode.NewModel
            .ModelName = GetNewModelName()
            .ShowDialog()
            ' Test si OK
            Select Case .DialogResult
                Case DialogResult.OK
                    ' The name is trimmed before the existence test and storage, so " Plan A " is
                    ' checked and saved as "Plan A".
                    m_NewModelName = .ChpModelName.Text.Trim()
                    ' Test s'il existe un autre nom de modèle
                    If ExistModelName(m_NewModelName, True) = False Then
                        ' Ajouter un Nouveau Modèle
                        BdsModel.AddNew()
                        ' Assigner le nouveau nom de modèle
                        CbModel.Text = m_NewModelName
                        ' Assignation du nouveau modèle
                        With CType(CType(BdsModel.Current, DataRowView).Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                            .ModelName = m_NewModelName
                            .Description = Dlg.Description
                        End With
                        ' EndEdit commits the row begun by BdsModel.AddNew into the model table;
                        ' until then it is only a pending new row on the binding source.
                        BdsModel.EndEdit()
                        ' DataChanged marks unsaved work; only UpdateDatas and CancelUpdate set it
                        ' back to False.
                        DataChanged = True
                    End If
                    ' Affectation du nouveau modèle à la Ligne Sélectionnée
                    Dim GridRows As RowEnumerator = CbModel.Rows.GetEnumerator
                    ' Walks every grid row. Because of Option Compare Text, a stored "Plan A"
                    ' matches a typed "plan a", and every matching row is selected.
                    While GridRows.MoveNext() = True
                        With GridRows.Current
                            If .Cells("ModelName").Text = m_NewModelName Then
                                .Selected = True
                            End If
                        End With
                    End While
                Case DialogResult.Cancel
            End Select
        End With

        Dlg.Dispose()
        Dlg = Nothing
    End Sub
    ''' <summary>
    ''' Renames or redescribes the current model row in place. The dialog is filled from CbModel,
    ''' and nothing is written unless ExistModelName reports the entered name as absent.
    ''' </summary>
    Private Sub EditModel()
        ' Dialogue de Saisie
        Dim Dlg As New CFAcLayersConverterDlg
        m_NewModelName = String.Empty

        ' Assignation des propriétés du Dialogue
        With Dlg
            .DataRowModel = Ds_AcLyConvert.CadNorm_LyConvert_Model
            .DialogueMode = LycDlgMode.EditModel
            .ModelName = CbModel.Text
            ' SelectedRow is read without a check, so this must run while a model row is selected
            ' in CbModel.
            .Description = CbModel.SelectedRow.Cells("Description").Text
            .ShowDialog()
            ' Test si OK
            Select Case .DialogResult
                Case DialogResult.OK
                    m_NewModelName = .ChpModelName.Text.Trim()
                    ' Test s'il existe un autre nom de modèle
                    If ExistModelName(m_NewModelName, True) = False Then
                        ' Assignation du nouveau modèle
                        With CType(CType(BdsModel.Current, DataRowView).Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                            .ModelName = m_NewModelName
                            .Description = Dlg.Description
                        End With
                        ' The edit is committed through BdsModel before CbModel.Text is set to the
                        ' new name.
                        BdsModel.EndEdit()
                        CbModel.Text = m_NewModelName
                        DataChanged = True
                    End If
                Case DialogResult.Cancel
            End Select
        End With

        Dlg.Dispose()
        Dlg = Nothing
    End Sub
    ''' <summary>
    ''' The default model cannot be deleted; the comparison ignores case. After removal the first
    ''' remaining grid row is selected, and the delete button is disabled once no model rows remain.
    ''' </summary>
    Private Sub DeleteModel()
        ' Test si modèle Par Défaut
        If CbModel.Text = DEF_LYCONVERT_MODELNAME Then
            MessageBox.Show("Vous ne pouvez pas supprimer le Modèle par défaut !.", "Suppression", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Message de Suppression
        Dim Msg As String = "Voulez-vous vraiment supprimer ce Modèle ?."
        Dim Titre As String = "Suppression"
        Dim Result As DialogResult
        ' Button1 makes Yes the default answer.
        Result = MessageBox.Show(Msg, Titre, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        ' Suppression
        If Result = DialogResult.Yes Then
            ' Effacer le Modèle courant
            BdsModel.RemoveCurrent()
            ' Gestion de la selection des Données
            If CbModel.Rows.Count > 0 Then
                ' Selectionner le Premier du la Grille
                CbModel.Rows(0).Selected = True
            Else
                ' Selection d'un nouveau Modèle
                BtnDeleteModel.Enabled = False
            End If
            DataChanged = True
        End If
    End Sub
    ''' <summary>
    ''' The source model name is captured before the dialog opens. Both binding sources are ended
    ''' first, so pending edits are already in the tables that DuplicateLayers copies from.
    ''' </summary>
    Private Sub DuplicateModel()
        ' Dialogue de Saisie
        Dim Dlg As New CFAcLayersConverterDlg
        Dim DataRowView As DataRowView = CType(BdsModel.Current, DataRowView)
        Dim RowModel As DsAcLyConvert.CadNorm_LyConvert_ModelRow = CType(DataRowView.Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
        m_CurModelName = RowModel.ModelName
        m_NewModelName = GetNewModelName()

        ' Fin d'edit des Données des deux BindingSource
        BdsModel.EndEdit()
        BdsModelToListLayers.EndEdit()

        ' Assignation des propriétés du Dialogue
        With Dlg
            .DataRowModel = Ds_AcLyConvert.CadNorm_LyConvert_Model
            .DialogueMode = LycDlgMode.DuplicateModel
            .ModelName = m_NewModelName
            .ShowDialog()
            ' Test si OK
            Select Case .DialogResult
                Case DialogResult.OK
                    ' Nouveau DataRow des Modèles
                    Dim Row_Model As DsAcLyConvert.CadNorm_LyConvert_ModelRow
                    ' The model row is built from the dialog's ModelName and Description. It is
                    ' added before the layers that refer to it by name are copied.
                    Row_Model = CType(Ds_AcLyConvert.CadNorm_LyConvert_Model.NewRow, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                    m_NewModelName = .ModelName
                    Row_Model.ModelName = m_NewModelName
                    Row_Model.Description = .Description
                    Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Add(Row_Model)
                    ' Dupliquer les Calques
                    DuplicateLayers(m_CurModelName, m_NewModelName)
                    ' Assigner le nouveau nom de modèle
                    CbModel.Text = m_NewModelName
                    DataChanged = True
                Case DialogResult.Cancel
            End Select
        End With

        Dlg.Dispose()
        Dlg = Nothing
    End Sub
    ''' <summary>
    ''' Copies every layer row of CurModelName into new rows under NewModelName. Each copy takes the
    ''' full ItemArray and then gets its own ModelName and a fresh Id.
    ''' </summary>
    Private Sub DuplicateLayers(ByVal CurModelName As String, ByVal NewModelName As String)
        Try
            ' Nouveau DataRow des Calques
            Dim RowModels As DsAcLyConvert.CadNorm_LyConvertRow() = Ds_AcLyConvert.CadNorm_LyConvert.Select("ModelName='" & Replace(CurModelName, "'", "''") & "'")
            If RowModels.Length > 0 Then
                For Each RowModel As DsAcLyConvert.CadNorm_LyConvertRow In RowModels
                    Dim Row_Layer As DsAcLyConvert.CadNorm_LyConvertRow
                    Row_Layer = CType(Ds_AcLyConvert.CadNorm_LyConvert.NewRow, DsAcLyConvert.CadNorm_LyConvertRow)
                    ' ItemArray copies all column values, including the source Id and ModelName.
                    ' Both are overwritten on the next two lines before the row is added.
                    Row_Layer.ItemArray = RowModel.ItemArray
                    Row_Layer.ModelName = NewModelName
                    ' A new uppercase GUID string gives each copy an Id distinct from its source,
                    ' in the form 8-4-4-4-12 hex digits.
                    Row_Layer.Id = System.Guid.NewGuid.ToString.ToUpper
                    Ds_AcLyConvert.CadNorm_LyConvert.Rows.Add(Row_Layer)
                Next
            End If
        Catch ex As Exception
            ' Rows added before an exception stay in the table, so a failure can leave a partial
            ' copy.
            MessageBox.Show("Une Erreur c'est produite lors de la duplication de Calques !.", "DuplicateLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Calque
    Private Sub BdnLayers_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BdnLayers.ItemClicked
        ' Navigator items are identified by their Name, so renaming an item in the designer
        ' silently disconnects its action.
        Select Case e.ClickedItem.Name
            Case "BdnAddNewItem"
                Try
                    ClearAllFilters(False)
                    BdsModelToListLayers.AddNew()
                Catch ex As Exception
                    MessageBox.Show("Erreur lors d'un nouvel enregistrement !." & ControlChars.NewLine & ex.Message, "Nouvel enregistrement", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case "BdnDeleteItem"
                ' Deletion acts only on grid-selected rows; with no selection, the user gets a
                ' warning and nothing changes.
                If GridLayers.Selected.Rows.Count > 0 Then
                    ' Il y a des lignes selectionnées dans la grille, supprimer les lignes de la grille
                    GridLayers.DeleteSelectedRows()
                Else
                    ' Message Erreur de Suppression
                    Dim Msg As String = "Aucun Calque sélectionné dans la liste !."
                    Dim Titre As String = "Suppression de Calque"
                    MessageBox.Show(Msg, Titre, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Case "BdnUpdateItem"
                UpdateDatas()
            Case "BdnSaveFileItem"
                SaveToFile()
            Case "BdnOpenFileItem"
                ImportFromFile()
            Case "BdnImportLayersItem"
                ' The question about clearing existing layers is asked only when the grid already
                ' has rows. ImportLayers runs either way, and DataChanged is set even if nothing
                ' is imported.
                If GridLayers.Rows.Count > 0 Then
                    If MessageBox.Show("Voulez-vous supprimer les calques courant avant d'importer d'autres Calques ?.", "Importation de Calques", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        ClearLayers(CbModel.Text)
                    End If
                End If
                ImportLayers()
                DataChanged = True
            Case "BdnMapLayersItem"
                MapLayers()
                DataChanged = True
            Case "BdnCancelUpdateItem"
                ' Any pending grid edit is committed before the tables are replaced.
                ' RestoreDataSet returns to the last SaveDataSet snapshot, not to the database
                ' state.
                BdsModelToListLayers.EndEdit()
                RestoreDataSet()
                RefreshGridLayers(True)
                BdnCancelUpdateItem.Enabled = False
            Case "BdnFindReplaceItem"
                ' FindReplaceLayers returns a count of affected items. Only a positive count
                ' pushes grid edits to the data, enables cancelling and marks data changed.
                If FindReplaceLayers(String.Empty) > 0 Then
                    GridLayers.UpdateData()
                    BdnCancelUpdateItem.Enabled = True
                    DataChanged = True
                End If
            Case "BdnClearFilterItem"
                ClearAllFilters(False)
            Case "BdnRefreshItem"
                RefreshGridLayers(True)
            Case "BdnDuplicateLayersItem"
                DuplicateModel()
            Case "BdnClearLayersItem"
                ' Filters are cleared, every row is selected and all are deleted, which empties
                ' the layer list of the current model.
                ClearAllFilters(False)
                GridLayers.Selected.Rows.AddRange(GridLayers.Rows.All)
                GridLayers.DeleteSelectedRows()
                DataChanged = True
        End Select
    End Sub
    Private Sub BdnDisplayReduced_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BdnDisplayReduced.Click
        ' The menu item's Checked state drives six columns at once: checked hides them for a
        ' reduced view, and unchecked shows them again.
        Dim Reduced As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        With GridLayers.DisplayLayout.Bands(0)
            .Columns("ColorIndex").Hidden = Reduced.Checked
            .Columns("Freeze").Hidden = Reduced.Checked
            .Columns("Lock").Hidden = Reduced.Checked
            .Columns("LayerOn").Hidden = Reduced.Checked
            .Columns("LineType").Hidden = Reduced.Checked
            .Columns("LineWeight").Hidden = Reduced.Checked
        End With
    End Sub

    ' Données Tables DataSet
    Private Function LoadDatas(ByVal DataSet As DsAcLyConvert) As Boolean
        ' Veuillez patienter
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        ' The status LED turns red and the bar is refreshed at once, so the wait message shows
        ' before the merge blocks the UI thread.
        StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Listes de LayersConverter..."
        StatusBar.Refresh()
        Try
            ' Merge des Données
            Ds_AcLyConvert.Clear()
            ' Clear before Merge replaces the contents instead of combining them. Accepting
            ' changes afterwards marks the merged rows Unchanged, so they are not reported as
            ' edits by UpdateDatas.
            Ds_AcLyConvert.Merge(DataSet)
            ' Rendre interrogeable Ds_AcLyConvert 
            Ds_AcLyConvert.AcceptChanges()
            Return True
        Catch ex As System.Exception
            ' On an exception the function ends without Return and so yields False. The Finally
            ' block resets the status panels in both outcomes.
            MessageBox.Show("Erreur lors du chargement des Listes de LayersConverter !." & ControlChars.NewLine & ex.Message, "LoadDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels("Status").Text = String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Same load sequence as LoadDatas, applied to Ds_AcCadNorm.
    ''' </summary>
    Private Function LoadCadNormDatas(ByVal DataSet As DsAcCadNorm) As Boolean
        ' Veuillez patienter
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Listes Database de CadNorm..."
        StatusBar.Refresh()
        Try
            ' Merge des Données
            Ds_AcCadNorm.Clear()
            Ds_AcCadNorm.Merge(DataSet)
            ' Rendre interrogeable Ds_AcCadNorm 
            Ds_AcCadNorm.AcceptChanges()
            Return True
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors du chargement des Listes Database de CadNorm !." & ControlChars.NewLine & ex.Message, "LoadDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels("Status").Text = String.Empty
        End Try
    End Function

    ' Gestion des Données Tables DataBase 
    Private Function UpdateDatas() As Boolean
        '=== [Pavé OK] - Mise à jours des données de la grille dans la Base
        Dim DbUpdateArgs As New UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)
        ' Both binding sources are ended first, so edits still open in the grid or combo are in
        ' the dataset before HasChanges is tested.
        BdsModel.EndEdit()
        BdsModelToListLayers.EndEdit()
        Try
            ' Affiche Message and Open Progress Bar
            With StatusBar
                .Panels("Updated").Text = String.Empty
                .Panels("Deleted").Text = String.Empty
                .Panels("Added").Text = String.Empty
                .Panels("Status").Text = "Veuillez patienter, Enregistrements des Listes de LayersConverter..."
                With .Panels("ProgressBar").ProgressBarInfo
                    .Value = 0
                    .Minimum = 0
                    .Maximum = 100
                End With
                StatusBar.Refresh()
                StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
            End With

            ' Test s'il y a des mises à jours
            If Ds_AcLyConvert.HasChanges() Then
                ' Recuperer les lignes MAJ
                Dim DsChange As DsAcLyConvert = Ds_AcLyConvert.GetChanges()
                ' GetChanges holds only added, modified and deleted rows, so the handler receives
                ' the delta, with the full dataset passed alongside.
                If DsChange IsNot Nothing Then
                    ' Test s'il ya des erreurs de saisie dans la mise à jour
                    If DsChange.HasErrors = True Then
                        MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayersConverter !.", "UpdateDbDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Rows with errors block the whole save; nothing is raised and the changes
                        ' stay pending.
                        DbUpdateArgs.UpdateError = True
                    Else
                        ' RaiseEvent runs the handlers synchronously, so UpdateError and the
                        ' counters read afterwards are whatever the handler set. With no
                        ' subscriber, UpdateError stays False and the changes are accepted.
                        DbUpdateArgs.DataSetChange = DsChange
                        DbUpdateArgs.DataSet = Ds_AcLyConvert
                        ' Demander une Callback pour la mise à jour des données
                        RaiseEvent DataUpdated(Me, DbUpdateArgs)
                        ' Test Query if OK
                        If DbUpdateArgs.UpdateError = False Then
                            ' Rendre interrogeable Ds_AcLyConvert 
                            StatusBar.Panels("Status").Text = "Listes LayersConverter enregistrée(s)..."
                            ' AcceptChanges runs only after a reported success, so a failed save
                            ' keeps the rows pending for a retry.
                            Ds_AcLyConvert.AcceptChanges()
                        End If
                    End If
                End If
            End If
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayersConverter !." & ControlChars.NewLine & ex.Message, "UpdateDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DbUpdateArgs.UpdateError = True
        End Try

        ' With no pending changes the args keep their initial zeros, so the panels show 0, 0, 0,
        ' the function returns True and DataChanged is cleared.
        If DbUpdateArgs.UpdateError = True Then
            StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Listes de LayersConverter !."
        Else
            ' Affichage des données sur la barre de status
            With StatusBar
                .Panels("Updated").Text = DbUpdateArgs.DatasModified.ToString
                .Panels("Deleted").Text = DbUpdateArgs.DatasDeleted.ToString
                .Panels("Added").Text = DbUpdateArgs.DatasAdded.ToString
                ' Assigning to the function name sets the return value; every error path leaves it
                ' False.
                UpdateDatas = True
                DataChanged = False
                ' Securité
                StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            End With
        End If

        ' Raz PB
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        ' The progress bar is reset and the bar refreshed on success and failure alike.
        StatusBar.Refresh()
    End Function

    ' Xml Datas
    Private Function LoadXmlDatas_() As Boolean
        Try
            ' Adds the default model row when it is missing. The inner Catch discards any error
            ' from that add, so True is still returned. Only an exception from ExistModelName
            ' reaches the message and gives False.
            If ExistModelName(DEF_LYCONVERT_MODELNAME, False) = False Then
                Try
                    If Ds_AcLyConvert.CadNorm_LyConvert_Model IsNot Nothing Then
                        Dim ModelRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow = CType(Ds_AcLyConvert.CadNorm_LyConvert_Model.NewRow, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                        ModelRow.ModelName = DEF_LYCONVERT_MODELNAME
                        ModelRow.Description = "Modèle prédéfini pour la convertion de Calques à la volée"
                        Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Add(ModelRow)
                    End If
                Catch ex As Exception
                End Try
            End If
            Return True
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors du chargement des données !." & ControlChars.NewLine & ex.Message, "SetXmlDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Writes every column of every row to the console, followed by the row state.
    ''' </summary>
    Private Sub PrintTable(ByVal table As DataTable)
        Console.WriteLine("TableName: " & System.Convert.ToString(table.TableName))
        For Each r As DataRow In table.Rows
            Dim rowState As DataRowState = r.RowState
            For Each c As DataColumn In table.Columns
                Dim name As String = c.ColumnName
                Dim value As Object
                If rowState <> DataRowState.Deleted Then
                    value = r.Item(c)
                Else
                    ' A deleted row's current values cannot be read, so its Original version is
                    ' printed instead.
                    value = r.Item(c, DataRowVersion.Original)
                End If
                Console.Write(vbTab & " {0} " & vbTab & ":{1}", name, value)
            Next
            Console.Write(vbTab & " ({0})", rowState)
            Console.WriteLine()
        Next
    End Sub
    ''' <summary>
    ''' Prints only the column whose name matches PrintColoumnName, ignoring case, yet still writes
    ''' the row state for every row.
    ''' </summary>
    Private Sub PrintTable(ByVal table As DataTable, ByVal PrintColoumnName As String)
        Console.WriteLine("TableName: " & System.Convert.ToString(table.TableName))
        For Each r As DataRow In table.Rows
            Dim rowState As DataRowState = r.RowState
            For Each c As DataColumn In table.Columns
                Dim name As String = c.ColumnName
                If name = PrintColoumnName Then
                    Dim value As Object
                    If rowState <> DataRowState.Deleted Then
                        value = r.Item(c)
                    Else
                        value = r.Item(c, DataRowVersion.Original)
                    End If
                    Console.Write(vbTab & " {0} " & vbTab & ":{1}", name, value)
                End If
            Next
            Console.Write(vbTab & " ({0})", rowState)
            Console.WriteLine()
        Next
    End Sub
    ' Annuler
    Private Function CancelUpdate() As Boolean
        '=== [Pavé PB1]  Assignation Message d'Erreur
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        ' RejectChanges reverts every table to its state at the last AcceptChanges, which is the
        ' last load or successful save. CancelUpdate returns True only if it completes without an
        ' exception.
        Dim Libelle As String = StatusBar.Panels("Status").Text
        StatusBar.Panels("Status").Text = "Annuler..."
        Try
            ' Rendre interrogeable Ds_AcLyConvert 
            Ds_AcLyConvert.RejectChanges()
            DataChanged = False
            CancelUpdate = True
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors de l'annulation des données !." & ControlChars.NewLine & ex.Message, "CancelUpdate", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
    End Function

    ' Sauvegarder les Données du DataSet source
    Private Sub SaveDataSet()
        ' Clear then Merge makes the snapshot an exact copy rather than a union. AcceptChanges
        ' marks its rows Unchanged.
        m_HldDataSet.Clear()
        m_HldDataSet.Merge(Ds_AcLyConvert)
        m_HldDataSet.AcceptChanges()
    End Sub
    ' Restaurer les Données du DataSet sauvegardé
    Private Sub RestoreDataSet()
        ' After the restore, AcceptChanges marks the restored rows Unchanged. A following
        ' UpdateDatas therefore sends nothing for them, even where they differ from the database.
        Ds_AcLyConvert.Clear()
        Ds_AcLyConvert.Merge(m_HldDataSet)
        Ds_AcLyConvert.AcceptChanges()
    End Sub

    ' Fichier XML des données
    Private Sub BtnFileXmlDataDialogue(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFileXmlData.Click
    End Sub
    ''' <summary>
    ''' Returns the folder of the data file. An empty ChpFileXmlData, or text that is not an
    ''' existing folder, keeps m_DataXmlFile if that file exists, otherwise it uses
    ''' DataLyConvert.cly in the data path; the full path is then written back to the field.
    ''' </summary>
    Private Function GetXmlDataPath() As String

        If ChpFileXmlData.Text = String.Empty Then
            If IO.File.Exists(m_DataXmlFile) = False Then
                m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "DataLyConvert.cly"
            End If
            GetXmlDataPath = IO.Path.GetDirectoryName(m_DataXmlFile)
            ChpFileXmlData.Text = m_DataXmlFile
        ElseIf IO.Directory.Exists(ChpFileXmlData.Text) = True Then
            ' AddDirSep first, so GetDirectoryName keeps the folder named: "C:\Data\Lyc" and
            ' "C:\Data\Lyc\" both give "C:\Data\Lyc".
            GetXmlDataPath = IO.Path.GetDirectoryName(CsFileFolder.AddDirSep(ChpFileXmlData.Text))
            ' For an existing folder D:\Cad the file becomes D:\Cad\DataLyConvert.cly, and
            ' ChpFileXmlData keeps showing the folder.
            m_DataXmlFile = CsFileFolder.AddDirSep(ChpFileXmlData.Text) & "DataLyConvert.cly"
        Else
            If IO.File.Exists(m_DataXmlFile) = False Then
                m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "DataLyConvert.cly"
            End If
            GetXmlDataPath = IO.Path.GetDirectoryName(m_DataXmlFile)
            ChpFileXmlData.Text = m_DataXmlFile
        End If
    End Function
    ''' <summary>
    ''' Returns the data file path. Text naming an existing file wins; otherwise an existing
    ''' m_DataXmlFile is kept, or else the default DataLyConvert.cly in the data path is used. A
    ''' folder in the text does not count as a file.
    ''' </summary>
    Private Function GetXmlDataFile() As String
        Dim XmlFile As String = String.Empty

        If ChpFileXmlData.Text = String.Empty Then
            If IO.File.Exists(m_DataXmlFile) = False Then
                m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "DataLyConvert.cly"
            End If
        Else
            If IO.File.Exists(ChpFileXmlData.Text) Then
                m_DataXmlFile = ChpFileXmlData.Text
            Else
                If IO.File.Exists(m_DataXmlFile) = False Then
                    m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "DataLyConvert.cly"
                End If
            End If
        End If
        XmlFile = m_DataXmlFile
        ' The resolved path is always written back, so ChpFileXmlData shows the file that will
        ' actually be used.
        ChpFileXmlData.Text = m_DataXmlFile

        Return XmlFile
    End Function
#End Region

End Class
