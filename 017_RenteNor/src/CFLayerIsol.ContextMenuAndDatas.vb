' Manages the layer-isolation dialog's grid context menu, its buttons, and the loading and saving
' of its data sets. A right-click on either grid stores the row under the pointer in m_RowContext.
' The menu's Opening handler uses that row and the grid's selection to decide whether the menu
' shows and which items are enabled, and the Click handler then deletes, renames or refreshes. The
' buttons raise SetFilter with the names built by GetFilterLayers, raise SetLayerOn, or copy
' layers from m_LayerColl into LyIsol_LayersName for the current group. UpdateDatas hands pending
' changes to DataUpdated handlers, while UpdateXmlDatas writes the whole set to m_DataXmlFile.
' Option Compare Text makes the = and Select Case string tests here case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinStatusBar
Imports MelviBex
Imports TelreNex

Partial Public Class CFLayerIsol
    Inherits System.Windows.Forms.Form

#Region " Définition des Objets Locaux "

    ' ****************************************************************
    ' Déclaration de l'Evenement OnSetFilter                         *
    ' ****************************************************************
    Public Delegate Sub SetFilterEventHandler(Layers As ArrayList)

    ' ****************************************************************
    ' Déclaration de l'Evenement OnSetLayerOn                        *
    ' ****************************************************************
    Public Delegate Sub SetLayerOnEventHandler()
#End Region

#Region " Variables Privates "

#End Region

#Region " Evènements "
    ''' <summary>
    ''' Signature for DataUpdated: UpdateDatas passes the pending changes and the full data set,
    ''' then reads UpdateError and the three counters back from the same argument after the handlers
    ''' return.
    ''' </summary>
    Public Delegate Sub DataUpdatedEventHandler(sender As Object, e As UpdateDataEndEventArgs)

#End Region

#Region " Evènements de la Class "
    ''' <summary>
    ''' On a right-click, finds the grid row under the pointer by asking the UI element at that
    ''' point for an UltraGridRow context. Clicks on headers or empty space leave m_RowContext as
    ''' Nothing, and that makes the Opening handler cancel the menu.
    ''' </summary>
    Private Sub Grid_MouseDown(sender As Object, e As MouseEventArgs) _
        Handles GridLayers.MouseDown, GridGroupe.MouseDown
        Dim CurGrid As UltraGrid = CType(sender, UltraGrid)

        If e.Button = MouseButtons.Right Then
            ' Cleared first so that a row stored by an earlier click cannot enable the menu for a
            ' click that lands outside any row.
            NullifyAllContextObjects()
            Dim currentPoint As New Point(e.X, e.Y)
            Dim mouseUiElement As UIElement = CurGrid.DisplayLayout.UIElement.ElementFromPoint(currentPoint)

            If Not (mouseUiElement Is Nothing) Then
                Dim context As Object = mouseUiElement.GetContext
                Dim row As UltraGridRow

                ' GetContext with a type walks up from the clicked element to the enclosing row,
                ' so clicks on any cell of a row resolve to that row.
                row = CType(mouseUiElement.GetContext(GetType(UltraGridRow)), UltraGridRow)
                If Not (row Is Nothing) Then m_RowContext = row
            End If
        End If
    End Sub
    Private Sub NullifyAllContextObjects()
        m_BandContext = Nothing
        m_CellContext = Nothing
        m_ColumnContext = Nothing
        m_ColumnHeaderContext = Nothing
        m_RowContext = Nothing
    End Sub
    ''' <summary>
    ''' Decides whether the shared context menu opens. It stays closed when no row was
    ''' right-clicked, when the grid is empty, when nothing is selected, or when the click fell on
    ''' the add-row or template add-row. Otherwise the items are set up for the grid that owns the
    ''' menu.
    ''' </summary>
    Private Sub ContextMenuStrip_Opening(sender As Object, e As CancelEventArgs) _
        Handles GridCtxMenuStrip.Opening
        Dim CtxMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)
        Dim CurGrid As UltraGrid
        Dim CurRowSel As SelectedRowsCollection

        If TypeOf CtxMenu.SourceControl Is UltraGrid Then
            CurGrid = CType(CtxMenu.SourceControl, UltraGrid)
            ' Or evaluates every operand, which is harmless here because none of them dereferences
            ' m_RowContext.
            If m_RowContext Is Nothing Or
               CurGrid.Rows.Count = 0 Or
               CurGrid.Selected.Rows.Count = 0 Then
                e.Cancel = True
                Exit Sub
            Else
                If m_RowContext.IsTemplateAddRow Or
                   m_RowContext.IsAddRow Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            CurRowSel = CurGrid.Selected.Rows
            ' The grid name picks the item setup. A grid with any other name opens the menu with
            ' the items left as the last setup made them.
            Select Case CurGrid.Name
                Case "GridGroupe" : InitCtxGridGroupe(CtxMenu, CurRowSel)
                Case "GridLayers" : InitCtxGridLayer(CtxMenu, CurRowSel)

            End Select
        Else
            e.Cancel = True
        End If

    End Sub
    ''' <summary>
    ''' Group grid: delete and rename are available, and refresh is shown but disabled, because
    ''' refreshing only applies to layers.
    ''' </summary>
    Private Sub InitCtxGridGroupe(CtxMenu As ContextMenuStrip, CollRowSel As SelectedRowsCollection)

        ' The setup only runs for the menu named ContextMenuStrip. Any other menu keeps its
        ' current item states.
        If CtxMenu.Name = "ContextMenuStrip" Then
            With CtxMenu.Items("CtxDel")
                .Text = "Supprimer"
                .Visible = True
                .Enabled = True
            End With
            With CtxMenu.Items("CtxRename")
                .Text = "Renommer"
                .Visible = True
                .Enabled = True
            End With
            With CtxMenu.Items("CtxRefresh")
                .Text = "Actualise"
                .Visible = True
                .Enabled = False
            End With
        End If

    End Sub
    ''' <summary>
    ''' Layer grid: rename is disabled because the Click handler's rename always edits GroupeName in
    ''' GridGroupe. Refresh is enabled only when the layer grid has rows.
    ''' </summary>
    Private Sub InitCtxGridLayer(CtxMenu As ContextMenuStrip, CollRowSel As SelectedRowsCollection)

        If CtxMenu.Name = "ContextMenuStrip" Then
            With CtxMenu.Items("CtxDel")
                .Text = "Supprimer"
                .Visible = True
                .Enabled = True
            End With
            With CtxMenu.Items("CtxRename")
                .Text = "Renommer"
                .Visible = True
                .Enabled = False
            End With
            With CtxMenu.Items("CtxRefresh")
                .Text = "Actualise"
                .Visible = True
                .Enabled = GridLayers.Rows.Count > 0
            End With
        End If
    End Sub
    ''' <summary>
    ''' Handles the three menu items. The grid is taken from the menu's SourceControl, so each
    ''' action applies to whichever grid opened the menu.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(sender As Object, e As EventArgs) _
        Handles CtxDel.Click,
                CtxRename.Click,
                CtxRefresh.Click

        Dim CurMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim CurCtxMenu As ContextMenuStrip = CType(CurMenuItem.Owner, ContextMenuStrip)
        Dim CurGrid As UltraGrid = CType(CurCtxMenu.SourceControl, UltraGrid)

        Select Case CurMenuItem.Name
            Case "CtxDel" ' Supprimer
                If CurGrid.Rows.Count > 0 _
                   AndAlso CurGrid.Selected.Rows.Count > 0 Then
                    ' Removes every selected row, not only the right-clicked one.
                    CurGrid.DeleteSelectedRows()
                End If

            Case "CtxRename" ' Renommer
                If CurGrid.Rows.Count > 0 _
                   AndAlso CurGrid.Selected.Rows.Count > 0 Then
                    ' Rename always targets GridGroupe, whatever grid opened the menu. GroupeName
                    ' is made editable and set to select its text on click, and then the first
                    ' cell of the active row is activated so typing replaces the name. This needs
                    ' GridGroupe to have an active row.
                    GridGroupe.DisplayLayout.Bands(0).Columns("GroupeName").CellActivation = Activation.AllowEdit
                    GridGroupe.DisplayLayout.Bands(0).Columns("GroupeName").CellClickAction = CellClickAction.EditAndSelectText
                    GridGroupe.ActiveRow.Cells(0).Activate()
                    GridGroupe.DisplayLayout.ActiveRow.Cells(0).Selected = True
                End If

            ' Refresh acts only from the layer grid and only when it has rows, which matches the
            ' enabled state set in InitCtxGridLayer.
            Case "CtxRefresh" : If CurGrid.Name = "GridLayers" Then
                    If CurGrid.Rows.Count > 0 Then RefreshCadNormLayers()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Dispatches all five dialog buttons by name. The current group name is copied into
    ''' m_GroupeSelected before any action, so every branch, including the closing ones, leaves it
    ''' set.
    ''' </summary>
    Private Sub BtnEvents(sender As Object, e As EventArgs) _
        Handles BtnOk.Click,
                BtnAnnuler.Click,
                BtnImpLayers.Click,
                BtnAppliquerFiltre.Click,
                BtnLayerOn.Click

        Dim CurBtn As Misc.UltraButton = CType(sender, Misc.UltraButton)
        m_GroupeSelected = CurGroupeName

        Select Case CurBtn.Name
            Case "BtnAnnuler" : Me.Close()
            ' DataModified runs before Close, so its work finishes while the form is still open.
            Case "BtnOk" : DataModified() : Me.Close()
            ' The returned list is discarded. The effect that matters is the rows added to
            ' LyIsol_LayersName.
            Case "BtnImpLayers" : GetAcLayer()
            Case "BtnAppliquerFiltre"
                RaiseEvent SetFilter(GetFilterLayers)
                ' The single-line If puts both statements after the colon under Then. In
                ' dialog-only mode, both buttons are disabled after applying. Otherwise the
                ' layer-on button is enabled so it can follow the filter.
                If m_DialogOnly Then BtnAppliquerFiltre.Enabled = False : BtnLayerOn.Enabled = False Else BtnLayerOn.Enabled = True
            Case "BtnLayerOn"
                RaiseEvent SetLayerOn()
                ' Layer-on disables itself in both modes. The filter button stays enabled unless
                ' the dialog is dialog-only.
                If m_DialogOnly Then BtnAppliquerFiltre.Enabled = False : BtnLayerOn.Enabled = False Else BtnLayerOn.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the layer combo from m_LayerColl, giving each entry its colour bitmap, and then
    ''' restores the text the user had. A Nothing or empty collection leaves the combo untouched.
    ''' </summary>
    Public Sub SetLstLayers()
        Try
            If m_LayerColl IsNot Nothing AndAlso m_LayerColl.Count > 0 Then
                Dim oLayerItem As LayerItem
                Dim NLayer As Integer
                Dim CurText As String = CbLayers.Text
                With CbLayers
                    .Items.Clear()
                    For NLayer = 0 To m_LayerColl.Count - 1
                        oLayerItem = m_LayerColl.Item(NLayer)
                        .Items.Add(oLayerItem.LayerName)
                        ' Indexing by NLayer matches the item just added only because Items was
                        ' cleared before the loop.
                        .Items(NLayer).Appearance.Image = oLayerItem.ColorBitmap
                    Next
                    CbLayers.Text = CurText
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(Me, "Détail : " & ex.Message, "SetLstLayers Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the list of layer names for SetFilter from the layer grid's rows that its own filter
    ''' keeps. A name with no star is passed on as typed. A name with a star is expanded against
    ''' m_LayerColl. The same name can be added more than once when several rows match it.
    ''' </summary>
    Private Function GetFilterLayers() As ArrayList
        Dim RowLayer As UltraGridRow
        Dim RowEnumerator As RowEnumerator
        Dim CurVal As String
        Dim Layers As New ArrayList

        Try
            ' When the grid filter hides every row, nothing is scanned and an empty list is
            ' returned.
            If GridLayers.Rows.FilteredInRowCount > 0 Then
                RowEnumerator = GridLayers.Rows.GetEnumerator
                While (RowEnumerator.MoveNext() = True)
                    RowLayer = RowEnumerator.Current()
                    If Not RowLayer.IsFilteredOut Then
                        CurVal = RowLayer.Cells("LayerName").Text
                        If CurVal.Contains("*") Then
                            ' A star only in the middle takes the names that start with the part
                            ' before it and end with the part after it, ignoring case.
                            If Not CurVal.StartsWith("*") AndAlso Not CurVal.EndsWith("*") Then
                                Dim Parts As String() = CurVal.Split("*"c)
                                For Each CurLayerItem As LayerItem In m_LayerColl
                                    ' The length check keeps the two parts from overlapping. For
                                    ' "AB*CD", the parts are "AB" and "CD", so the minimum length
                                    ' is 4: "ABxCD" and "ABCD" match, but "ABD" does not. Middle
                                    ' parts of a pattern such as "A*B*C" are not checked.
                                    If CurLayerItem.LayerName.Length >= Parts(0).Length + Parts(Parts.Length - 1).Length AndAlso
                                       CurLayerItem.LayerName.StartsWith(Parts(0), StringComparison.OrdinalIgnoreCase) AndAlso
                                       CurLayerItem.LayerName.EndsWith(Parts(Parts.Length - 1), StringComparison.OrdinalIgnoreCase) Then
                                        Layers.Add(CurLayerItem.LayerName)
                                    End If
                                Next
                            End If
                            ' A trailing star only, for example "AB*", becomes the prefix "AB" and
                            ' matches names such as "ab01" without regard to case.
                            If CurVal.EndsWith("*") AndAlso Not CurVal.StartsWith("*") Then
                                CurVal = CurVal.Replace("*", "")
                                For Each CurLayerItem As LayerItem In m_LayerColl
                                    If CurLayerItem.LayerName.StartsWith(CurVal, StringComparison.OrdinalIgnoreCase) Then
                                        Layers.Add(CurLayerItem.LayerName)
                                    End If
                                Next
                            End If
                            ' A leading star, as in "*AB" or "*AB*", has all its stars removed and
                            ' is matched as a substring with String.Contains. That match is
                            ' ordinal and case-sensitive, unlike the two branches above.
                            If CurVal.StartsWith("*") Then
                                CurVal = CurVal.Replace("*", "")
                                For Each CurLayerItem As LayerItem In m_LayerColl
                                    If CurLayerItem.LayerName.Contains(CurVal) Then
                                        Layers.Add(CurLayerItem.LayerName)
                                    End If
                                Next

                            End If
                        Else
                            Layers.Add(CurVal)
                        End If

                    End If
                End While
            End If

        Catch ex As Exception
            MessageBox.Show(Me, "Détail : " & ex.Message, "GetFilterLayers Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return Layers

    End Function

    ''' <summary>
    ''' Deletes every LyIsol_LayersName row of the current group. Grid events are switched off
    ''' during the loop so the layer grid does not react row by row, and the Finally block turns
    ''' them back on even after an error.
    ''' </summary>
    Private Sub ClearFilterLayers()
        Dim FilterLayers As String

        GridLayers.EventManager.AllEventsEnabled = False
        Try
            ' Single quotes are doubled for the DataTable filter syntax, so a group named A'B
            ' becomes 'A''B'.
            FilterLayers = "GroupeName = '" & Replace(CurGroupeName, "'", "''") & "'"
            Dim lstDayDelete As DataRow() = Ds_AcLyIsol.LyIsol_LayersName.Select(FilterLayers)

            If lstDayDelete.Length > 0 Then
                For Each Row As DataRow In lstDayDelete
                    ' Rows added since the last AcceptChanges are removed outright. Older rows are
                    ' only marked as deleted, so a later GetChanges still reports them.
                    Row.Delete()
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(Me, "Détail : " & ex.Message, "ClearFilterLayers Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            GridLayers.EventManager.AllEventsEnabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Imports layers from m_LayerColl into the current group. Unless OptAddListe is checked, the
    ''' group's list is first cleared. A layer is taken when it is on, not frozen, and its name
    ''' starts with the ChpFiltre text, ignoring case, or when that text is empty.
    ''' </summary>
    Private Function GetAcLayer() As ArrayList
        If Not OptAddListe.Checked Then ClearFilterLayers()
        Dim Layers As New ArrayList
        For Each CurLayerItem As LayerItem In m_LayerColl
            If CurLayerItem.LayerOn And
               Not CurLayerItem.Freeze AndAlso
               (CurLayerItem.LayerName.StartsWith(ChpFiltre.Text, StringComparison.OrdinalIgnoreCase) Or
               (ChpFiltre.Text = "")) Then
                Layers.Add(CurLayerItem.LayerName)

                ' Both values are quote-escaped. The query keeps the group and layer pair unique,
                ' so importing twice into the same group adds no duplicate rows.
                Dim Curkey As String = "GroupeName = '" & Replace(CurGroupeName, "'", "''") & "' And LayerName = '" & Replace(CurLayerItem.LayerName, "'", "''") & "'"
                If Ds_AcLyIsol.LyIsol_LayersName.Select(Curkey).Length = 0 Then
                    Dim newrow As DsAcLyIsol.LyIsol_LayersNameRow = CType(Ds_AcLyIsol.LyIsol_LayersName.NewRow, DsAcLyIsol.LyIsol_LayersNameRow)
                    newrow.GroupeName = CurGroupeName
                    newrow.LayerName = CurLayerItem.LayerName
                    Ds_AcLyIsol.LyIsol_LayersName.Rows.Add(newrow)
                End If
            End If
        Next
        Return Layers
    End Function

    ''' <summary>
    ''' The editor button clears the filter, so the next import takes every layer that is on and not
    ''' frozen.
    ''' </summary>
    Private Sub ChpFiltre_EditorButtonClick(sender As Object, e As EditorButtonEventArgs) _
        Handles ChpFiltre.EditorButtonClick
        ChpFiltre.Text = ""
    End Sub

    ''' <summary>
    ''' Shows each alias entry with the colour bitmap for its ColorIndex. Any error is ignored, so
    ''' that entry simply has no image.
    ''' </summary>
    Private Sub CbAliasName_InitializeDataItem(sender As Object, e As InitializeDataItemEventArgs) _
        Handles CbAliasName.InitializeDataItem

        Try
            Dim aliasdatarow As DsAcCadNorm.CadNorm_AliasRow
            aliasdatarow = CType(CType(e.ValueListItem.ListObject, DataRowView).Row, DsAcCadNorm.CadNorm_AliasRow)
            e.ValueListItem.Appearance.Image = CsAcColor.GetColorBitmap(aliasdatarow.ColorIndex)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Fonctions Privates "

    ''' <summary>
    ''' Replaces the local LyIsol data with the given set. Clear before Merge stops the rows from
    ''' being appended to old ones. The LED is red while loading and turns lime again in Finally.
    ''' After an error the function returns False, the default value.
    ''' </summary>
    Private Function LoadDatas(DataSet As DsAcLyIsol) As Boolean
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Listes de LayerIsol..."
        StatusBar.Refresh()
        Try
            Ds_AcLyIsol.Clear()
            Ds_AcLyIsol.Merge(DataSet)
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des Listes de LayerIsol !." & vbCrLf & ex.Message, "LoadDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels("Status").Text = ""
        End Try
    End Function

    ''' <summary>
    ''' Same load pattern as LoadDatas, but for the CadNorm data set used by the alias lists.
    ''' </summary>
    Private Function LoadCadNormDatas(DataSet As DsAcCadNorm) As Boolean
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Listes Database de CadNorm..."
        StatusBar.Refresh()
        Try
            Ds_CadNorm.Clear()
            Ds_CadNorm.Merge(DataSet)
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des Listes Database de CadNorm !." & vbCrLf & ex.Message, "LoadDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels("Status").Text = ""
        End Try
    End Function

    ''' <summary>
    ''' Sends pending LyIsol changes to DataUpdated handlers and accepts them locally only when no
    ''' handler reports an error. That way a failed save keeps the changes pending so it can be
    ''' retried. It returns True and clears DataChanged on success.
    ''' </summary>
    Private Function UpdateDatas() As Boolean
        Dim ArgEnd As New UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)

        ' EndEdit commits edits still held in the binding sources, because otherwise HasChanges
        ' and GetChanges would miss them.
        BdsGroupIsol.EndEdit()
        BdsLayerIsol.EndEdit()

        Try
            With StatusBar
                .Panels("Updated").Text = String.Empty
                .Panels("Deleted").Text = String.Empty
                .Panels("Added").Text = String.Empty
                .Panels("Status").Text = "Veuillez patienter, Enregistrements des Listes de LayerIsol..."
                With .Panels("ProgressBar").ProgressBarInfo
                    .Value = 0
                    .Minimum = 0
                    .Maximum = 100
                End With
            End With
            StatusBar.Refresh()
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
            If Ds_AcLyIsol.HasChanges Then
                ' GetChanges holds the added, modified and deleted rows, not only the deletions.
                Dim DataSetDeleted As DsAcLyIsol = CType(Ds_AcLyIsol.GetChanges, DsAcLyIsol)
                If DataSetDeleted IsNot Nothing Then
                    ' HasErrors reflects row errors already set on the changed rows. The handlers
                    ' are not called in that case.
                    If DataSetDeleted.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerIsol !.", "UpdateDbDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ArgEnd.UpdateError = True
                    Else
                        ArgEnd.DataSetChange = DataSetDeleted
                        ArgEnd.DataSet = Ds_AcLyIsol
                        RaiseEvent DataUpdated(Me, ArgEnd)
                        ' A handler signals failure by setting UpdateError on the shared argument.
                        If Not ArgEnd.UpdateError Then
                            StatusBar.Panels("Status").Text = "Listes LayerIsol enregistrée(s)..."
                            Ds_AcLyIsol.AcceptChanges()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerIsol !." & vbCrLf & ex.Message,
                            "UpdateDbDatas",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            ArgEnd.UpdateError = True
        End Try

        ' When there were no changes, this still takes the success path and shows the counters as
        ' they were constructed, which are zero.
        If ArgEnd.UpdateError Then
            StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Listes de LayerIsol !."
        Else
            With StatusBar
                .Panels("Updated").Text = ArgEnd.DatasModified.ToString
                .Panels("Deleted").Text = ArgEnd.DatasDeleted.ToString
                .Panels("Added").Text = ArgEnd.DatasAdded.ToString
            End With
            UpdateDatas = True
            DataChanged = False
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
        End If
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Refresh()
    End Function

    ''' <summary>
    ''' Saves the given set as XML through the save dialog. It starts in the folder of the last
    ''' saved file, or in Documents when none is stored, and creates that folder if it is missing.
    ''' After a successful write it stores the full file path for next time.
    ''' </summary>
    Private Sub SaveXmlDataAs(DataSet As DsAcLyIsol)
        Try

            Dim FilterFileType As String = "Data Layers converter file (*.ily)|*.ily|All files (*.*)|*.*"
            Dim PathReg As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSLAYERISOL", "PathDataSaveXmlFile", String.Empty, False)

            If PathReg = String.Empty Then PathReg = Environment.GetFolderPath(Environment.SpecialFolder.Personal) Else PathReg = Path.GetDirectoryName(PathReg)
            If Not Directory.Exists(PathReg) Then Directory.CreateDirectory(PathReg)

            With SaveFileDialog
                .InitialDirectory = PathReg
                .Filter = FilterFileType
                If .ShowDialog = DialogResult.OK Then
                    DataSet.WriteXml(.FileName)
                    CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSLAYERISOL", "PathDataSaveXmlFile", .FileName, False)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des données !.", "SaveXmlDataAs", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the whole LyIsol set to m_DataXmlFile, with the progress bar stepping from 0 to 2.
    ''' Changes are accepted and DataChanged is cleared only after the write succeeds. The status
    ''' text that was showing before is restored at the end.
    ''' </summary>
    Private Function UpdateXmlDatas() As Boolean

        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Dim CurStatus As String = StatusBar.Panels("Status").Text()
        StatusBar.Panels("Status").Text = "Veuillez patienter, Enregistrements des Groupes..."
        With StatusBar.Panels("ProgressBar").ProgressBarInfo
            .Value = 0
            .Minimum = 0
            .Maximum = 2
        End With
        ' Termine l'edition dans les grilles
        GridGroupe.UpdateData()
        ' UpdateData commits in-cell edits from both grids into the data set, so the file includes
        ' values still being typed.
        GridLayers.UpdateData()

        Try
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 1
            StatusBar.Refresh()
            Ds_AcLyIsol.WriteXml(m_DataXmlFile)
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 2
            StatusBar.Refresh()
            Ds_AcLyIsol.AcceptChanges()
            DataChanged = False
            UpdateXmlDatas = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Panels("Status").Text = CurStatus
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
    End Function

    ''' <summary>
    ''' Shows an XML open dialog and returns the chosen path, or an empty string when cancelled. It
    ''' starts in FindFile's folder when that exists, otherwise in the stored import folder, and
    ''' otherwise in Documents.
    ''' </summary>
    Private Function OpenFileDialogue(Optional FindFile As String = "") As String
        Dim SelectFile As String = String.Empty
        ' Récupére le dernier path connu
        Dim PathReg As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER,
                                                    "SSLAYERISOL",
                                                    "ImporteFolderPath",
                                                    Environment.GetFolderPath(Environment.SpecialFolder.Personal),
                                                    False)
        Dim CheckFolder As Boolean
        Dim InitPath As String
        ' A FindFile without a folder part gives an empty directory name, so Directory.Exists is
        ' False and the stored folder is used instead.
        If FindFile <> String.Empty Then CheckFolder = Directory.Exists(Path.GetDirectoryName(FindFile))
        If CheckFolder Then InitPath = Path.GetDirectoryName(FindFile) Else InitPath = If(Directory.Exists(PathReg), PathReg, Environment.GetFolderPath(Environment.SpecialFolder.Personal))

        ' Recherche un Document
        Dim MyDiag As New OpenFileDialog
        Dim FilterFileType As String = "xml files (*.xml)|*.xml|All files (*.*)|*.*"
        With MyDiag
            .InitialDirectory = InitPath
            .Filter = FilterFileType
            .FilterIndex = 1
            .RestoreDirectory = True
            If .ShowDialog() = DialogResult.OK Then
                SelectFile = .FileName
                ' Only the folder is stored, so the next dialog opens there whatever file was
                ' picked.
                CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSLAYERISOL", "ImporteFolderPath", Path.GetDirectoryName(.FileName), False)
            End If
        End With

        Return SelectFile
    End Function

    ''' <summary>
    ''' After a drop-down closes, calls Update on the combo that raised the event, found by name. A
    ''' combo with any other name is ignored.
    ''' </summary>
    Private Sub Cb_AfterCloseUp(sender As Object, e As EventArgs) _
        Handles CbLayers.AfterCloseUp,
                CbAliasName.AfterCloseUp,
                CbItemUse.AfterCloseUp,
                CbAliasGroupe.AfterCloseUp

        Select Case CType(sender, Infragistics.Win.UltraWinEditors.UltraComboEditor).Name
            Case "CbLayers" : CbLayers.Update()
            Case "CbAliasName" : CbAliasName.Update()
            Case "CbItemUse" : CbItemUse.Update()
            Case "CbAliasGroupe" : CbAliasGroupe.Update()
        End Select
    End Sub

#End Region


End Class
