' Manages the symbol-file grid's context menu, the collapsible option panels, the floating-window
' option and the loading, checking and saving of the symbol data set Ds_Pinsert. Every
' context-menu item goes through one handler that reads the first selected grid row and then
' either acts on that file or reloads the list through DwgFilesList. The data side runs in a fixed
' order: LoadDatas merges incoming tables, CtrlDatas reformats paths and extensions and calls
' UpdateDatas after each group of passes, and UpdateDatas hands the changes to DataUpdated
' listeners before accepting them. The HKCU SSINSERT "ControleData" flag decides whether the slow
' check runs, and the status-bar panels report progress throughout.
Option Compare Text
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar
Imports MelviBex
Imports TelreNex

Partial Public Class CFInsertSym
    Inherits Form

#Region "MenuListFiles"
    ''' <summary>
    ''' Single handler for every grid context-menu item, dispatched on the item's Name. Folder, name
    ''' and full path come from the first selected row only, so with no selection they stay empty
    ''' strings and the rename and single-delete branches act on an empty path.
    ''' </summary>
    Private Sub CtxListFiles_Click(sender As Object, e As EventArgs) Handles CtxLstFilesActualise.Click, CtxLstFilesOpen.Click, CtxLstFilesInsert.Click, CtxRenommer.Click, CtxSupprimer.Click, CtxOptBlocDynamic.Click, CtxExplorerWindows.Click, CtxExplorerSELREVEL.Click, CtxReference.Click, CtxAllRef.Click, CtxNoRef.Click, CtxAsRef.Click, CtxFilterRef.Click, CtxOptInsert.Click
        Dim MenuItem As ToolStripMenuItem
        MenuItem = sender
        Dim FolderPath As String = String.Empty
        Dim FileName As String = String.Empty
        Dim FullFolderPath As String = String.Empty
        If GridFiles.Selected.Rows.Count > 0 Then
            Dim Row As UltraGridRow = GridFiles.Selected.Rows(0)
            FolderPath = Row.Cells("FolderPath").Value.ToString
            FileName = Row.Cells("DwgName").Value.ToString
            FullFolderPath = Row.Cells("FullFolderPath").Value.ToString
        End If
        Select Case MenuItem.Name
            ' Refreshing always goes back to the unfiltered list, whatever reference filter was
            ' active before.
            Case "CtxLstFilesActualise" : DwgFilesList(m_GetRef, False, FilterFile.AllRef)
            Case "CtxLstFilesOpen"
                ' Called with an empty button name, unlike the insert item, before the
                ' mode-specific step.
                Insert("")
                Select Case m_FormShowMode
                    Case frmShowMode.windows
                        If GridFiles.Rows.Count > 0 Then
                            Dim CollSelectedRows As SelectedRowsCollection
                            CollSelectedRows = GridFiles.Selected.Rows
                            If CollSelectedRows.Count > 0 Then
                                ' In Windows mode the selected drawing is started by its full
                                ' path, so the shell opens it with whatever program is associated
                                ' with the file type.
                                Process.Start(CollSelectedRows(0).Cells("FullFolderPath").Text)
                            End If
                        End If
                    Case frmShowMode.sscad
                        ' In the CAD host a floating window gets out of the way by hiding, while a
                        ' docked one hands focus back to the drawing through m_HandleDoc.
                        If m_ShowMode = ShowModes.Flottant Then
                            Me.Hide()
                        Else
                            SetFocus(m_HandleDoc)
                        End If
                End Select
            Case "CtxLstFilesInsert"
                Insert("BtnInsertSym")
                If m_ShowMode = ShowModes.Flottant Then
                    Me.Hide()
                Else
                    SetFocus(m_HandleDoc)
                End If
            Case "CtxOptInsert"
                Dim CollSelectedRows As SelectedRowsCollection = GridFiles.Selected.Rows
                ' Two or more selected rows open the multi-row options editor; one row, or none,
                ' opens the single-row one.
                If CollSelectedRows.Count > 1 Then
                    ModMultiOptInsListFile()
                Else
                    ModOptInsListFile()
                End If
            Case "CtxOptBlocDynamic"
                Select Case m_FormShowMode
                    Case frmShowMode.windows : MessageBox.Show("Non disponible en mode Windows", "Bloc Dynamique", MessageBoxButtons.OK)
                    Case frmShowMode.sscad : GetDynamicBlock()
                End Select
            Case "CtxReference" : OpenReferenceArticle(True)
            Case "CtxAllRef" : DwgFilesList(m_GetRef, False, FilterFile.AllRef)
            Case "CtxNoRef" : DwgFilesList(m_GetRef, False, FilterFile.NoRef)
            Case "CtxAsRef" : DwgFilesList(m_GetRef, False, FilterFile.AsRef)
            Case "CtxRenommer"
                Dim Dialogue As New CFDlgInsert
                With Dialogue
                    .Text = "Renommer un Symbole"
                    .ChpDialogue.Text = FileName
                    .BlockName = FileName
                    ' This folder string is concatenated straight onto the new name further down,
                    ' so it has to end with a directory separator.
                    .FileName = CsFileFolder.AddDirSep(IO.Path.GetDirectoryName(FullFolderPath))
                    .CurFolderPath = m_CurFolderPath
                    .Mode = CFDlgInsert.shMode.Rename
                    .ShowDialog()
                    If .DialogResult = DialogResult.OK Then
                        Dim ResultText As String = .ChpDialogue1.Text
                        If ResultText <> String.Empty Then
                            ' A name typed without the extension gets it added, for example
                            ' "Pompe2" becomes "Pompe2.dwg".
                            If Not ResultText.EndsWith(".dwg") Then ResultText &= ".dwg"
                            ' Under Option Compare Text this comparison ignores case, so a rename
                            ' that only changes letter case, such as "pompe.dwg" for "Pompe.dwg",
                            ' moves nothing.
                            If Not ResultText = FileName Then
                                Dim SourceFile As String = FullFolderPath
                                Dim DestFile As String = .FileName & ResultText
                                ' File.Move throws if DestFile already exists or the name is not
                                ' valid: a message is shown, and the list is refreshed only after a
                                ' successful move.
                                Try
                                    System.IO.File.Move(SourceFile, DestFile)
                                    DwgFilesList(m_GetRef, False, FilterFile.AllRef)
                                Catch Ex As Exception
                                    MessageBox.Show("Une Erreur c'est produite lors du renommage du symbole !.", "Renommer un Symbole", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            End If
                        End If
                    End If
                End With
                ' A form shown with ShowDialog is not disposed when it closes, so it is released
                ' here once its result has been read.
                Dialogue.Dispose()
            Case "CtxSupprimer"
                If GridFiles.Rows.Count > 0 Then
                    ' CollRowSel is a form field, so it keeps this selection after the handler
                    ' returns.
                    CollRowSel = GridFiles.Selected.Rows
                    If CollRowSel.Count > 1 Then
                        'Supprimer plusieurs Symboles
                        If MessageBox.Show("Voulez-vous vraiment Supprimer ces Symboles ?.", "Supression de Symboles", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                            Dim Row As UltraGridRow
                            ' Confirmation is asked once for the whole set; each file is deleted
                            ' on its own, and a failed delete shows its message and the loop goes
                            ' on with the next row.
                            For Each Row In CollRowSel
                                Try
                                    FullFolderPath = Row.Cells("FullFolderPath").Value.ToString
                                    System.IO.File.Delete(FullFolderPath)
                                Catch Ex As Exception
                                    MessageBox.Show("Une Erreur c'est produite lors de la supression de symboles !.", "Supression de symboles", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            Next
                        End If
                    Else
                        'Supprimer un seul Symbole
                        If System.IO.File.Exists(FullFolderPath) Then
                            If MessageBox.Show("Voulez-vous vraiment Supprimer ce Symbole ?.", "Supression de <" & FileName & ">", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                                Try
                                    System.IO.File.Delete(FullFolderPath)
                                Catch Ex As Exception
                                    MessageBox.Show("Une Erreur c'est produite lors de la supression d'un symbole !.", "Supression d'un symbole", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            End If
                        End If
                    End If
                    ' The list is reloaded after any delete attempt, even when the user answered
                    ' No or some deletes failed.
                    DwgFilesList(m_GetRef, False, FilterFile.AllRef)
                End If
            Case "CtxExplorerWindows"
                ' Explorer is started only when m_FilePath is an existing directory; otherwise the
                ' item does nothing.
                If System.IO.Directory.Exists(m_FilePath) Then Process.Start("Explorer.exe", m_FilePath)
                '  Ouverture du Window Explorer
            Case "CtxExplorerSELREVEL"
                If System.IO.Directory.Exists(m_FilePath) Then
                    ChpFiltre.Text = "*.dwg"
                    LstFolderPath.Text = m_FilePath
                    m_FileExplorerPath = m_FilePath
                    ' Moves to the second tab and points its folder list at the current symbol
                    ' folder with a *.dwg filter.
                    Tab.Tabs(1).Selected = True
                    ' Lets the tab switch and the new text boxes repaint before the registry write
                    ' and the folder listing, which can take a while.
                    Application.DoEvents()
                    SetRegValues()
                    SetListViewWithDetails(LstFolderPath.Text, False, True)
                End If
        End Select
    End Sub
#End Region

    Private Sub MenuItemSymbole(sender As Object, e As EventArgs)
        Dim Menu As ToolStripMenuItem
        Menu = sender
    End Sub

#Region "FenetreNavigateur"
    ''' <summary>
    ''' Works out how much height each option group gains when expanded: both are expanded and
    ''' measured, then collapsed and measured, and the differences are stored. For example 120
    ''' expanded and 25 collapsed gives a stored difference of 95. The handlers are attached only at
    ''' the end, so these measuring toggles do not resize the form.
    ''' </summary>
    Private Sub InitExpendedGroupe()
        ExpGrpOptFiltre.Expanded = True
        ExpGrpOptInsert.Expanded = True
        Dim OptFiltreCurHeight As Integer = ExpGrpOptFiltre.Height
        Dim OptInsertCurHeight As Integer = ExpGrpOptInsert.Height

        ExpGrpOptFiltre.Expanded = False
        ExpGrpOptInsert.Expanded = False
        Dim OptFiltreNewHeight As Integer = ExpGrpOptFiltre.Height
        Dim OptInsertNewHeight As Integer = ExpGrpOptInsert.Height

        HeightOptFilterDiff = OptFiltreCurHeight - OptFiltreNewHeight
        HeightOptInsertDiff = OptInsertCurHeight - OptInsertNewHeight
        ExpGrpOptFiltre.Expanded = False
        AddHandler ExpGrpOptFiltre.ExpandedStateChanged, AddressOf OnGroupBoxExpandedStateChanged
        AddHandler ExpGrpOptInsert.ExpandedStateChanged, AddressOf OnGroupBoxExpandedStateChanged
    End Sub
    ''' <summary>
    ''' Keeps the layout in step when an option group opens or closes: the form grows or shrinks by
    ''' that group's stored height difference.
    ''' </summary>
    Private Sub OnGroupBoxExpandedStateChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim CurGroupBox As UltraExpandableGroupBox = CType(sender, UltraExpandableGroupBox)
        If Not CurGroupBox Is Nothing Then
            ' Any group other than the insert options uses the filter group's difference.
            Dim ModifH As Integer = If(CurGroupBox Is ExpGrpOptInsert, HeightOptInsertDiff, HeightOptFilterDiff)
            If Not CurGroupBox.Expanded Then ModifH *= -1
            Me.Height += ModifH
            ' For a group above the grid, the grid moves down by ModifH and loses the same height,
            ' so its bottom edge does not move. Collapsing the filter group with a difference of
            ' 95 shrinks the form by 95, lifts the grid by 95 and makes it 95 taller.
            If CurGroupBox.Location.Y < GridFiles.Location.Y Then
                GridFiles.Location = New Point(GridFiles.Location.X, GridFiles.Location.Y + ModifH)
                GridFiles.Height -= ModifH
                ' Under Option Compare Text this name test ignores case. Only the filter group
                ' pushes the insert group as well.
                If CurGroupBox.Name = "ExpGrpOptFiltre" Then
                    ExpGrpOptInsert.Location = New Point(ExpGrpOptInsert.Location.X, ExpGrpOptInsert.Location.Y + ModifH)
                    ExpGrpOptInsert.Height -= ModifH
                End If
            End If
        End If
    End Sub
#End Region


#Region "Option Insertion"
    Private Sub StatusBar_ButtonClick(sender As Object, e As PanelEventArgs) Handles StatusBar.ButtonClick
        ' The checked state of the "Affichage" panel button is the floating-window choice.
        Dim ModeWin As Boolean = StatusBar.Panels("Affichage").Checked
        SetOptFloatWindow(ModeWin)
    End Sub
    ''' <summary>
    ''' Both branches set the panel caption and m_ShowMode, then write the enum's numeric value
    ''' under HKCU SSINSERT "OptFloatWindow", so the mode is kept across sessions.
    ''' </summary>
    Private Sub SetOptFloatWindow(FwState As Boolean)
        If FwState Then
            StatusBar.Panels("Affichage").Text = "Flottant"
            m_ShowMode = ShowModes.Flottant
            CsRegistre.SetRegDWORD(RegRootKey.HKCU, "SSINSERT", "OptFloatWindow", m_ShowMode, False)
        Else
            StatusBar.Panels("Affichage").Text = "Normal"
            m_ShowMode = ShowModes.Normal
            CsRegistre.SetRegDWORD(RegRootKey.HKCU, "SSINSERT", "OptFloatWindow", m_ShowMode, False)
        End If
    End Sub
#End Region

#Region "Gestion des Listes Symboles"
    ''' <summary>
    ''' Merges a data set into Ds_Pinsert and runs the data check. It returns True only when
    ''' everything succeeds; after an exception the function falls through with the default False.
    ''' The red status light turns back to lime in Finally in both cases.
    ''' </summary>
    Private Function LoadDatas(DataSet As DataSet) As Boolean
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        StatusBar.Panels("Status").Text = "Veuillez Patienter, chargement des listes..."
        StatusBar.Refresh()
        Try
            ' Binding is suspended and list-change events are off during the merge, so bound
            ' controls are not refreshed row by row.
            BdsMateriel.SuspendBinding()
            BdsMateriel.RaiseListChangedEvents = False
            Ds_Pinsert.Merge(DataSet)
            StatusBar.Panels("Status").Text = "Veuillez Patienter, contrôle les Datas..."
            StatusBar.Refresh()
            ' The flag is read with a default of True. The case check runs only when the flag is
            ' False, meaning the last full check finished; if it finds bad extensions it sets the
            ' flag back to True, so the CtrlDatas call just below does the full pass.
            If Not CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSINSERT", "ControleData", True) Then CtrlDatasRelationsCaseSensitive()
            CtrlDatas()
            BdsMateriel.ResumeBinding()
            BdsMateriel.RaiseListChangedEvents = True
            ' Mono's BindingSource drops the DataMember of a source whose parent list had no row when
            ' InitializeComponent wired it: wired again now that the rows are there.
            BdsMateriel.ResetBindings(False)
            BdsTypeSymbole.DataMember = "pIns_TypeToTypeSymbole"
            BdsTypeToOptions.DataMember = "pIns_TypeToOptions"
            BdsTypeSymboleToOptions.DataMember = "pIns_TypeSymboleToOptions"
            Return True
        Catch Ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & Ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels("Status").Text = ""
            StatusBar.Refresh()
        End Try
    End Function
    ''' <summary>
    ''' Commits pending edits and passes the changed rows to DataUpdated listeners for storage. It
    ''' returns True only when no error is flagged, including when there is nothing to save;
    ''' otherwise the result is the default False.
    ''' </summary>
    Private Function UpdateDatas() As Boolean
        Dim DatasChanges As DsPinsert
        Dim DEndEventArgs As New UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)
        Me.Update()
        ' Grid UpdateData and BindingSource EndEdit push any cell still being edited into its data
        ' row. Without them, HasChanges would miss the edit under way.
        LstMateriel.UpdateData()
        GridType.UpdateData()
        GridTypeSymbole.UpdateData()
        '  sauvegarde des enregistrements précédents..
        GridFiles.UpdateData()
        BdsMateriel.EndEdit()
        BdsType.EndEdit()
        BdsTypeSymbole.EndEdit()
        BdsListInsert.EndEdit()
        BdsMaterielToOptions.EndEdit()
        BdsTypeToOptions.EndEdit()
        BdsTypeSymboleToOptions.EndEdit()
        BdsListInsertToOptions.EndEdit()
        Try
            With StatusBar
                .Panels("Updated").Text = String.Empty
                .Panels("Deleted").Text = String.Empty
                .Panels("Added").Text = String.Empty
                .Panels("Status").Text = "Veuillez patienter, Enregistrements des listes Symboles..."
                ' The bar is reset to 0..100 here but is not advanced inside this method.
                With StatusBar.Panels("ProgressBar").ProgressBarInfo
                    .Value = 0
                    .Minimum = 0
                    .Maximum = 100
                End With
                .Refresh()
                StatusBar.Panels("BindingLed").Appearance.BackColor = System.Drawing.Color.Red
                If Ds_Pinsert.HasChanges() Then
                    ' GetChanges copies only the added, modified and deleted rows, so listeners
                    ' receive just what has to be stored.
                    DatasChanges = Ds_Pinsert.GetChanges
                    If Not DatasChanges Is Nothing Then
                        If DatasChanges.HasErrors Then
                            MessageBox.Show("Erreur lors de l'enregistrement des listes Symboles !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            DEndEventArgs.UpdateError = True
                        Else
                            DEndEventArgs.DataSetChange = DatasChanges
                            DEndEventArgs.DataSet = Ds_Pinsert
                            ' Listeners do the actual storing and can report failure through
                            ' UpdateError. AcceptChanges runs only when no failure was reported,
                            ' so rows that were not stored stay marked as changed for the next
                            ' save.
                            RaiseEvent DataUpdated(Me, DEndEventArgs)
                            If Not DEndEventArgs.UpdateError Then
                                StatusBar.Panels("Status").Text = "Listes Symboles enregistrée(s)..."
                                Ds_Pinsert.AcceptChanges()
                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des listes Symboles !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DEndEventArgs.UpdateError = True
            ' The event arguments are kept in m_UpdateDataEndEvent only when an exception was
            ' caught.
            m_UpdateDataEndEvent = DEndEventArgs
        End Try
        If DEndEventArgs.UpdateError Then
            StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des listes Symboles !."
        Else
            With StatusBar
                ' These counters come from DEndEventArgs as left by its constructor or by the
                ' DataUpdated listeners.
                .Panels("Updated").Text = DEndEventArgs.DatasModified.ToString
                .Panels("Deleted").Text = DEndEventArgs.DatasDeleted.ToString
                .Panels("Added").Text = DEndEventArgs.DatasAdded.ToString
                UpdateDatas = True
                DataChanged = False
                StatusBar.Panels("BindingLed").Appearance.BackColor = System.Drawing.Color.Lime
            End With
        End If
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Refresh()
    End Function
    ''' <summary>
    ''' Reformats folder paths and drawing-name extensions in four tables, saving after the second,
    ''' third and fourth passes. The work is done only when the "ControleData" flag is True; a
    ''' missing key counts as True, so a first run on a machine does the full check. The tab control
    ''' is disabled for the whole run.
    ''' </summary>
    Private Sub CtrlDatas()
        Dim ControleDatas As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSINSERT", "ControleData", True)
        Dim CountRow As Integer
        Tab.Enabled = False
        Try
            If ControleDatas Then
                '  Formattage des noms d'Articles et Dossiers de Symboles
                '  Liste des Matériel, mise a jour du dossier source
                CountRow = 0
                With StatusBar.Panels("ProgressBar").ProgressBarInfo
                    StatusBar.Panels("Status").Text = "Veuillez Patienter, contrôle la liste Matériel..."
                    .Value = 0
                    .Minimum = 0
                    .Maximum = Ds_Pinsert.pIns_Materiel.Rows.Count
                    StatusBar.Panels("BindingLed").Appearance.BackColor = System.Drawing.Color.Red
                    StatusBar.Refresh()
                    For Each DataRow As DsPinsert.pIns_MaterielRow In Ds_Pinsert.pIns_Materiel
                        ' Paths starting with ".." are left as they are in this table, in the
                        ' options table and in the references table, but not in the insert-options
                        ' pass.
                        If Not DataRow.FolderPath.StartsWith("..") Then
                            DataRow.FolderPath = CsFileFolder.FormatBiblioFolderPath(DataRow.FolderPath)
                        End If
                        CountRow += 1 : .Value = CountRow : StatusBar.Refresh()
                    Next
                End With
                '  Option Matériel, mise a jour du dossier source
                CountRow = 0
                With StatusBar.Panels("ProgressBar").ProgressBarInfo
                    StatusBar.Panels("Status").Text = "Veuillez Patienter, contrôle les options Matériel..."
                    .Value = 0
                    .Minimum = 0
                    .Maximum = Ds_Pinsert.pIns_Opt_Materiel.Rows.Count
                    StatusBar.Refresh()
                    For Each DataRow As DsPinsert.pIns_Opt_MaterielRow In Ds_Pinsert.pIns_Opt_Materiel
                        If Not DataRow.FolderPath.StartsWith("..") Then
                            DataRow.FolderPath = CsFileFolder.FormatBiblioFolderPath(DataRow.FolderPath)
                        End If
                        CountRow += 1 : .Value = CountRow : StatusBar.Refresh()
                    Next
                End With
                StatusBar.Panels("Status").Text = "Veuillez Patienter, sauvegarde les options Matériel..."
                StatusBar.Refresh()
                ' One save covers both the equipment and equipment-options passes.
                UpdateDatas()
                Dim CorrectedFilePath As String
                Dim FolderPathCountModify As Integer = 0
                '  Option d'Insertion
                CountRow = 0
                With StatusBar.Panels("ProgressBar").ProgressBarInfo
                    StatusBar.Panels("Status").Text = "Veuillez Patienter, contrôle les options d'insertion..."
                    .Value = 0
                    .Minimum = 0
                    .Maximum = Ds_Pinsert.pIns_Opt_ListInsert.Rows.Count
                    StatusBar.Panels("BindingLed").Appearance.BackColor = System.Drawing.Color.Red
                    StatusBar.Refresh()
                    For Each DataRow As DsPinsert.pIns_Opt_ListInsertRow In Ds_Pinsert.pIns_Opt_ListInsert
                        Try
                            CorrectedFilePath = CsFileFolder.FormatBiblioFolderPath(DataRow.FolderPath)
                            If Not DataRow.FolderPath.Equals(CorrectedFilePath) Then
                                ' The key lookup uses FolderPath and DwgName in that order. If the
                                ' reformatted path plus this name already exist as a row, this row
                                ' is a duplicate and is deleted instead of renamed. For example,
                                ' when the path formats to P and (P, "Vanne.dwg") already exists,
                                ' this row goes, and FolderPathCountModify counts it.
                                If Not Ds_Pinsert.pIns_Opt_ListInsert.Rows.Contains(New Object() {CorrectedFilePath, DataRow.DwgName}) Then
                                    DataRow.FolderPath = CorrectedFilePath
                                Else
                                    DataRow.Delete()
                                    FolderPathCountModify += 1
                                End If
                            End If
                            ' Reading fields of a row marked Deleted throws, so the remaining
                            ' steps are skipped for rows removed just above.
                            If Not DataRow.RowState = DataRowState.Deleted Then
                                GetFullFolderPath(DataRow.FolderPath)
                                ' String.Compare ignores Option Compare Text and is
                                ' case-sensitive, so "Vanne.DWG" becomes "Vanne.dwg"; any other
                                ' extension is only lowercased.
                                If String.Compare(System.IO.Path.GetExtension(DataRow.DwgName), ".dwg") <> 0 Then DataRow.DwgName = IO.Path.ChangeExtension(DataRow.DwgName, IO.Path.GetExtension(DataRow.DwgName).ToLower)
                            End If
                        Catch ex As ConstraintException
                            ' A key clash when the path is assigned is treated like a duplicate:
                            ' the row is deleted and counted.
                            DataRow.Delete()
                            FolderPathCountModify += 1
                        End Try
                        CountRow += 1 : .Value = CountRow : StatusBar.Refresh()
                    Next
                End With
                StatusBar.Panels("Status").Text = "Veuillez Patienter, sauvegarde les options d'insertion..."
                StatusBar.Refresh()
                UpdateDatas()
                '  Reference Article
                CountRow = 0
                With StatusBar.Panels("ProgressBar").ProgressBarInfo
                    StatusBar.Panels("Status").Text = "Veuillez Patienter, contrôle les références d'Articles..."
                    .Value = 0
                    .Minimum = 0
                    .Maximum = Ds_Pinsert.pIns_Reference_Article.Rows.Count
                    StatusBar.Panels("BindingLed").Appearance.BackColor = System.Drawing.Color.Red
                    StatusBar.Refresh()

                    For Each DataRow As DsPinsert.pIns_Reference_ArticleRow In Ds_Pinsert.pIns_Reference_Article
                        If Not DataRow.FolderPath.StartsWith("..") Then
                            DataRow.FolderPath = CsFileFolder.FormatBiblioFolderPath(DataRow.FolderPath)
                        End If
                        GetFullFolderPath(DataRow.FolderPath)
                        If String.Compare(System.IO.Path.GetExtension(DataRow.DwgName), ".dwg") <> 0 Then DataRow.DwgName = IO.Path.ChangeExtension(DataRow.DwgName, IO.Path.GetExtension(DataRow.DwgName).ToLower)
                        CountRow += 1 : .Value = CountRow : StatusBar.Refresh()
                    Next
                End With
                StatusBar.Panels("Status").Text = "Veuillez Patienter, sauvegarde les références d'Articles..."
                StatusBar.Refresh()
                UpdateDatas()
            End If
            ' Cleared only when the check ends without an exception. After a failure the flag
            ' stays True, and the full check runs again on the next load.
            CsRegistre.SetRegBOOL(RegRootKey.HKCU, "SSINSERT", "ControleData", False, False)
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors du contrôle des datas !.", "Contrôle Datas Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Tab.Enabled = True
        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
        StatusBar.Refresh()
    End Sub
    ''' <summary>
    ''' Counts insert-option and article-reference rows whose drawing extension is not exactly
    ''' ".dwg", case included. "Vanne.DWG" counts as one. When any are found, the user is told and
    ''' the flag is set so CtrlDatas corrects them. It returns whether errors were found, or False
    ''' after an exception.
    ''' </summary>
    Private Function CtrlDatasRelationsCaseSensitive() As Boolean
        Dim RowErrors As Integer = 0
        Try
            For Each Row As DsPinsert.pIns_Opt_ListInsertRow In Ds_Pinsert.pIns_Opt_ListInsert
                If String.Compare(System.IO.Path.GetExtension(Row.DwgName), ".dwg") <> 0 Then RowErrors += 1
            Next
            For Each Row As DsPinsert.pIns_Reference_ArticleRow In Ds_Pinsert.pIns_Reference_Article
                If String.Compare(System.IO.Path.GetExtension(Row.DwgName), ".dwg") <> 0 Then RowErrors += 1
            Next
            If RowErrors > 0 Then
                MessageBox.Show("Le contrôle des datas a trouver des incohérences dans les relations des options d'insertion" & vbCrLf & vbCrLf & "Le gestionnaire de Symboles va procéder aux corrections...", "Contrôle des datas", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CsRegistre.SetRegBOOL(RegRootKey.HKCU, "SSINSERT", "ControleData", True, False)
            End If
            Return (RowErrors > 0)
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors du contrôle des datas !.", "Contrôle Datas Relations CaseSensitive Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Lets the user run the check on demand. The flag is forced to True first, because CtrlDatas
    ''' does nothing while it is False.
    ''' </summary>
    Private Sub BtnCtrlDatas_Click(sender As Object, e As EventArgs) Handles BtnCtrlDatas.Click
        ' Processes pending window messages so the form is repainted before the modal message box
        ' appears.
        Application.DoEvents()
        If MessageBox.Show("Ce contrôle peut prendre quelques minutes selon le nombre de symboles enregistrés !.", "Contrôle les datas", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            '  ReInitialiser le registre du contrôle des datas à vrai
            CsRegistre.SetRegBOOL(RegRootKey.HKCU, "SSINSERT", "ControleData", True, False)
            CtrlDatas()
        End If
    End Sub
#End Region

End Class
