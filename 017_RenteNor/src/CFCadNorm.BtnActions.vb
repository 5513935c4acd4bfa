' Runs the buttons of a form that keeps two parallel sets of alias and group data: one for the
' drawing (Dwg controls, Ds_DwgCadNorm) and one for the database (Db controls, Ds_DbCadNorm).
' Shared click handlers pick an action from the clicked button's Name, then refresh, edit,
' find/replace, cancel or apply that side. Edits set DataDwgChanged or DataDbChanged. Apply
' commits pending grid edits into the drawing dataset and raises Appliquer. It saves the drawing
' data and clears DataDwgChanged only when m_MajLayerSucess is True after that event. Group
' creation and editing go through a modal CFCadNormDlg, whose trimmed fields pass through the
' shared m_New* fields before being written to a group row. Option Compare Text makes every string
' comparison here case-insensitive, including the button-name dispatch and group-name matches.
Option Compare Text

Imports System.ComponentModel


Imports MelviBex.CArraysStr
Imports MelviBex.CArraysVar
Imports MelviBex.ArrayFunctions

Imports TelreNex
Imports TelreNex.DsAcCadNorm

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinListView

Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form


#Region "BtnAction Boutons OK, Cancel, Apply, Actualise"


    ''' <summary>
    ''' One handler serves seven buttons and chooses the action from the button's Name. The CType
    ''' cast throws if the sender is not an UltraButton.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnAnnuler.Click, _
                BtnOk.Click, _
                BtnAppliquer.Click, _
                BtnActualiseDwg.Click, _
                BtnActualiseDb.Click, _
                BtnDwgUsePrefixe.Click, _
                BtnDbUsePrefixe.Click

        Select Case CType(sender, UltraButton).Name

            Case "BtnOk"
                'Si il y a eu Apply manuelement puis réouverture de la boite outil
                'et OK sans rien changer, alors la sauvegarde ne se fait pas,
                'il faut donc ici sauver à tout pris pour conserver le dessin à jour
                'à chaque reouverture de la boite outils
                If m_DataDwgChanged Then
                    ' The custom message replaces Apply's default prompt. The drawing step only
                    ' happens in the modes Apply handles.
                    Apply("Des modifications ont été apportés aux listes !." & vbCrLf & _
                          "Voulez-vous les appliquer au dessin ?.")
                End If

                DbDataModified()
                SetRegValues()

                ' The drawing grid's selection is read before Me.Close, while the form and its
                ' grid still exist.
                GetSelectedLayers(GridDwgAlias)

                Me.Close()

            Case "BtnAnnuler"
                Me.Close()

            Case "BtnAppliquer"
                ' Apply already runs UpdateDbDatas and SetRegValues before any prompt, so on this
                ' path both run twice.
                Apply()
                UpdateDbDatas()
                SetRegValues()

                ' The database flag is cleared here; the drawing flag is cleared inside Apply only
                ' when the drawing update succeeds.
                DataDbChanged = False

            Case "BtnActualiseDwg"
                ' True reloads the rows from the data source before they are re-initialised. False
                ' only re-initialises, re-sorts and recounts the rows already loaded.
                RefreshGridsDwg(True)

            Case "BtnActualiseDb"
                RefreshGridsDb(True)

            Case "BtnDbUsePrefixe"
                ' Copies the selected group's three prefixes into the database default-prefix
                ' fields. The Dwg button below does the same for the drawing side.
                ChpDbDefPrefixAlias.Text = ChpDbPrfGrpAlias.Text
                ChpDbDefPrefixLayer.Text = ChpDbPrfGrpLayer.Text
                ChpDbDefPrefixCadNorm.Text = ChpDbPrfGrpCadNorm.Text

            Case "BtnDwgUsePrefixe"
                ChpDwgDefPrefixAlias.Text = ChpDwgPrfGrpAlias.Text
                ChpDwgDefPrefixLayer.Text = ChpDwgPrfGrpLayer.Text
                ChpDwgDefPrefixCadNorm.Text = ChpDwgPrfGrpCadNorm.Text

        End Select

    End Sub

    '++++++++++++++++++++++++++++
    ' Applique au dessin
    '++++++++++++++++++++++++++++
    Private Sub Apply(Optional ByVal Msg As String = "")
        ' Holds only the added, modified or deleted rows of the drawing dataset. It stays Nothing
        ' when there are no pending changes.
        Dim DsChanged As DsAcCadNorm = Nothing

        ' An empty or omitted Msg falls back to the generic question.
        If Msg = String.Empty Then Msg = "Voulez-vous appliquer les modifications au dessin ?."

        StatusBar.Panels("Status").Text = "Applique les Valeurs..."
        StatusBar.Refresh()
        ' The database save and the registry write happen before any prompt. They run even if the
        ' user later answers No or the mode skips the drawing step.
        UpdateDbDatas()

        SetRegValues()

        'Sauvegarde des valeurs de la Db dans les variables de Regitre
        StatusBar.Panels("Status").Text = ""

        ' The drawing update below runs only in ShowBar mode. In any other mode, including
        ' ShowMenu, the method ends after the database and registry steps.
        Select Case m_FormShowMode
            Case MelviBex.frmShowMode.ShowMenu
                'Applique les modif sans demande si appellé par <Menu>



            Case MelviBex.frmShowMode.ShowBar

                If MessageBox.Show(Msg, _
                                   "Appliquer les modifications", _
                                   MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question, _
                                   MessageBoxDefaultButton.Button1 _
                                  ) = Windows.Forms.DialogResult.Yes Then

                    ' UpdateData pushes cell edits from the grids into their bound sources, and
                    ' EndEdit then commits each binding source's current row. Without both steps,
                    ' the row being edited would be missing from GetChanges.
                    LstDwgGroupe.UpdateData()
                    GridDwgAlias.UpdateData()
                    GridDwgGroupeToAlias.UpdateData()

                    BdsDwgAlias.EndEdit()
                    BdsDwgGroupe.EndEdit()
                    BdsDwgGroupeToAlias.EndEdit()

                    ' GetChanges returns Nothing when nothing changed. In that case answering Yes
                    ' produces no message and leaves DataDwgChanged as it was.
                    DsChanged = CType(Ds_DwgCadNorm.GetChanges, DsAcCadNorm)

                    'Verification si les données ont 1 ou + errors
                    If DsChanged IsNot Nothing Then

                        ' Any row error aborts before Appliquer is raised. DataDwgChanged stays
                        ' True, so OK will ask again later.
                        If DsChanged.HasErrors = True Then
                            MessageBox.Show("Erreur lors de l'enregistrement des données !.", _
                                            "UpdateDwgDatas <HasErrors> ", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error)
                            Return
                        End If

                        StatusBar.Panels("Status").Text = "Le Status des calques à changer..."

                        RaiseEvent Appliquer(Me, m_MajLayerSucess)

                        ' The drawing data are saved only if m_MajLayerSucess is True once the
                        ' event handlers return. On False, no message is shown and DataDwgChanged
                        ' keeps its value.
                        If m_MajLayerSucess = True Then
                            SaveXrecordDatas()
                            ' Resetting the flag stops a True from this call carrying over into
                            ' the next Apply.
                            m_MajLayerSucess = False
                            UpdateDwgDatas()
                            DataDwgChanged = False

                            MessageBox.Show("Mise à jour exécutée avec succès !.", _
                                            "Appliquer", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Information)
                        End If
                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the drawing colour lists, optionally reloads the grid rows, fires InitializeRow on
    ''' every row, re-applies the current sort and enables the drawing list. The label then shows
    ''' the row count; with 42 rows it ends with "(42)".
    ''' </summary>
    Private Sub RefreshGridsDwg(ByVal ReloadData As Boolean)

        StatusBar.Panels("Status").Text = "Actualise les listes d'Alias..."
        StatusBar.Refresh()

        ListDwgColor()
        ListDwgCeColor()

        If ReloadData = True Then
            ' Only a reload re-reads the rows from the data source. The InitializeRow refresh
            ' below always runs, so per-row initialisation is redone on both paths.
            GridDwgAlias.Rows.Refresh(RefreshRow.ReloadData)
        End If

        GridDwgAlias.Rows.Refresh(RefreshRow.FireInitializeRow)
        GridDwgAlias.UpdateData()

        ' Re-sorts the rows by the band's current sort columns after the refresh.
        GridDwgAlias.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
        GridDwgAlias.Refresh()

        EnabledDwgList()

        LblDwgListAlias.Text = "Liste des noms de Calques/Alias/CadNorm enregistrés dans le dessin (" & _
                                GridDwgAlias.Rows.Count.ToString & ")"

        StatusBar.Panels("Status").Text = ""

    End Sub

    ''' <summary>
    ''' Mirrors RefreshGridsDwg for the database grid, its colour lists and its label.
    ''' </summary>
    Private Sub RefreshGridsDb(ByVal ReloadData As Boolean)

        StatusBar.Panels("Status").Text = "Actualise les listes d'Alias..."
        StatusBar.Refresh()

        ListDbColor()
        ListDbCeColor()

        If ReloadData = True Then
            GridDbAlias.Rows.Refresh(RefreshRow.ReloadData)
        End If

        GridDbAlias.Rows.Refresh(RefreshRow.FireInitializeRow)
        GridDbAlias.UpdateData()

        GridDbAlias.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
        GridDbAlias.Refresh()

        EnabledDbList()

        LblDbListAlias.Text = "Liste des noms de Calques/Alias/CadNorm enregistrés dans la base de donnée (" & _
                                GridDbAlias.Rows.Count.ToString & ")"

        StatusBar.Panels("Status").Text = ""

    End Sub

#End Region


#Region "BtnDwgAction: AddNewAlias, UpdateAlias, DeleteAlias"


    ''' <summary>
    ''' One handler for the drawing-alias buttons, chosen by the button's Name. Every branch except
    ''' the add, delete and cancel ones sets DataDwgChanged or reports a count.
    ''' </summary>
    Private Sub BtnDwgAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnDwgAddNewAlias.Click, _
                BtnDwgUpdateAlias.Click, _
                BtnDwgDeleteAlias.Click, _
                BtnPurgeDwgAlias.Click, _
                BtnDwgCancelUpdate.Click, _
                BtnDwgFindReplace.Click, _
                BtnMergeDb.Click, _
                BtnSynchronise.Click

        Select Case CType(sender, UltraButton).Name

            Case "BtnDwgAddNewAlias"

                Try
                    ' Filters are cleared before the new row is added. An exception from either
                    ' call is shown in a message box instead of propagating.
                    ClearAllFilters(False)

                    BdsDwgAlias.AddNew()

                Catch Ex As Exception
                    MessageBox.Show("Erreur lors d'un nouvel enregistrement !." & _
                                    vbCrLf & Ex.Message, _
                                    "Nouvel enregistrement", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                End Try


            Case "BtnDwgUpdateAlias"

            Case "BtnDwgDeleteAlias"

                ' Deletion needs at least one selected row. Otherwise the user gets a warning and
                ' nothing changes.
                If GridDwgAlias.Selected.Rows.Count > 0 Then
                    GridDwgAlias.DeleteSelectedRows()
                Else
                    MessageBox.Show("Aucun Calque sélectionné dans la liste !.", _
                                    "Suppression de Calque", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Exclamation)
                End If

            Case "BtnPurgeDwgAlias"
                ' Starts at zero and reports whatever count the PurgeDwgAlias event leaves in it.
                ' The message box appears only for a positive count, but the status bar always
                ' shows the count, for example "0 Alias purgé(s)...".
                Dim NbAliasPurged As Integer
                RaiseEvent PurgeDwgAlias(sender, NbAliasPurged)
                If NbAliasPurged > 0 Then
                    MessageBox.Show(NbAliasPurged.ToString & " Alias purgé(s).", "Purge les Alias du dessin", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                StatusBar.Panels("Status").Text = NbAliasPurged.ToString & " Alias purgé(s)..."

            Case "BtnMergeDb"
                ' The merged rows are loaded into the grid with a full reload, and the drawing
                ' side is marked changed even if nothing was merged.
                MergeDbToDwg()
                RefreshGridsDwg(True)
                DataDwgChanged = True

            Case "BtnDwgFindReplace"
                ' FindReplaceDwgLayers returns the number of replacements. Only a positive count
                ' commits the grid, enables Cancel and marks the drawing changed.
                If FindReplaceDwgLayers(String.Empty) > 0 Then
                    GridDwgAlias.UpdateData()
                    BtnDwgCancelUpdate.Enabled = True

                    DataDwgChanged = True
                End If

            Case "BtnDwgCancelUpdate"
                ' Drops the edit in progress and the pending alias changes, then reloads the rows
                ' from the data source.
                BdsDwgAlias.CancelEdit()
                ' RejectChanges touches only the CadNorm_Alias table, so pending group changes in
                ' the drawing dataset survive a cancel.
                Ds_DwgCadNorm.CadNorm_Alias.RejectChanges()
                RefreshGridsDwg(True)
                BtnDwgCancelUpdate.Enabled = False

            Case "BtnSynchronise"
                If MessageBox.Show("Voulez-vous synchroniser les calques du dessin avec les Alias de CadNorm ?.", _
                                   "Synchronisation", _
                                   MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question, _
                                   MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                    Dim NbAliasAdded As Integer

                    StatusBar.Panels("Status").Text = " Actualise les listes..."
                    ' Both grids are refreshed without a reload before the sync, so it works on
                    ' the rows already in memory.
                    RefreshGridsDwg(False)
                    RefreshGridsDb(False)

                    StatusBar.Panels("Status").Text = " Veuillez patientez, synchronisation des calques avec CadNorm..."
                    StatusBar.Refresh()

                    ' Returns how many aliases the sync added. DataDwgChanged is set afterwards
                    ' even when that count is zero.
                    NbAliasAdded = SyncDbLayersCadNorm()

                    StatusBar.Panels("Status").Text = NbAliasAdded.ToString & " Alias additionné(s)..."
                    StatusBar.Refresh()

                    DataDwgChanged = True
                End If

        End Select

    End Sub

#End Region

#Region "BtnDbAction: AddNewAlias, UpdateAlias, DeleteAlias, FindReplace, Cancel"


    ''' <summary>
    ''' Mirrors the drawing-alias handler for the database grid. Update saves through UpdateDbDatas,
    ''' and find/replace and cancel act on Ds_DbCadNorm.
    ''' </summary>
    Private Sub BtnDbAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnDbAddNewAlias.Click, _
                BtnDbUpdateAlias.Click, _
                BtnDbDeleteAlias.Click, _
                BtnDbFindReplace.Click, _
                BtnDbCancelUpdate.Click

        Select Case CType(sender, UltraButton).Name


            Case "BtnDbAddNewAlias"

                Try
                    ClearAllFilters(False)

                    BdsDbAlias.AddNew()

                Catch Ex As Exception
                    MessageBox.Show("Erreur lors d'un nouvel enregistrement !." & _
                                    vbCrLf & Ex.Message, _
                                    "Nouvel enregistrement", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                End Try


            Case "BtnDbUpdateAlias"
                UpdateDbDatas()

            Case "BtnDbDeleteAlias"

                If GridDbAlias.Selected.Rows.Count > 0 Then
                    GridDbAlias.DeleteSelectedRows()
                Else
                    MessageBox.Show("Aucun Calque sélectionné dans la liste !.", _
                                    "Suppression de Calque", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Exclamation)
                End If

            Case "BtnDbFindReplace"
                If FindReplaceDbLayers(String.Empty) > 0 Then
                    GridDbAlias.UpdateData()
                    BtnDbCancelUpdate.Enabled = True

                    DataDbChanged = True
                End If

            Case "BtnDbCancelUpdate"

                BdsDbAlias.CancelEdit()
                ' As on the drawing side, only the alias table's pending changes are rejected;
                ' database group edits are kept.
                Ds_DbCadNorm.CadNorm_Alias.RejectChanges()
                RefreshGridsDb(True)
                BtnDbCancelUpdate.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' DataRowCollection.Contains searches by the table's primary key and throws
    ''' MissingPrimaryKeyException if the table has none. The match follows the DataTable's own case
    ''' rules, not Option Compare Text.
    ''' </summary>
    Private Function DwgAliasContains(ByVal AliasName As String) As Boolean
        Return Ds_DwgCadNorm.CadNorm_Alias.Rows.Contains(AliasName)
    End Function

#End Region


    ''' <summary>
    ''' Toggling the filter only re-initialises, re-sorts and recounts the database grid, without
    ''' reloading its rows.
    ''' </summary>
    Private Sub BtnFilterDbRows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilterDbRows.CheckedChanged
        RefreshGridsDb(False)
    End Sub

#Region "BtnDbGroupe Add/Update/Delete/Edit"


    ''' <summary>
    ''' Sends each database group button to its helper by Name. Update saves all database data, not
    ''' just the group.
    ''' </summary>
    Private Sub BtnDbGroupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnDbAddNewGroupe.Click, _
                BtnDbUpdateGroupe.Click, _
                BtnDbDeleteGroupe.Click, _
                BtnDbEditGroupe.Click, _
                BtnDbDuplicateGroupe.Click

        Select Case CType(sender, UltraButton).Name

            Case "BtnDbAddNewGroupe"
                AddNewDbGroupe()

            Case "BtnDbUpdateGroupe"
                UpdateDbDatas()

            Case "BtnDbDeleteGroupe"
                DeleteDbGroupe()

            Case "BtnDbEditGroupe"
                EditDbGroupe()

            Case "BtnDbDuplicateGroupe"
                DuplicateDbGroupe()

        End Select

    End Sub


#End Region

    ''' <summary>
    ''' Sends each drawing group button to its helper by Name.
    ''' </summary>
    Private Sub BtnDwgGroupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnDwgAddNewGroupe.Click, _
                BtnDwgUpdateGroupe.Click, _
                BtnDwgDeleteGroupe.Click, _
                BtnDwgEditGroupe.Click, _
                BtnDwgDuplicateGroupe.Click

        Select Case CType(sender, UltraButton).Name

            Case "BtnDwgAddNewGroupe"
                AddNewDwgGroupe()

            Case "BtnDwgUpdateGroupe"

            Case "BtnDwgDeleteGroupe"
                DeleteDwgGroupe()

            Case "BtnDwgEditGroupe"
                EditDwgGroupe()

            Case "BtnDwgDuplicateGroupe"
                DuplicateDwgGroupe()

        End Select

    End Sub

#Region "LblGroupes Events Actions"

    ''' <summary>
    ''' Clears the drawing grid's selection and re-sorts it only when the sender's Name matches one
    ''' of the two cases; any other name does nothing.
    ''' </summary>
    Private Sub LblGroupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles LblDwgListAlias.Click

        Select Case CType(sender, UltraButton).Name
            Case "LblGroupe"
                GridDwgAlias.Selected.Rows.Clear()

                GridDwgAlias.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
                Exit Sub

            Case "LblLayers"
                GridDwgAlias.Selected.Rows.Clear()

                GridDwgAlias.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Returns the name entered in the dialog, or String.Empty on Cancel. The row is added only
    ''' when no group with that name exists; either way the matching row in LstDbGroupe gets
    ''' selected. The results pass through the shared m_New* fields, which the other group dialogs
    ''' also overwrite.
    ''' </summary>
    Private Function AddNewDbGroupe() As String
        Dim DbGroupeRow As CadNorm_GroupeRow
        Dim CadNormDwgEdit As CFCadNormDlg = New CFCadNormDlg
        Dim RetGroupeName As String = String.Empty

        m_NewGroupeName = String.Empty
        m_NewPrefixLayer = String.Empty

        ' Pending group and group-alias edits are committed before the dialog opens, so the group
        ' table handed to the dialog is up to date.
        BdsDbGroupe.EndEdit()
        BdsDbGroupeToAlias.EndEdit()

        With CadNormDwgEdit

            .Text = " Nouveau Groupe"
            .DialogueMode = CdmDlgMode.NewGroupe

            ' The dialog opens with a suggested new group name and the database default prefixes.
            .GroupeName = GetDbNewGroupeName()
            .PrefixAlias = m_DefDbPreFixAlias
            .PrefixLayer = m_DefDbPreFixLayer
            .PrefixCadNorm = m_DefDbPreFixCadNorm

            .DataRowGroupe = Ds_DbCadNorm.CadNorm_Groupe
            .ShowDialog()


            Select Case .DialogResult

                Case Windows.Forms.DialogResult.OK
                    m_NewGroupeName = .ChpGroupeName.Text.Trim
                    m_NewGroupeDescription = .ChpDescription.Text.Trim
                    m_NewPrefixLayer = .ChpPrefixLayer.Text.Trim
                    m_NewPrefixAlias = .ChpPrefixAlias.Text.Trim
                    m_NewPrefixCadNorm = .ChpPrefixCadNorm.Text.Trim

                    ' The new row is added through the binding source's DataView and committed by
                    ' EndEdit. The new group's prefixes then become the database defaults shown on
                    ' the form.
                    If Not ExistDbGroupeName(m_NewGroupeName, True) Then
                        DbGroupeRow = CType(CType(BdsDbGroupe.List, DataView).AddNew.Row, TelreNex.DsAcCadNorm.CadNorm_GroupeRow)
                        DbGroupeRow.GroupeName = m_NewGroupeName
                        DbGroupeRow.Description = m_NewGroupeDescription
                        DbGroupeRow.PrefixeAlias = m_NewPrefixAlias
                        DbGroupeRow.PrefixeCadNorm = m_NewPrefixCadNorm
                        DbGroupeRow.PrefixeLayer = m_NewPrefixLayer
                        BdsDbGroupe.EndEdit()

                        LstDbGroupe.Text = m_NewGroupeName
                        ChpDbDefPrefixLayer.Text = m_NewPrefixLayer
                        ChpDbDefPrefixAlias.Text = m_NewPrefixAlias
                        ChpDbDefPrefixCadNorm.Text = m_NewPrefixCadNorm

                        DataDbChanged = True
                    End If

                    ' Selects every list row whose name equals the entered one, ignoring case.
                    ' This also runs when the group already existed, so that existing group ends
                    ' up selected.
                    For Each GroupeRow As UltraGridRow In LstDbGroupe.Rows
                        If GroupeRow.Cells("GroupeName").Text = m_NewGroupeName Then
                            GroupeRow.Selected = True
                        End If
                    Next
                    ' The entered name is returned even when no row was added because the group
                    ' already existed.
                    RetGroupeName = m_NewGroupeName


                Case Windows.Forms.DialogResult.Cancel

            End Select

            ' The dialog is disposed on both OK and Cancel once its values have been read.
            .Dispose()
        End With

        Return RetGroupeName

    End Function

    ''' <summary>
    ''' Same flow as AddNewDbGroupe for the drawing dataset and its default prefixes. It sets
    ''' DataDwgChanged when a group is added and returns nothing.
    ''' </summary>
    Private Sub AddNewDwgGroupe()
        Dim CadNormDwgEdit As CFCadNormDlg = New CFCadNormDlg

        m_NewGroupeName = String.Empty
        m_NewPrefixLayer = String.Empty

        With CadNormDwgEdit

            .Text = " Nouveau Groupe"
            .DialogueMode = CdmDlgMode.NewGroupe

            .GroupeName = GetDwgNewGroupeName()
            .PrefixAlias = m_DefDwgPreFixAlias
            .PrefixLayer = m_DefDwgPreFixLayer
            .PrefixCadNorm = m_DefDwgPreFixCadNorm

            .DataRowGroupe = Ds_DwgCadNorm.CadNorm_Groupe
            .ShowDialog()

            Select Case .DialogResult

                Case Windows.Forms.DialogResult.OK

                    m_NewGroupeName = .ChpGroupeName.Text.Trim
                    m_NewGroupeDescription = .ChpDescription.Text.Trim
                    m_NewPrefixLayer = .ChpPrefixLayer.Text.Trim
                    m_NewPrefixAlias = .ChpPrefixAlias.Text.Trim
                    m_NewPrefixCadNorm = .ChpPrefixCadNorm.Text.Trim


                    If Not ExistDwgGroupeName(m_NewGroupeName, True) Then
                        Dim DwgGroupeRow = CType(CType(BdsDwgGroupe.List, DataView).AddNew.Row, TelreNex.DsAcCadNorm.CadNorm_GroupeRow)

                        DwgGroupeRow.GroupeName = m_NewGroupeName
                        DwgGroupeRow.Description = m_NewGroupeDescription
                        DwgGroupeRow.PrefixeAlias = m_NewPrefixAlias
                        DwgGroupeRow.PrefixeCadNorm = m_NewPrefixCadNorm
                        DwgGroupeRow.PrefixeLayer = m_NewPrefixLayer

                        BdsDbGroupe.EndEdit()

                        LstDwgGroupe.Text = m_NewGroupeName
                        ChpDwgDefPrefixLayer.Text = m_NewPrefixLayer
                        ChpDwgDefPrefixAlias.Text = m_NewPrefixAlias
                        ChpDwgDefPrefixCadNorm.Text = m_NewPrefixCadNorm

                        ' Commits the new drawing group row before DataDwgChanged is set.
                        BdsDwgGroupe.EndEdit()
                        DataDwgChanged = True
                    End If

                    For Each GroupeRow As UltraGridRow In LstDwgGroupe.Rows
                        If GroupeRow.Cells("GroupeName").Text = m_NewGroupeName Then
                            GroupeRow.Selected = True
                        End If
                    Next

                Case Windows.Forms.DialogResult.Cancel

            End Select

            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Edits the current database group in the dialog. BdsDbGroupe must have a current row,
    ''' otherwise reading .Row throws. OK writes the trimmed fields back and marks the database
    ''' changed, even if nothing was altered.
    ''' </summary>
    Private Sub EditDbGroupe()
        Dim CadNormDwgEdit As CFCadNormDlg = New CFCadNormDlg
        Dim DbGroupeRow As CadNorm_GroupeRow
        Dim TmpDwgGroupeName As String

        m_NewGroupeName = String.Empty
        m_NewPrefixLayer = String.Empty

        BdsDbGroupe.EndEdit()

        With CadNormDwgEdit

            ' The original name is kept so a rename can be detected after the dialog closes.
            DbGroupeRow = CType(CType(BdsDbGroupe.Current, System.Data.DataRowView).Row, TelreNex.DsAcCadNorm.CadNorm_GroupeRow)
            TmpDwgGroupeName = DbGroupeRow.GroupeName

            .Text = " Modifie le Groupe"
            .DialogueMode = CdmDlgMode.EditGroupe
            .GroupeName = DbGroupeRow.GroupeName
            .PrefixAlias = DbGroupeRow.PrefixeAlias
            .PrefixLayer = DbGroupeRow.PrefixeLayer
            .PrefixCadNorm = DbGroupeRow.PrefixeCadNorm
            .Description = DbGroupeRow.Description

            .DataRowGroupe = DbGroupeRow.Table
            .ShowDialog()

            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK

                    m_NewGroupeName = .ChpGroupeName.Text.Trim
                    m_NewGroupeDescription = .ChpDescription.Text.Trim
                    m_NewPrefixLayer = .ChpPrefixLayer.Text.Trim
                    m_NewPrefixAlias = .ChpPrefixAlias.Text.Trim
                    m_NewPrefixCadNorm = .ChpPrefixCadNorm.Text.Trim


                    ' A rename happens only when the name differs and is not already taken. Under
                    ' Option Compare Text a case-only change ("abc" to "ABC") counts as equal and
                    ' is not applied. A taken name is silently ignored while the other fields are
                    ' still saved.
                    If (m_NewGroupeName <> TmpDwgGroupeName) AndAlso Not ExistDbGroupeName(m_NewGroupeName, True) Then
                        DbGroupeRow.GroupeName = m_NewGroupeName
                    End If

                    DbGroupeRow.Description = m_NewGroupeDescription
                    DbGroupeRow.PrefixeAlias = m_NewPrefixAlias
                    DbGroupeRow.PrefixeCadNorm = m_NewPrefixCadNorm
                    DbGroupeRow.PrefixeLayer = m_NewPrefixLayer

                    BdsDbGroupe.EndEdit()

                    ' Shows the row's actual name, which is still the old one if the rename was
                    ' rejected.
                    LstDbGroupe.Text = DbGroupeRow.GroupeName
                    DataDbChanged = True

                Case Windows.Forms.DialogResult.Cancel

            End Select

            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Same flow as EditDbGroupe for the current drawing group, ending with DataDwgChanged set. It
    ''' needs a current row in BdsDwgGroupe.
    ''' </summary>
    Private Sub EditDwgGroupe()
        Dim CadNormDwgEdit As CFCadNormDlg = New CFCadNormDlg
        Dim DwgGroupeRow As CadNorm_GroupeRow
        Dim TmpDwgGroupeName As String

        m_NewGroupeName = String.Empty
        m_NewPrefixLayer = String.Empty

        BdsDwgGroupe.EndEdit()

        With CadNormDwgEdit

            DwgGroupeRow = CType(CType(BdsDwgGroupe.Current, System.Data.DataRowView).Row, TelreNex.DsAcCadNorm.CadNorm_GroupeRow)
            TmpDwgGroupeName = DwgGroupeRow.GroupeName

            .Text = " Modifie le Groupe"
            .DialogueMode = CdmDlgMode.EditGroupe
            .GroupeName = DwgGroupeRow.GroupeName
            .PrefixAlias = DwgGroupeRow.PrefixeAlias
            .PrefixLayer = DwgGroupeRow.PrefixeLayer
            .PrefixCadNorm = DwgGroupeRow.PrefixeCadNorm
            .Description = DwgGroupeRow.Description

            .DataRowGroupe = DwgGroupeRow.Table
            .ShowDialog()

            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK

                    m_NewGroupeName = .ChpGroupeName.Text.Trim
                    m_NewGroupeDescription = .ChpDescription.Text.Trim
                    m_NewPrefixLayer = .ChpPrefixLayer.Text.Trim
                    m_NewPrefixAlias = .ChpPrefixAlias.Text.Trim
                    m_NewPrefixCadNorm = .ChpPrefixCadNorm.Text.Trim


                    ' Same rename rule as on the database side: a different, unused name is
                    ' required, and letter case does not count as a difference.
                    If (m_NewGroupeName <> TmpDwgGroupeName) AndAlso Not ExistDwgGroupeName(m_NewGroupeName, True) Then
                        DwgGroupeRow.GroupeName = m_NewGroupeName
                    End If

                    DwgGroupeRow.Description = m_NewGroupeDescription
                    DwgGroupeRow.PrefixeAlias = m_NewPrefixAlias
                    DwgGroupeRow.PrefixeCadNorm = m_NewPrefixCadNorm
                    DwgGroupeRow.PrefixeLayer = m_NewPrefixLayer

                    BdsDwgGroupe.EndEdit()

                    LstDwgGroupe.Text = DwgGroupeRow.GroupeName
                    DataDwgChanged = True

                Case Windows.Forms.DialogResult.Cancel

            End Select

            .Dispose()
        End With

    End Sub

#End Region


End Class
