' Edits, deletes and duplicates layer-conversion models and their layer rows, and dispatches the
' layers toolbar commands that act on the typed DataSet Ds_AcLyConvert through the BdsModel and
' BdsModelToListLayers binding sources. Loading replaces a dataset's content by Clear, Merge and
' AcceptChanges, so loaded rows start Unchanged and only later edits reach GetChanges when
' UpdateDatas commits them by raising DataUpdated. SaveDataSet copies the current data into
' m_HldDataSet and RestoreDataSet copies it back, so a restore only returns what an earlier
' SaveDataSet captured. The status bar's BindingLed panel turns red while work runs and lime when
' it ends, and DataChanged is raised after each edit and cleared after a successful commit or
' cancel. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

#Region "Imports"
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization

Imports MelviBex
Imports MelviBex.Dialogs
Imports TelreNex
Imports BelnoTia
Imports SSAwInfragisticsShared.Styles
Imports SSAwInfragisticsShared.Grids

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
#End Region

Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

#Region "Gestion du Modèle"

    ''' <summary>
    ''' Opens the model dialog with the current combo name and description. On OK, the row is
    ''' renamed only when ExistModelName returns False for the trimmed name, so a Cancel or a
    ''' refused name leaves m_NewModelName empty or unapplied.
    ''' </summary>
    Private Sub EditModel()
        Dim lDlg As CFAcLayersConverterDlg = New CFAcLayersConverterDlg

        m_NewModelName = String.Empty
        With lDlg
            .DataRowModel = Me.Ds_AcLyConvert.CadNorm_LyConvert_Model
            .DialogueMode = LycDlgMode.EditModel
            .ModelName = Me.CbModel.Text

            .Description = CbModel.SelectedRow.Cells("Description").Text

            .ShowDialog()
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK
                    m_NewModelName = .ChpModelName.Text.Trim

                    If Not ExistModelName(m_NewModelName, True) Then
                        ' The new values go into whichever row BdsModel currently points to.
                        ' EndEdit then commits that pending edit to the DataTable, so the row
                        ' shows as Modified for UpdateDatas.
                        Dim lDrv As System.Data.DataRowView = Me.BdsModel.Current
                        With CType(lDrv.Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                            .ModelName = m_NewModelName
                            .Description = lDlg.Description
                        End With

                        BdsModel.EndEdit()
                        ' Setting the combo text to the new name keeps the renamed model selected.
                        Me.CbModel.Text = m_NewModelName
                        Me.DataChanged = True
                    End If

                Case Windows.Forms.DialogResult.Cancel
            End Select
            ' A form shown with ShowDialog is hidden rather than disposed when it closes, so it is
            ' disposed here explicitly.
            .Dispose() : lDlg = Nothing
        End With
    End Sub

    Private Sub DeleteModel()
        Dim lMsg, lCaption As String
        ' Under Option Compare Text this test ignores case, so the default model is protected
        ' whatever casing the combo shows.
        If Me.CbModel.Text = DEF_LYCONVERT_MODELNAME Then
            lMsg = "Vous ne pouvez pas supprimer le Modèle par défaut !."
            lCaption = "Suppression"
            MessageBox.Show(lMsg, lCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            lMsg = "Voulez-vous vraiment supprimer ce Modèle ?."
            lCaption = "Suppression"
            If MessageBox.Show(lMsg, lCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                               MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                ' Removing through the binding source deletes the DataRow. A row added since the
                ' last AcceptChanges disappears, and any other row is marked Deleted so that
                ' GetChanges carries the deletion.
                Me.BdsModel.RemoveCurrent()

                ' The first remaining model is reselected. When none is left, the delete button is
                ' disabled because RemoveCurrent on an empty list throws.
                If Me.CbModel.Rows.Count > 0 Then
                    Me.CbModel.Rows(0).Selected = True
                Else
                    Me.BtnDeleteModel.Enabled = False
                End If

                Me.DataChanged = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the source model name from the current row before the dialog opens and proposes a
    ''' name from GetNewModelName. On OK it adds a model row with the dialog's name and description,
    ''' then copies every layer of the source model under that name.
    ''' </summary>
    Private Sub DuplicateModel()
        Dim lDlg As CFAcLayersConverterDlg = New CFAcLayersConverterDlg
        Dim lSelRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow

        Dim lDrv As System.Data.DataRowView = Me.BdsModel.Current
        With CType(lDrv.Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
            m_CurModelName = .ModelName
        End With
        m_NewModelName = GetNewModelName()

        ' Ending pending edits on both binding sources first makes uncommitted grid changes part
        ' of the layer rows that are about to be copied.
        Me.BdsModel.EndEdit()
        Me.BdsModelToListLayers.EndEdit()
        With lDlg
            .DataRowModel = Me.Ds_AcLyConvert.CadNorm_LyConvert_Model
            .DialogueMode = LycDlgMode.DuplicateModel
            .ModelName = m_NewModelName
            .ShowDialog()
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK
                    lSelRow = CType(Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.NewRow, DsAcLyConvert.CadNorm_LyConvert_ModelRow)

                    m_NewModelName = .ModelName
                    lSelRow.ModelName = m_NewModelName
                    lSelRow.Description = .Description

                    Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Add(lSelRow)

                    ' The source name comes from the value captured before the dialog opened, not
                    ' from the combo, which is switched to the new model only afterwards.
                    DuplicateLayers(m_CurModelName, m_NewModelName)
                    CbModel.Text = m_NewModelName
                    Me.DataChanged = True
                Case Windows.Forms.DialogResult.Cancel
            End Select
            .Dispose() : lDlg = Nothing
        End With
    End Sub

    ''' <summary>
    ''' Duplication des couches
    ''' </summary>
    ''' <param name="CurModelName">Nom du Modèle en cours de duplication</param>
    ''' <param name="NewModelName">Nouveau Modèle</param>
    Private Sub DuplicateLayers(ByVal CurModelName As String, ByVal NewModelName As String)
        Try
            Dim lRows() As DsAcLyConvert.CadNorm_LyConvertRow
            ' Single quotes are doubled so the filter expression still parses. For example, Plan'A
            ' becomes ModelName='Plan''A'. Select returns current rows only, so layers already
            ' marked Deleted are not copied.
            lRows = Me.Ds_AcLyConvert.CadNorm_LyConvert.Select("ModelName='" & Replace(CurModelName, "'", "''") & "'")
            If lRows.Length > 0 Then
                Dim lNewRow As DsAcLyConvert.CadNorm_LyConvertRow
                ' The loop walks the array that Select returned, so the rows added inside it are
                ' not visited again.
                For Each lRow As DsAcLyConvert.CadNorm_LyConvertRow In lRows
                    lNewRow = Me.Ds_AcLyConvert.CadNorm_LyConvert.NewRow
                    ' ItemArray copies every column, including ModelName and Id. Both are
                    ' overwritten so the copy belongs to the new model and does not share the
                    ' source row's Id.
                    lNewRow.ItemArray = lRow.ItemArray

                    lNewRow.ModelName = NewModelName
                    lNewRow.Id = Guid.NewGuid.ToString.ToUpper

                    Me.Ds_AcLyConvert.CadNorm_LyConvert.Rows.Add(lNewRow)
                Next
            End If
        Catch ex As Exception
            ' If an error occurs partway through, the copies already added stay in the table.
            MessageBox.Show("Une Erreur c'est produite lors de la duplication de Calques !.", "DuplicateLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Toolbar commands are matched by the clicked item's Name. With Option Compare Text the match
    ''' ignores case.
    ''' </summary>
    Private Sub BdnLayers_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BdnLayers.ItemClicked
        Dim lClickedItem As String = e.ClickedItem.Name

        Select Case lClickedItem

            Case "BdnAddNewItem"
                Try
                    ClearAllFilters(False)
                    Me.BdsModelToListLayers.AddNew()
                Catch ex As Exception
                    Dim lMsg As String = "Erreur lors d'un nouvel enregistrement !." & vbNewLine & ex.Message
                    MessageBox.Show(lMsg, "Nouvel enregistrement", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case "BdnDeleteItem"
                ' Only the rows selected in the grid are deleted. If nothing is selected, a
                ' warning is shown instead.
                If Me.GridLayers.Selected.Rows.Count > 0 Then
                    GridLayers.DeleteSelectedRows()
                Else
                    Dim lMsg As String = "Aucun Calque sélectionné dans la liste !."
                    Dim lCaption As String = "Suppression de Calque"
                    MessageBox.Show(lMsg, lCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Case "BdnUpdateItem"
                UpdateDatas()

            Case "BdnSaveFileItem"
                SaveToFile()

            Case "BdnOpenFileItem"
                ImportFromFile()

            Case "BdnImportLayersItem"
                ' The question is asked only when the grid has rows. Yes clears the current
                ' model's layers before the import, and No appends the imported layers to them.
                ' DataChanged is raised either way.
                If Me.GridLayers.Rows.Count > 0 Then
                    If MessageBox.Show("Voulez-vous supprimer les calques courant avant d'importer d'autres Calques ?.", "Importation de Calques", MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        ClearLayers(CbModel.Text)
                    End If
                End If
                ImportLayers()
                Me.DataChanged = True

            Case "BdnMapLayersItem"
                MapLayers()
                Me.DataChanged = True

            Case "BdnCancelUpdateItem"
                ' Ends the pending grid edit, then replaces the data with the m_HldDataSet
                ' snapshot, dropping every change made since the last SaveDataSet. Cancel stays
                ' disabled until a later find/replace enables it again.
                Me.BdsModelToListLayers.EndEdit()
                RestoreDataSet() : RefreshGridLayers(True)
                Me.BdnCancelUpdateItem.Enabled = False

            Case "BdnFindReplaceItem"
                ' FindReplaceLayers returns a count. Only a positive count pushes the grid's
                ' values to the data source and enables cancel.
                If FindReplaceLayers(String.Empty) > 0 Then
                    Me.GridLayers.UpdateData()
                    Me.BdnCancelUpdateItem.Enabled = True
                    Me.DataChanged = True
                End If

            Case "BdnClearFilterItem"
                ClearAllFilters(False)

            Case "BdnRefreshItem"
                RefreshGridLayers(True)

            Case "BdnDuplicateLayersItem"
                DuplicateModel()

            Case "BdnClearLayersItem"
                'Sélectionner toutes les lignes de la Grid puis les supprimer
                ClearAllFilters(False)
                ' Every grid row is added to the selection so that one DeleteSelectedRows call
                ' removes them all.
                Me.GridLayers.Selected.Rows.AddRange(CType(Me.GridLayers.Rows.All, UltraGridRow()))
                Me.GridLayers.DeleteSelectedRows()
                Me.DataChanged = True
        End Select

    End Sub

    ''' <summary>
    ''' The menu item's Checked state maps directly onto Hidden: checked hides these six detail
    ''' columns, and unchecked shows them again.
    ''' </summary>
    Private Sub BdnDisplayReduced_Click(sender As Object, e As EventArgs) Handles BdnDisplayReduced.Click
        Dim lItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        With GridLayers.DisplayLayout.Bands(0)
            .Columns("ColorIndex").Hidden = lItem.Checked
            .Columns("Freeze").Hidden = lItem.Checked
            .Columns("Lock").Hidden = lItem.Checked
            .Columns("LayerOn").Hidden = lItem.Checked
            .Columns("LineType").Hidden = lItem.Checked
            .Columns("LineWeight").Hidden = lItem.Checked
        End With
    End Sub

    ''' <summary>
    ''' The status bar is refreshed before the work starts so the red LED and the message paint
    ''' while the UI thread is busy. Merge followed by AcceptChanges leaves every loaded row
    ''' Unchanged. On an exception the function returns the Boolean default False, and Finally
    ''' restores the status bar in both cases.
    ''' </summary>
    Private Function LoadDatas(ByVal DataSet As DsAcLyConvert) As Boolean
        Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Me.StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Listes de LayersConverter..."
        Me.StatusBar.Refresh()
        Try
            Me.Ds_AcLyConvert.Clear()
            Me.Ds_AcLyConvert.Merge(DataSet)
            Me.Ds_AcLyConvert.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des Listes de LayersConverter !." & vbNewLine & ex.Message, "LoadDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            Me.StatusBar.Panels("Status").Text = ""
        End Try
    End Function

    ''' <summary>
    ''' Uses the same clear, merge and accept sequence for the CadNorm dataset, with the same True
    ''' or False result and the same status handling.
    ''' </summary>
    Private Function LoadCadNormDatas(ByVal DataSet As DsAcCadNorm) As Boolean
        Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Me.StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Listes Database de CadNorm..."
        Me.StatusBar.Refresh()
        Try
            Me.Ds_AcCadNorm.Clear()
            Me.Ds_AcCadNorm.Merge(DataSet)
            Me.Ds_AcCadNorm.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des Listes Database de CadNorm !." & vbNewLine & ex.Message, "LoadDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            Me.StatusBar.Panels("Status").Text = ""
        End Try
    End Function

    ''' <summary>
    ''' Ends pending edits, then raises DataUpdated with only the changed rows. Handlers receive the
    ''' lResult object and can set UpdateError and the three counters, which are read back after
    ''' RaiseEvent returns.
    ''' </summary>
    Private Function UpdateDatas() As Boolean
        Dim lResult As New UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)

        Me.BdsModel.EndEdit() : Me.BdsModelToListLayers.EndEdit()
        Try
            With Me.StatusBar
                .Panels("Updated").Text = String.Empty
                .Panels("Deleted").Text = String.Empty
                .Panels("Added").Text = String.Empty
                .Panels("Status").Text = "Veuillez patienter, Enregistrements des Listes de LayersConverter..."
                With Me.StatusBar.Panels("ProgressBar").ProgressBarInfo
                    .Value = 0
                    .Minimum = 0
                    .Maximum = 100
                End With
                Me.StatusBar.Refresh()

                Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red

                ' With no pending changes nothing is raised, and the method still takes the
                ' success path. The counters show 0, 0 and 0, and DataChanged is cleared.
                If Me.Ds_AcLyConvert.HasChanges Then
                    Dim lChanges As DsAcLyConvert = CType(Me.Ds_AcLyConvert.GetChanges, DsAcLyConvert)
                    If lChanges IsNot Nothing Then
                        ' If any changed row carries a row error, the event is not raised and the
                        ' commit is reported as failed.
                        If lChanges.HasErrors Then
                            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayersConverter !.", "UpdateDbDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            lResult.UpdateError = True
                        Else
                            lResult.DataSetChange = lChanges
                            lResult.DataSet = Me.Ds_AcLyConvert
                            RaiseEvent DataUpdated(Me, lResult)
                            ' AcceptChanges runs only when no handler reported an error, so after
                            ' a failed save the rows stay Added, Modified or Deleted and a later
                            ' call can send them again.
                            If Not lResult.UpdateError Then
                                Me.StatusBar.Panels("Status").Text = "Listes LayersConverter enregistrée(s)..."

                                Me.Ds_AcLyConvert.AcceptChanges()
                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayersConverter !." & vbNewLine & ex.Message, "UpdateDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            lResult.UpdateError = True
        End Try

        ' On error the LED stays red and the counters stay blank. On success the handler-filled
        ' counters are shown and the function returns True through its name.
        If lResult.UpdateError Then
            Me.StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Listes de LayersConverter !."
        Else
            With Me.StatusBar
                .Panels("Updated").Text = lResult.DatasModified.ToString
                .Panels("Deleted").Text = lResult.DatasDeleted.ToString
                .Panels("Added").Text = lResult.DatasAdded.ToString
            End With
            UpdateDatas = True
            Me.DataChanged = False
            Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
        End If

        Me.StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        Me.StatusBar.Refresh()
    End Function

    ''' <summary>
    ''' Ensures the default model row exists, adding it only when ExistModelName returns False. A
    ''' failure while adding that row is ignored and the function still returns True. Only an error
    ''' from the outer block leaves the result False.
    ''' </summary>
    Private Function LoadXmlDatas_() As Boolean
        Try
            If Not ExistModelName(DEF_LYCONVERT_MODELNAME, False) Then
                Try
                    If Me.Ds_AcLyConvert.CadNorm_LyConvert_Model IsNot Nothing Then
                        Dim lRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow
                        lRow = CType(Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.NewRow, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                        With lRow
                            .ModelName = DEF_LYCONVERT_MODELNAME
                            .Description = "Modèle prédéfini pour la convertion de Calques à la volée"
                            Me.Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Add(lRow)
                        End With
                    End If
                Catch ex As Exception
                End Try
            End If

            LoadXmlDatas_ = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbNewLine & ex.Message, "SetXmlDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Writes every row of the table to the console. A Deleted row throws when its current values
    ''' are read, so its Original version is printed instead, followed by the row state.
    ''' </summary>
    Private Sub PrintTable(ByVal table As System.Data.DataTable)
        Console.WriteLine("TableName: " + System.Convert.ToString(table.TableName))
        Dim row As DataRow
        Dim column As DataColumn
        Dim rowState As DataRowState
        For Each row In table.Rows
            rowState = row.RowState
            For Each column In table.Columns
                Dim columnName As String = column.ColumnName
                Dim columnValue As Object
                If rowState <> DataRowState.Deleted Then
                    columnValue = row(column)
                Else
                    columnValue = row(column, System.Data.DataRowVersion.Original)
                End If
                Console.Write(vbTab + " {0} " + vbTab + ":{1}", columnName, columnValue)
            Next
            Console.Write(vbTab + " ({0})", rowState)
            Console.WriteLine()
        Next
    End Sub

    ''' <summary>
    ''' Works like PrintTable but prints only the column whose name matches PrintColoumnName,
    ''' ignoring case. The row state is still printed for every row, even when no column matches.
    ''' </summary>
    Private Sub PrintTable_1(ByVal table As System.Data.DataTable, ByVal PrintColoumnName As String)
        Console.WriteLine("TableName: " + System.Convert.ToString(table.TableName))
        Dim row As DataRow
        Dim column As DataColumn
        Dim rowState As DataRowState
        For Each row In table.Rows
            rowState = row.RowState
            For Each column In table.Columns
                Dim columnName As String = column.ColumnName
                If columnName = PrintColoumnName Then
                    Dim columnValue As Object
                    If rowState <> DataRowState.Deleted Then
                        columnValue = row(column)
                    Else
                        columnValue = row(column, System.Data.DataRowVersion.Original)
                    End If
                    Console.Write(vbTab + " {0} " + vbTab + ":{1}", columnName, columnValue)
                End If
            Next
            Console.Write(vbTab + " ({0})", rowState)
            Console.WriteLine()
        Next
    End Sub

    ''' <summary>
    ''' RejectChanges rolls back every pending change in Ds_AcLyConvert and clears DataChanged. The
    ''' function returns True on success and the Boolean default False if an exception is caught.
    ''' </summary>
    Private Function CancelUpdate() As Boolean
        Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Dim lCaption As String = StatusBar.Panels("Status").Text
        Me.StatusBar.Panels("Status").Text = "Annuler..."
        Try
            ' RejectChanges restores the original values and clears their pending state. The
            ' edits are rolled back.
            Me.Ds_AcLyConvert.RejectChanges()
            Me.DataChanged = False
            CancelUpdate = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'annulation des données !." & vbNewLine & ex.Message, "CancelUpdate", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
    End Function

    ''' <summary>
    ''' Takes the snapshot that RestoreDataSet later returns to. AcceptChanges on the copy turns
    ''' rows merged as Deleted into removed rows and leaves the rest Unchanged, so the snapshot
    ''' holds the data as currently visible.
    ''' </summary>
    Private Sub SaveDataSet()
        Me.m_HldDataSet.Clear()
        Me.m_HldDataSet.Merge(Me.Ds_AcLyConvert)
        Me.m_HldDataSet.AcceptChanges()
    End Sub

    ''' <summary>
    ''' After the restore every row is Unchanged, so UpdateDatas finds nothing to send until new
    ''' edits are made.
    ''' </summary>
    Private Sub RestoreDataSet()
        Me.Ds_AcLyConvert.Clear()
        Me.Ds_AcLyConvert.Merge(Me.m_HldDataSet)
        Me.Ds_AcLyConvert.AcceptChanges()
    End Sub

    Private Sub BtnFileXmlDataDialogue(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFileXmlData.Click
    End Sub

    ''' <summary>
    ''' Resolves the data file in three cases. With an empty text box, m_DataXmlFile is kept if that
    ''' file exists and is otherwise reset to DataLyConvert.cly in the data folder. An existing file
    ''' typed in the box is adopted. Any other text falls back like the empty case. The function
    ''' returns the folder and writes the chosen path back into the box.
    ''' </summary>
    Private Function GetXmlDataPath() As String
        If Me.ChpFileXmlData.Text = String.Empty Then
            If Not System.IO.File.Exists(Me.m_DataXmlFile) Then
                Me.m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "DataLyConvert.cly"
            End If
            GetXmlDataPath = IO.Path.GetDirectoryName(Me.m_DataXmlFile)
            Me.ChpFileXmlData.Text = Me.m_DataXmlFile
        ElseIf System.IO.File.Exists(Me.ChpFileXmlData.Text) Then
            GetXmlDataPath = IO.Path.GetDirectoryName(Me.ChpFileXmlData.Text)
            Me.m_DataXmlFile = Me.ChpFileXmlData.Text
        Else
            If Not System.IO.File.Exists(Me.m_DataXmlFile) Then
                Me.m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "DataLyConvert.cly"
            End If
            GetXmlDataPath = IO.Path.GetDirectoryName(Me.m_DataXmlFile)
            Me.ChpFileXmlData.Text = Me.m_DataXmlFile
        End If
    End Function

    ''' <summary>
    ''' Uses the same three cases as GetXmlDataPath but returns the full file path. For example, an
    ''' empty box with a missing m_DataXmlFile returns the data folder joined with
    ''' DataLyConvert.cly.
    ''' </summary>
    Private Function GetXmlDataFile() As String
        Dim lResult As String = String.Empty
        If Me.ChpFileXmlData.Text = String.Empty Then
            If Not System.IO.File.Exists(Me.m_DataXmlFile) Then
                Me.m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "DataLyConvert.cly"
            End If
        ElseIf System.IO.File.Exists(Me.ChpFileXmlData.Text) Then
            Me.m_DataXmlFile = Me.ChpFileXmlData.Text
        Else
            If Not System.IO.File.Exists(Me.m_DataXmlFile) Then
                Me.m_DataXmlFile = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "DataLyConvert.cly"
            End If
        End If

        GetXmlDataFile = Me.m_DataXmlFile
        Me.ChpFileXmlData.Text = Me.m_DataXmlFile
    End Function

    Private Sub SaveXmlDataAs(ByVal DataSet As DsAcLyConvert)
        Try
            Dim lFilter As String = "Data Layers converter file (*.cly)|*.cly|All files (*.*)|*.*"

            ' The start folder is read from a LocalMachine registry value. When that value is
            ' empty, the user's Personal folder is used, and the folder is created if it does not
            ' exist.
            Dim lFolder As String = CsRegistre.GetRegSZ(RegRootKey.LocalMachine, "SSLAYERCONVERTER", "PathDataSaveXmlFile", String.Empty, False)
            If lFolder = String.Empty Then lFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            If Not Directory.Exists(lFolder) Then Directory.CreateDirectory(lFolder)

            With Me.SaveFileDialog
                .InitialDirectory = lFolder
                .Filter = lFilter
                ' If the dialog is cancelled, nothing is written. WriteXml with only a file name
                ' writes the data without its schema.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    DataSet.WriteXml(.FileName)
                End If
            End With
        Catch ex As Exception
            ' The message does not include the exception text, so the cause of a failed save is
            ' not shown.
            MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des données !.", "SaveXmlDataAs", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
