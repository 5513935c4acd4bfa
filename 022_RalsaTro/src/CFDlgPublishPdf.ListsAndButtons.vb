' Fills the layout list and the folder-type combo, and moves values between the dialog's fields,
' its list cells and its member state. InitList loads the two XML configs into grids, fills the
' combo, then fills LwLayouts. List and combo events keep the file-name field, folder cell, OK
' button and header count in step with the selected and checked items. GetValues, run by OK and
' the path handlers, reads the fields back, has MajList write cell edits into m_LayoutsColl and
' records the checked layout keys. Option Compare Text makes = and <> on strings, and Select Case
' on button names, ignore case.
Option Compare Text

Imports System.Collections.Generic
Imports System.Drawing.Color
Imports System.IO
Imports System.Windows.Forms

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.Misc

Imports MelviBex.CsApparence
Imports SSAwInfragisticsShared.CsApparence
Imports System.Data
Imports System.Linq
Imports System.Runtime.InteropServices.Marshal
Imports Infragistics
Imports System.ComponentModel


Partial Public Class CFDlgPublishPdf
    Inherits System.Windows.Forms.Form

    ' *******************************************************************
    ' *******************************************************************
    ' Déclaration des variables


    ' InitList
    Private Function InitList() As Boolean
        ' InitList returns True only when every step below completes; any exception is shown in a
        ' message box and the function ends with its default value False.
        Try
            ' Path a reconstituer
            Dim PathDatas As String = CsFileAndFolder.GetPathDatas(True)
            Dim pdftypepath As String = CsFileAndFolder.GetFileNameData(TypePlotList.FilterKeyTypes)

            ChpPathDatas.Text = PathDatas

            ' Lecture de la config des types de dossiers
            m_FolderTypesDataTable = m_FolderTypes.ReadXmlPlotFolderTypes()
            ' The grid is bound through the binding source rather than to the table itself, and
            ' SetListFolderTypes must come after the table is read because it walks
            ' m_FolderTypesDataTable.Rows.
            BdsFolderTypes.DataSource = m_FolderTypesDataTable
            GridFolderTypes.DataSource = BdsFolderTypes
            SetListFolderTypes()

            'Lecture de la liste de décodage des clés/filtres
            m_FilterKeyTypesDataTable = m_FilterKeyTypes.ReadXmlPlotFilterKeyTypes()
            BdsFilterKeyTypes.DataSource = m_FilterKeyTypesDataTable
            GridFilterKeyTypes.DataSource = BdsFilterKeyTypes

            ' Initialisation de la liste
            ' Configurer la liste des layouts
            LwLayouts.ViewSettingsList.ImageSize = Size.Empty
            LwLayouts.ViewSettingsDetails.ImageSize = Size.Empty

            ' Outside AutoCAD the list gets four fixed layouts with fixed names. From AutoCAD it
            ' is built from m_LayoutsColl, each item keyed by its layout name as MajList reads it.
            If Not m_FromAutocad Then
                LwLayouts.Items.Clear()
                With LwLayouts.Items.Add("A3 PPE", "A3 PPE")
                    .SubItems("FileName").Value = "Types 8-9.pdf"
                    .SubItems("TypeFolderName").Value = "PDF"
                End With

                With LwLayouts.Items.Add("A1 SERRU", "A1 SERRU")
                    .SubItems("FileName").Value = "Types 8-9.pdf"
                    .SubItems("TypeFolderName").Value = "Serrurerie"
                End With

                With LwLayouts.Items.Add("A3 PE", "A3 PE")
                    .SubItems("FileName").Value = "Types 8-9.pdf"
                    .SubItems("TypeFolderName").Value = "PDF"
                End With

                With LwLayouts.Items.Add("A3", "A3")
                    .SubItems("FileName").Value = "Types 8-9.pdf"
                    .SubItems("TypeFolderName").Value = "PDF"
                End With

                ' This branch checks and selects only the first fixed layout, whereas the AutoCAD
                ' branch checks every item.
                LwLayouts.SelectedItems.Add(LwLayouts.Items.Item(0))
                LwLayouts.Items.Item(0).CheckState = CheckState.Checked
                LwLayouts.Items.Item(0).Activate()
                LwLayouts.Select()
            Else
                LwLayouts.Items.Clear()
                For Each coll As PublishLayoutItem In m_LayoutsColl
                    ' Key and text are both the layout name: MajList and SetIncludeLayoutName look
                    ' the entry up by Key and build or strip the " - name" suffix from Text, so
                    ' the two must stay equal.
                    With LwLayouts.Items.Add(coll.LayoutName, coll.LayoutName)
                        If m_IncludeLayoutName Then
                            .SubItems("FileName").Value = coll.FileName & " - " & coll.LayoutName & ".pdf"
                        Else
                            .SubItems("FileName").Value = coll.FileName & ".pdf"
                        End If
                        .SubItems("TypeFolderName").Value = coll.TypeFolderName
                    End With
                Next
                ' Every layout starts checked, so if OK is pressed with no change MajList removes
                ' nothing from m_LayoutsColl.
                CheckAlls()
                ' With an empty m_LayoutsColl, Items(0) throws; the Catch below reports it and
                ' InitList returns False.
                LwLayouts.Items(0).Activate()
                LwLayouts.SelectedItems.Add(LwLayouts.Items(0))
                LwLayouts.Select()
            End If

            InitList = True

        Catch ex As System.Exception
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation des listes !." & vbCrLf & ex.Message,
                            "InitList", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    ' CheckAlls
    Private Sub CheckAlls()
        ' Checks every item in the list; GetValues later turns the checked items into
        ' m_SelectedLayouts.
        For i As Integer = 0 To LwLayouts.Items.Count - 1
            Dim itm As UltraListViewItem = LwLayouts.Items(i)
            itm.CheckState = CheckState.Checked
        Next
    End Sub

    ' MajList
    Private Sub MajList()
        ' Pour chaque layout
        For i As Integer = 0 To LwLayouts.Items.Count - 1
            Dim itm As UltraListViewItem = LwLayouts.Items(i)
            ' Removal from m_LayoutsColl is lasting: if the item is checked again later, the Else
            ' branch finds no entry, skips it, and its cell edits are not stored.
            If itm.CheckState = CheckState.Unchecked Then
                ' A layout removed by an earlier call is no longer in the collection.
                If m_LayoutsColl.ExistLayoutName(itm.Key) Then CType(m_LayoutsColl, System.Collections.IList).Remove(m_LayoutsColl.Key(itm.Key))
            Else
                ' List items are matched to collection entries by their layout name (the item's
                ' key), so the entries removed above shift nothing. Key returns Nothing for a name
                ' the collection lacks, and such items are skipped.
                Dim layoutItem As PublishLayoutItem = m_LayoutsColl.Key(itm.Key)
                If layoutItem IsNot Nothing Then
                    ' The folder cell holds the folder type key that CbSubDirEq_SelectionChanged
                    ' writes, so that key is what reaches the collection.
                    layoutItem.TypeFolderName = CStr(itm.SubItems("TypeFolderName").Value)
                    ' The cell shows the base name with the ".pdf" and, with the option on, the
                    ' layout suffix that InitList and SetIncludeLayoutName add. Both are taken off,
                    ' so FileName keeps the base name that those two build the cell from.
                    Dim fileName As String = CStr(itm.SubItems("FileName").Value)
                    If fileName.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase) Then fileName = fileName.Substring(0, fileName.Length - 4)
                    ' Worked example with the option on and layout "A3": the cell "Plan - A3.pdf"
                    ' becomes "Plan - A3" after the line above, then loses 2 + 3 = 5 characters to
                    ' leave "Plan". If the user typed a name without that suffix, only ".pdf" is
                    ' taken off.
                    If m_IncludeLayoutName AndAlso fileName.EndsWith(" - " & itm.Text) Then fileName = fileName.Substring(0, fileName.Length - itm.Text.Length - 3)
                    layoutItem.FileName = fileName
                End If
            End If
        Next
    End Sub

    ' SetIncludeLayoutName
    Private Sub SetIncludeLayoutName()
        ' Mettre à jour le nom de fichier
        ' Pour chaque layout
        Dim enumi As Infragistics.Win.UltraWinListView.UltraListViewItemsCollection.UltraListViewItemEnumerator = LwLayouts.Items.GetEnumerator
        ' Walks the items with the list's own enumerator, rewriting each FileName cell from the
        ' collection's stored base name.
        While enumi.MoveNext
            Dim itm As UltraListViewItem = enumi.Current
            ' The base name comes from the collection and not from the cell, so toggling the
            ' option never stacks suffixes. With FileName "Plan" and layout "A3" the cell becomes
            ' "Plan - A3.pdf", or "Plan.pdf" without the layout name. An item whose layout is no
            ' longer in the collection (unchecked, then removed by MajList) keeps its name.
            If Not m_LayoutsColl.ExistLayoutName(itm.Key) Then Continue While
            Dim fileName As String = m_LayoutsColl.Key(itm.Key).FileName
            If m_IncludeLayoutName Then
                itm.SubItems("FileName").Value = fileName & " - " & itm.Text & ".pdf"
            Else
                itm.SubItems("FileName").Value = fileName & ".pdf"
            End If
        End While
        ' These steps require at least one item: Items.Item(0) on an empty list throws and nothing
        ' in this method catches it. The first item is forced checked, selected and active.
        LwLayouts.SelectedItems.Add(LwLayouts.Items.Item(0))
        LwLayouts.Items.Item(0).CheckState = CheckState.Checked
        LwLayouts.Items.Item(0).Activate()
        LwLayouts.Select()
        ' The name field is refreshed from item 0, whichever items were selected before.
        ChpPlotFileName.Text = LwLayouts.Items.Item(0).SubItems("FileName").Text
    End Sub

    ' SetListFolderTypes
    Private Sub SetListFolderTypes()
        'Renseignement des catégories d'éqipement (pour la config )
        With CbSubDirEq
            ' Each combo entry carries the PlotFolderType key as its DataValue and shows the
            ' description text.
            .Items.Clear()
            For Each dr As DataRow In m_FolderTypesDataTable.Rows
                .Items.Add(dr.Item("PlotFolderType"), CStr(dr.Item("PlotFolderTypeDescription")))
            Next
            ' The stored index is applied first; a non-empty m_PathEquipement that equals an
            ' entry's key, compared without case, overrides it, and with several equal keys the
            ' last one wins because the loop never exits early.
            .SelectedIndex = m_IndexListOfEq
            If m_PathEquipement <> String.Empty Then
                For i As Integer = 0 To CbSubDirEq.Items.Count - 1
                    Dim m_item As ValueListItem = CbSubDirEq.Items(i)
                    If m_item.DataValue.ToString = m_PathEquipement Then
                        .SelectedIndex = i
                    End If
                Next
            End If
        End With
    End Sub

    ' GetValues
    Private Sub GetValues()
        m_IndexListOfEq = CbSubDirEq.SelectedIndex
        ' SelectedItem is Nothing when the combo has no selection, so this line requires a
        ' selected folder type.
        m_PathToPrintPdf = CbSubDirEq.SelectedItem.DataValue.ToString
        m_PdfFileName = ChpPlotFileName.Text
        m_IncludeLayoutName = CkIncludeLayoutName.Checked
        ' Both root fields are passed through AddDirSep and written back before being copied, so
        ' each field and its member hold the same string.
        ChpRootPathNas.Text = MelviBex.CsFileFolder.AddDirSep(ChpRootPathNas.Text)
        ChpRootPathServer.Text = MelviBex.CsFileFolder.AddDirSep(ChpRootPathServer.Text)
        m_RootPathNasClient = ChpRootPathNas.Text
        m_RootPathServerClient = ChpRootPathServer.Text

        ' Update de la table 
        ' Pour chaque layout
        MajList()

        ' MajList must run first so cell edits and removals reach m_LayoutsColl; the list is
        ' cleared before refilling because GetValues is called from several handlers, and it
        ' collects the keys of checked items, not selected ones.
        Dim col As UltraListViewCheckedItemsCollection = LwLayouts.CheckedItems
        m_SelectedLayouts.Clear()
        For Each itm As UltraListViewItem In col
            m_SelectedLayouts.Add(itm.Key)
        Next
    End Sub

    ' SubsRootPaths
    Private Sub SubsRootPaths()
        ' Works on the m_RootPath members, not on the text fields, so it uses whatever GetValues
        ' or other code last stored there.
        Dim rootServerClient As String = ChpRootServerClient.Text
        Dim rootNasClient As String = ChpRootNasClient.Text
        Dim ipServerClient As String = ChpIpServerClient.Text
        Dim ipNasClient As String = ChpIpNasClient.Text

        ' Remplacer le root par l'IP
        If rootServerClient <> String.Empty Then m_RootPathServerClient = m_RootPathServerClient.Replace(rootServerClient, ipServerClient)
        ' Every occurrence of the root text is replaced, for example root "P:" with "\\srv" turns
        ' "P:\Plans\" into "\\srv\Plans\"; an empty root is skipped because String.Replace throws
        ' ArgumentException on an empty old value.
        If rootNasClient <> String.Empty Then m_RootPathNasClient = m_RootPathNasClient.Replace(rootNasClient, ipNasClient)

        ChpRootPathNas.Text = MelviBex.CsFileFolder.AddDirSep(m_RootPathNasClient)
        ChpRootPathServer.Text = MelviBex.CsFileFolder.AddDirSep(m_RootPathServerClient)
    End Sub

    ' SetRegValues
    Private Sub SetRegValues()
        ' Each path is written under the Users hive only if that folder exists right now; a
        ' missing folder leaves the earlier registry value as it was.
        If Directory.Exists(m_RootPathServerClient) Then
            MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Users, "PCTPUBLISHPDF", "RootPathServerClient", m_RootPathServerClient, False)
        End If

        If Directory.Exists(m_RootPathNasClient) Then
            MelviBex.CsRegistre.SetRegSZ(MelviBex.RegRootKey.Users, "PCTPUBLISHPDF", "RootPathNasClient", m_RootPathNasClient, False)
        End If
    End Sub

    ' SetListEquipement
    Private Sub SetListEquipement()

        ' Repeats the key search of SetListFolderTypes on the combo as it stands, without
        ' refilling it; an empty m_PathEquipement leaves the selection alone.
        If m_PathEquipement = String.Empty Then
            Return
        End If


        For i As Integer = 0 To CbSubDirEq.Items.Count - 1
            Dim m_item As ValueListItem = CbSubDirEq.Items(i)
            If m_item.DataValue.ToString = m_PathEquipement Then
                CbSubDirEq.SelectedIndex = i
            End If

        Next


    End Sub

    ' *******************************************************************
    ' *******************************************************************
    ' Cancel
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Closes without calling GetValues or SetRegValues.
        Me.Close()
    End Sub

    ' BtnOk_Click
    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' SetRegValues runs before GetValues, so it saves the root paths as the members held them
        ' before this click; GetValues then reads the fields, updates m_LayoutsColl and records
        ' the checked layouts.
        SetRegValues()
        GetValues()
        Me.Close()
    End Sub

    ' *******************************************************************
    ' Clicks des boutons chemins
    Private Sub BtnDirClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles BtnCiblePathData.Click, BtnSourcePathDrawings.Click
        ' One handler serves both path buttons, told apart by control name; each case picks the
        ' dialog text, starts from the matching member path and focuses the matching field. Any
        ' other name keeps an empty text and the application path.
        Dim btn As UltraButton = CType(sender, UltraButton)
        Dim IsOk As Boolean
        Dim NewPath As String = String.Empty
        Dim DefaultSelectedPath As String = MelviBex.CsFileFolder.GetAppPath
        Dim Desc As String = ""

        Select Case btn.Name
            Case "BtnSourcePathDrawings"
                Desc = "Recherche le Dossier source des dessins"
                DefaultSelectedPath = m_RootPathServerClient
                ChpRootPathServer.Select()
            Case "BtnCiblePathData"
                Desc = "Recherche le dossiers cible des datas"
                DefaultSelectedPath = m_RootPathNasClient
                ChpRootPathNas.Select()
        End Select

        NewPath = MelviBex.CsFileFolder.FindPath(IsOk, Desc, DefaultSelectedPath)

        ' When IsOk comes back False, the returned path goes into the field of the clicked button
        ' and GetValues copies it into the members; SetEnabled runs in either case.
        If Not IsOk Then
            Select Case btn.Name
                Case "BtnSourcePathDrawings"
                    ChpRootPathServer.Text = NewPath
                Case "BtnCiblePathData"
                    ChpRootPathNas.Text = NewPath
            End Select
            GetValues()
            SetSubStringValues()
        End If
        SetEnabled()
    End Sub

    ' *******************************************************************
    ' Sélection du nom de plan
    Private Sub BtnFindDwgFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFindDwgFile.Click
        Dim btn As UltraButton = CType(sender, UltraButton)
        Dim filter As String
        Dim fileDialog As New OpenFileDialog

        ' Filter entries come in description|pattern pairs and FilterIndex is 1-based, so the .dwg
        ' filter is shown first.
        filter = "dwg files (*.dwg)|*.dwg|All files (*.*)|*.*"

        With fileDialog
            .Filter = filter
            .FilterIndex = 1
            .RestoreDirectory = True
            If .ShowDialog = DialogResult.OK Then
                ' Only an OK result stores the drawing path and refreshes the derived values; a
                ' cancelled dialog changes nothing.
                m_FulldwgFileName = .FileName
                GetValues()
                SetSubStringValues()
            End If
        End With
    End Sub

    ' *******************************************************************
    ' Clicks ONGLET
    ' BtnAppliquer_Click
    Private Sub BtnAppliquer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAppliquer.Click
        ' The first tab is shown and DoEvents lets it update before the work runs; SubsRootPaths
        ' rewrites the root paths first, so SetSubStringValues and SetRegValues act on the
        ' substituted paths.
        TabMain.Tabs.Item(0).Selected = True
        Application.DoEvents()
        SubsRootPaths()
        SetSubStringValues()
        SetEnabled()
        SetRegValues()
    End Sub

    ' BtnApplyValues_Click handles BtnApplyValues.Click
    Private Sub BtnApplyValues_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnApplyValues.Click
        ' Same steps as BtnAppliquer_Click without the root-to-IP substitution.
        TabMain.Tabs.Item(0).Selected = True
        Application.DoEvents()
        SetSubStringValues()
        SetEnabled()
        SetRegValues()
    End Sub

    ' BtnDefaultValues_Click handles BtnDefaultValues.Click
    Private Sub BtnDefaultValues_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDefaultValues.Click
        ' Resets through SetValues(True), then recomputes the derived values and control states.
        SetValues(True)
        SetSubStringValues()
        SetEnabled()
    End Sub

    ' Validations des jeux de paramètres par défaut
    Private Sub BtnCheckSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCheckSource.Click
        ' Runs SetValues(False) and refreshes control states; BtnCheckCible_Click does exactly the
        ' same.
        SetValues(False)
        SetEnabled()
    End Sub

    ' Validations des jeux de paramètres par défaut
    Private Sub BtnCheckCible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCheckCible.Click
        SetValues(False)
        SetEnabled()
    End Sub

    '****************************************************************
    ' OnglET LIST LAYOUTS
    ' Modif du Root Path Source
    Private Sub ChpSourcePathDrawings_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpRootPathServer.Validated
        ' Nothing runs until m_FormLoaded is set, so a validation before loading finishes does not
        ' reach GetValues, which needs a combo selection and the filled list.
        If m_FormLoaded Then
            GetValues()
            SetSubStringValues()
        End If
    End Sub

    ' Modif du Root Path Cible
    Private Sub ChpCiblePathData_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpRootPathNas.Validated
        If m_FormLoaded Then
            GetValues()
            SetSubStringValues()
        End If
    End Sub

    ' ChpPlotFileName_Validated
    Private Sub ChpPlotFileName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpPlotFileName.Validated
        ' The typed name goes only into the first selected item's cell; m_LayoutsColl changes
        ' later, when MajList reads that cell.
        Dim fileName As String = ChpPlotFileName.Text
        If fileName = String.Empty OrElse LwLayouts.SelectedItems.Count = 0 Then
            Return
        End If
        ' EndsWith is case-sensitive whatever Option Compare says, so the case is ignored
        ' explicitly and "plan.PDF" keeps a single extension.
        If Not fileName.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase) Then
            ' For example "Plan" becomes "Plan.pdf", while "Plan.PDF" is kept as typed.
            fileName = fileName & ".pdf"
        End If
        ' An empty field, or no selected layout, leaves the layout's file name unchanged.
        LwLayouts.SelectedItems(0).SubItems("FileName").Value = fileName
    End Sub

    Private Sub CkIncludeLayoutName_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CkIncludeLayoutName.CheckedChanged
        ' Changes made while the form is still loading are ignored, so the cells are rebuilt only
        ' once the list is filled.
        If Not m_FormLoaded Then
            Exit Sub
        End If
        ' The member is set before SetIncludeLayoutName, which reads it to choose the suffix.
        m_IncludeLayoutName = CkIncludeLayoutName.Checked
        SetIncludeLayoutName()
    End Sub

    ' SetListLayouts
    Private Sub SetListLayouts()
        ' Adds one item per name in Layouts, keyed and labelled by that name, without clearing the
        ' list or setting the FileName and TypeFolderName cells.
        For Each lay As String In Layouts
            With Me.LwLayouts
                Dim Item As UltraListViewItem
                Item = .Items.Add(lay, lay)
            End With
        Next
    End Sub

    ' ListLayouts_ItemSelectionChanged
    Private Sub ListLayouts_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) _
        Handles LwLayouts.ItemSelectionChanged
        ' The first selected item's cells fill the file-name field and the combo text.
        If e.SelectedItems.Count > 0 Then
            Dim itm As Infragistics.Win.UltraWinListView.UltraListViewItem = e.SelectedItems(0)
            ChpPlotFileName.Text = itm.SubItems("FileName").Text
            CbSubDirEq.Text = itm.SubItems("TypeFolderName").Text
        End If

        ' OK is enabled only while at least one item is selected.
        BtnOk.Enabled = (LwLayouts.SelectedItems.Count > 0)
        LwLayouts.MainColumn.Text = "Présentation (" & LwLayouts.SelectedItems.Count.ToString & ")"
        ' This second assignment replaces the first, so the header shows the checked count.
        LwLayouts.MainColumn.Text = "Présentation (" & LwLayouts.CheckedItems.Count.ToString & ")"
    End Sub

    ' ListLayouts_ItemCheckStateChanged
    Private Sub ListLayouts_ItemCheckStateChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemCheckStateChangedEventArgs) _
                                  Handles LwLayouts.ItemCheckStateChanged
        ' Checking an item adds it to the selection and unchecking removes it, so the selection
        ' follows the check marks; OK and the header then follow the same counts.
        If e.Item.CheckState = CheckState.Checked Then
            LwLayouts.SelectedItems.Add(e.Item)
        Else
            LwLayouts.SelectedItems.Remove(e.Item)
        End If
        BtnOk.Enabled = (LwLayouts.SelectedItems.Count > 0)
        LwLayouts.MainColumn.Text = "Liste des présentations (" & LwLayouts.SelectedItems.Count.ToString & ")"
        ' As in the selection handler, the checked count is what remains, under this handler's own
        ' header text.
        LwLayouts.MainColumn.Text = "Liste des présentations (" & LwLayouts.CheckedItems.Count.ToString & ")"
    End Sub

    ' ListLayouts_ItemDoubleClick
    Private Sub ListLayouts_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) _
                                  Handles LwLayouts.ItemDoubleClick
        ' Double-clicking an item toggles its check mark.
        If e.Item.CheckState = CheckState.Checked Then
            e.Item.CheckState = CheckState.Unchecked
        Else
            e.Item.CheckState = CheckState.Checked
        End If
    End Sub

    '****************************************************************
    ' OnglET LIST LAYOUTS
    Private Sub CbSubDirEq_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CbSubDirEq.SelectionChanged
        ' Runs only after loading and with a combo entry chosen; the derived values are recomputed
        ' first, and Refresh redraws the list after the cell change.
        If m_FormLoaded And CbSubDirEq.SelectedIndex <> -1 Then
            SetSubStringValues()
            ' Only a selected layout takes the folder type; with none selected (every layout
            ' unchecked) nothing is stored. The item stores the folder type key (DataValue), not
            ' the description shown in the combo.
            If LwLayouts.SelectedItems.Count > 0 Then
                Dim itm As Infragistics.Win.UltraWinListView.UltraListViewItem = LwLayouts.SelectedItems(0)
                itm.SubItems("TypeFolderName").Value = CbSubDirEq.SelectedItem.DataValue
            End If
            LwLayouts.Refresh()
        End If
    End Sub

    '****************************************************************
    ' OnglET Config Pdf
    Private Sub GridFilterKeyTypes_Error(ByVal sender As Object,
                                         ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) _
                                         Handles GridFilterKeyTypes.Error, GridFolderTypes.Error

        ' Is this a Data Error or a Mask Error?
        If e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Data Then

            ' One handler serves both grids. A data error is logged to the console field by field,
            ' then the grid's standard dialog is cancelled and replaced by a message box owned by
            ' this form.
            Console.WriteLine("Data Error: Error text = " & e.DataErrorInfo.ErrorText)

            If e.DataErrorInfo.Exception Is Nothing Then
                Console.WriteLine("Data Error: No Exception.")
            Else
                Console.WriteLine("Data Error: Exception type = " &
                                  e.DataErrorInfo.Exception.GetType.Name)
            End If

            If e.DataErrorInfo.Cell Is Nothing Then
                Console.WriteLine("DataError: No cell.")
            Else
                Console.WriteLine("DataError: Cell's column key = " &
                                  e.DataErrorInfo.Cell.Column.Key)
            End If

            If e.DataErrorInfo.Row Is Nothing Then
                Console.WriteLine("DataError: No row.")
            Else
                Console.WriteLine("DataError: Index of the row involved = " &
                                  e.DataErrorInfo.Row.Index)
            End If

            Select Case e.DataErrorInfo.Source
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.CellUpdate
                    If e.DataErrorInfo.InvalidValue Is Nothing Then
                        Console.WriteLine("Cell updating.")
                    Else
                        Console.WriteLine("Cell updating with invalid value of " &
                                          e.DataErrorInfo.InvalidValue.ToString)
                    End If

                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowAdd
                    Console.WriteLine("Row adding.")

                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowDelete
                    Console.WriteLine("Row deleting.")

                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowUpdate
                    Console.WriteLine("Row updating.")

                Case Infragistics.Win.UltraWinGrid.DataErrorSource.Unspecified
                    Console.WriteLine("Unknown.")
            End Select

            ' Rather than relying on the standard cell edit
            ' error displayed by the control, this sample will 
            ' handle the actual displaying of the error on a per-row basis.
            ' Therefore, we'll first cancel the standard error dialog.
            e.Cancel = True

            ' Now, display our own custom message to the user.
            Dim theText As String
            ' {0} is CrLf used twice, leaving a blank line between the prompt and the grid's error
            ' text.
            theText = String.Format("Entrez une valeur valide pour cette cellule !.{0}{0}" + _
                                    "Détail Erreur Data : {1}", ControlChars.CrLf, e.ErrorText)

            MessageBox.Show(Me, theText, "Entrée non valide", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Mask Then

            ' A mask error is only logged and its beep suppressed; e.Cancel is not set in this
            ' branch.
            Console.WriteLine("Mask Error: Invalid text = " &
                              e.MaskErrorInfo.InvalidText)
            Console.WriteLine("Mask Error: Character position = " &
                              e.MaskErrorInfo.StartPos)

            ' Cancel the editor control's standard beep.
            e.MaskErrorInfo.CancelBeep = True

        Else

            ' Not a data or mask error? Let's log the error's
            ' message and suppress the standard dialog.
            e.Cancel = True
            ' Any other error type is cancelled and only logged to the console.
            Console.WriteLine("Unknown error occured with the error " _
                              & "message of: " & e.ErrorText)

        End If
    End Sub

    ' GridFilterKeyTypes_InitializeLayout
    Private Sub GridFilterKeyTypes_InitializeLayout(sender As System.Object,
                                                    e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
                                                    Handles GridFilterKeyTypes.InitializeLayout
        Dim band As UltraGridBand = e.Layout.Bands(0)
        Try
            ' Band 0 is configured first, then the layout-wide settings; an exception in any of
            ' these steps is shown in a message box instead of leaving the event.
            GridFilterKeyTypesBand_0(e.Layout.Bands(0))

            'Texte au dessus de la grille 
            GridFilterKeyTypes.Text = "Liste des Clés / Filtres des dossiers de destination"
            e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True

            'Dimensionnement automatique des colonnes
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
            ' With ScrollToFill and ExtendLastColumn, the last column widens to fill the grid's
            ' width.
            e.Layout.AutoFitStyle =
                Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            ' SingleBand displays only the top band of the bound data.
            e.Layout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand

            With e.Layout.CaptionAppearance
                ' The caption gets a vertical gradient between two shades of green.
                .BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
                .BackColor2 = System.Drawing.Color.FromArgb(128, 255, 128)
                .BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
            End With

            ' Set grid appearance
            SSAwInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message,
                            "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '****************************************************************

End Class
