' Finds drawing files under chosen folders and matches them against the block names listed in the
' main list view. It then collects the block definitions those files contain into m_FindBlockColl
' and a search list view, maps each listed name to a found file or block, and finally calls
' CsBlocks to redefine each mapped block in the active drawing. The usual order is
' GetFilesAndFilesBlocks (which runs GetFiles, then GetFilesBlocks), then MapBlocks or
' MapFilesAndBlocks, then MajBlocks; BtnFlag and the search button text track which step is next.
' m_Item, DwgNameFind, m_FindError and m_FindStop are form fields shared between these steps.
' Option Compare Text makes the = and <> string tests in this file case-insensitive.
Option Compare Text

Imports System.IO
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinStatusBar
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports LorbeNia
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc

Partial Public Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a status line for the first selected row only while m_MajBlocks is set, which is when
    ''' the Status subitem holds a result written by MajBlocks.
    ''' </summary>
    Private Sub ListView_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LwMain.ItemSelectionChanged
        If m_MajBlocks = True Then
            If e.SelectedItems.Count > 0 Then
                Dim str As New Text.StringBuilder
                ' An empty Status means the row has not been processed yet.
                If e.SelectedItems(0).SubItems("Status").Text = String.Empty Then
                    str.Append("Status : ...")
                ElseIf e.SelectedItems(0).SubItems("Status").Text = "SelfReference" Then
                    str.Append(e.SelectedItems(0).SubItems("Status").Text & " : ")
                    str.Append("Le bloc " & e.SelectedItems(0).Text & " se réfère à lui-même.")
                Else
                    str.Append("bloc " & e.SelectedItems(0).Text & " : ")
                    str.Append(e.SelectedItems(0).SubItems("Status").Text)
                End If
                LblStatus.Text = str.ToString
            End If
        End If
    End Sub

    Private Function GetFilesAndFilesBlocks() As Boolean
        Me.StatusBar.Panels("Status").Text = "Parcours les dossiers et sous-dossiers de Recherche : Veuillez patienter..."
        Me.StatusBar.Refresh()
        ' Resets sorting to ascending on the main column and to the default on the other columns
        ' before new rows are added.
        LwSearchFilesAndBlocks.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
        For Each Colonne As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn In LwSearchFilesAndBlocks.SubItemColumns
            Colonne.Sorting = Infragistics.Win.UltraWinListView.Sorting.Default
        Next
        ' GetFiles only sets m_FindError when it catches an exception, so the flag must be cleared
        ' here first.
        m_FindError = False
        Dim FilesNames As List(Of String) = Me.GetFiles()
        ' After a failed file scan the button stays on the search step. Otherwise the next click
        ' maps the lists.
        If m_FindError = True Then
            BtnFlag = ButtonFlag.btFind
            BtnRechercher.Text = "Recherche"
        Else
            BtnRechercher.Text = "Mapper les listes"
            BtnFlag = ButtonFlag.btMap
        End If
        ' The block scan runs only when files were found and the option to search inside files is
        ' checked. The result is stored back into m_FindBlockColl, which GetFilesBlocks also reads
        ' as its starting collection.
        If FilesNames.Count > 0 And OptIncludeBlockInFile.Checked = True Then
            Dim SvText As String = BtnRechercher.Text
            ' The button reads as a stop command while GetFilesBlocks runs, and its previous text
            ' is restored afterwards.
            BtnRechercher.Text = "Stop la recherche"
            m_FindBlockColl = Me.GetFilesBlocks(FilesNames, True)
            BtnRechercher.Text = SvText
            BtnRechercher.Select()
            Me.StatusBar.Panels("Status").Text = FindBlockColl.Count.ToString + " Référence(s) trouvée(s)"
            Me.StatusBar.Refresh()
        End If
        ' GetFilesBlocks leaves BtnFlag on btFindStop, so the mapping step is set again here when
        ' there was no error.
        If m_FindError = False Then
            BtnRechercher.Text = "Mapper les listes"
            BtnFlag = ButtonFlag.btMap
        End If
    End Function

    ''' <summary>
    ''' Lists only the immediate subfolders of the search path, without recursion, and also shows
    ''' each one in LwSearchFolderPath.
    ''' </summary>
    Private Function GetPath() As List(Of String)
        Dim Pathlist As New List(Of String)
        Dim resultDirectories As String() = Directory.GetDirectories(Me.ChpPathBlockFiles.Text)
        Pathlist.AddRange(resultDirectories)
        For Each dir As String In resultDirectories
            LwSearchFolderPath.Items.Add(dir)
        Next dir
        LwSearchFolderPath.Refresh()
        Return Pathlist
    End Function

    ''' <summary>
    ''' Builds the list of .dwg paths to search and, when block names are loaded, marks which
    ''' main-list rows have a file with the same name. On an AutoCAD, IO or access exception it sets
    ''' m_FindError and returns the paths gathered so far. Other exception types are not caught
    ''' here.
    ''' </summary>
    Private Function GetFiles() As List(Of String)
        Dim FilesNamelist As New List(Of String)
        Try
            Dim SearchSearchFolder As New SearchFolderItem
            SearchSearchFolder.FolderName = ChpPathBlockFiles.Text
            SearchSearchFolder.IncludeSubFolder = OptIncludeSubFolder.Checked
            ' With the search-list option, the current folder goes to the front of the saved
            ' folder list and the saved folders are kept. Without it, the list is reduced to the
            ' current folder alone.
            If OptIncludeSearchList.Checked = True Then
                m_SearchFolderlist.Insert(0, SearchSearchFolder)
            Else
                m_SearchFolderlist.Clear()
                m_SearchFolderlist.Add(SearchSearchFolder)
            End If
            Dim resultFiles As String() = Nothing
            If m_SearchFolderlist.Count > 0 Then
                For Each Folder As SearchFolderItem In m_SearchFolderlist
                    ' IncludeSubFolder chooses between a recursive search and a top-level-only
                    ' search for each folder.
                    If Folder.IncludeSubFolder = True Then
                        Me.StatusBar.Panels("Status").Text = "Parcours les dossiers et sous-dossiers de Recherche : Veuillez patienter..."
                        resultFiles = Directory.GetFiles(Folder.FolderName, "*.dwg", SearchOption.AllDirectories)
                    Else
                        Me.StatusBar.Panels("Status").Text = "Parcours les dossiers de Recherche : Veuillez patienter..."
                        resultFiles = Directory.GetFiles(Folder.FolderName, "*.dwg", SearchOption.TopDirectoryOnly)
                    End If
                    For Each File As String In resultFiles
                        ' Skips paths already collected, so overlapping folders, such as a folder
                        ' and its parent searched recursively, add each file once.
                        If FilesNamelist.Contains(File) = False Then FilesNamelist.Add(File)
                    Next
                Next
            End If

            ' Optionally adds the .dwg files found directly in AppPath, with the same duplicate
            ' check.
            If OptIncludeAppPathFolder.Checked = True Then
                Me.StatusBar.Panels("Status").Text = "Parcours le dossier SELREVEL : Veuillez patienter..."
                Dim resultAppPathDirectories As String() = Directory.GetFiles(AppPath, "*.dwg", SearchOption.TopDirectoryOnly)
                If resultAppPathDirectories.Length > 0 Then
                    For Each File As String In resultAppPathDirectories
                        If FilesNamelist.Contains(File) = False Then FilesNamelist.Add(File)
                    Next
                End If
            End If

            If FilesNamelist.Count > 0 Then
                ' Assumes row i of LwMain matches m_ArrBlocks(i), so both lists must have the same
                ' order and at least as many rows as names.
                If m_ArrBlocks.Count > 0 Then
                    Dim FindFile As Integer = 0
                    Me.StatusBar.Panels("Status").Text = FilesNamelist.Count.ToString & " Ficher(s) trouvé(s)... Recherche les références de blocs"
                    For i As Integer = 0 To m_ArrBlocks.Count - 1
                        m_Item = LwMain.Items(i)
                        ' Image 0 marks the row as being processed. Images 1 and 2 then mark a
                        ' matching file or no matching file.
                        m_Item.Appearance.Image = CType(ImageList.Images(0), Bitmap)
                        ' DwgNameFind is the shared input of the EqualsT predicate and must be set
                        ' before Exists and Find are called. For example, the name "Porte" becomes
                        ' "Porte.dwg" and matches "...\PORTE.dwg" because the comparison is
                        ' case-insensitive.
                        DwgNameFind = CType(m_ArrBlocks(i), String) + ".dwg"
                        If FilesNamelist.Exists(AddressOf EqualsT) Then
                            ' Find returns the first matching path in search order, so if two
                            ' folders hold the same file name, the earlier one wins.
                            SetSubItem(FilesNamelist.Find(AddressOf EqualsT), CType(ImageList.Images(1), Bitmap))
                            FindFile += 1
                        Else
                            SetSubItem("", CType(ImageList.Images(2), Bitmap))
                        End If
                    Next
                    Me.StatusBar.Panels("Status").Text = FindFile.ToString + " Référence(s) trouvée(s)"
                Else
                    ' This message is shown when no block names are loaded, even though files were
                    ' found.
                    Me.StatusBar.Panels("Status").Text = "Aucun Ficher trouvé !."
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            m_FindError = True
        Catch ex As System.IO.IOException
            m_FindError = True
        Catch ex As System.UnauthorizedAccessException
            m_FindError = True
        End Try
        Return FilesNamelist
    End Function

    ''' <summary>
    ''' Runs in two passes over the same file list. The first pass registers each file as a
    ''' File-type entry. The second pass opens each file through CsBlocks.GetListBlocExt and
    ''' registers every block definition it contains that is not excluded. Starting from a non-empty
    ''' m_FindBlockColl makes results add up over repeated searches.
    ''' </summary>
    Private Function GetFilesBlocks(ByVal FilesName As List(Of String), ByVal IncludeBlockInFile As Boolean) As FindBlockCollection
        Dim FileBlockColl As FindBlockCollection
        If m_FindBlockColl.Count > 0 Then
            FileBlockColl = m_FindBlockColl
        Else
            FileBlockColl = New FindBlockCollection
        End If
        Me.StatusBar.Panels("Status").Text = "Constitue une liste de Fichiers blocs : Veuillez patienter..."
        Me.StatusBar.Refresh()
        If FilesName.Count > 0 Then
            With StatusBar.Panels("ProgressBar").ProgressBarInfo
                .Value = 0
                .Minimum = 0
                .Maximum = FilesName.Count
                StatusBar.Refresh()
            End With
            For i As Integer = 0 To FilesName.Count - 1
                Dim BlockItem As New FindBlockItem(FilesName(i))
                With BlockItem
                    ' The collection key is the file's base name plus ".File", for example
                    ' "Porte.File".
                    BlockItem.Key = Path.GetFileNameWithoutExtension(FilesName(i)) & "." & TypeBlock.File.ToString()
                    .DwgFileName = FilesName(i)
                    .DwgFileDate = File.GetLastWriteTime(FilesName(i))
                    .FindBlockName = String.Empty
                    .InternalBlockName = Path.GetFileNameWithoutExtension(FilesName(i))
                    .TypeBlock = TypeBlock.File
                End With
                Me.StatusBar.Panels("ProgressBar").ProgressBarInfo.Value += 1
                Me.StatusBar.Refresh()
                ' An existing key only has its date updated, and only when DateCompare returns a
                ' positive value. Otherwise the item is added.
                If FileBlockColl.Exist(BlockItem.Key) Then
                    If FileBlockColl.DateCompare(BlockItem) > 0 Then
                        FileBlockColl.MajDate(BlockItem)
                    End If
                Else
                    FileBlockColl.Add(BlockItem)
                End If
            Next
        End If
        ' Puts the button in stop mode for the long second pass.
        BtnFlag = ButtonFlag.btFindStop
        If FilesName.Count > 0 Then
            Me.StatusBar.Panels("Status").Text = "Recherche les blocs dans les fichiers : Veuillez patienter..."
            With StatusBar.Panels("ProgressBar").ProgressBarInfo
                .Value = 0
                .Minimum = 0
                .Maximum = FilesName.Count
                StatusBar.Refresh()
            End With
            For i As Integer = 0 To FilesName.Count - 1
                LblStatus.Text = FilesName(i).Replace(Me.ChpPathBlockFiles.Text, PREFIX_FOLDER_PATH)
                ' Shows a zero-based counter. With 5 files it goes from 0/4 to 4/4.
                Me.StatusBar.Panels("Added").Text = i.ToString & "/" & CStr(FilesName.Count - 1).ToString
                Me.LblStatus.Refresh()
                Dim BlockDefColl As BlockDefinitionColl = CsBlocks.GetListBlocExt(FilesName(i))
                If BlockDefColl.Count > 0 Then
                    For Each BlockDef As BlockDefinitionItem In BlockDefColl
                        ' Block names in Excludelist are never added to the collection or to the
                        ' search list.
                        If Not Excludelist.Contains(BlockDef.BlockName) Then
                            Dim BlockItem As New FindBlockItem(FilesName(i))
                            With BlockItem
                                .DwgFileName = FilesName(i)
                                .InternalBlockName = BlockDef.BlockName
                                If BlockDef.IsDynamic = True Then
                                    .TypeBlock = TypeBlock.DynamicBlock
                                Else
                                    .TypeBlock = TypeBlock.Block
                                End If
                                .DwgFileDate = File.GetLastWriteTime(FilesName(i))
                                ' Block keys also end in ".File", so a block whose name equals a
                                ' file's base name is treated by Exist as the same entry and only
                                ' gets a date update.
                                BlockItem.Key = BlockDef.BlockName & "." & TypeBlock.File.ToString()
                            End With
                            ' Unlike the first pass, this pass also updates the search list view.
                            ' New entries add a row, and entries with a changed date refresh the
                            ' existing row.
                            If FileBlockColl.Exist(BlockItem.Key) Then
                                If FileBlockColl.DateCompare(BlockItem) > 0 Then
                                    FileBlockColl.MajDate(BlockItem)
                                    MajLwSearchItem(BlockItem)
                                End If
                            Else
                                FileBlockColl.Add(BlockItem)
                                AddLwSearchItem(BlockItem)
                            End If
                        End If
                    Next
                End If
                Me.LblSearchFileBlocks.Text = "Liste de recherche (" + Me.LwSearchFilesAndBlocks.Items.Count.ToString + ")"
                Me.StatusBar.Panels("ProgressBar").ProgressBarInfo.Value += 1
                Me.StatusBar.Refresh()
                ' DoEvents lets the form handle clicks and repaint during the scan. The loop stops
                ' after the current file once m_FindStop is true, and the progress bar then stays
                ' below its maximum.
                Application.DoEvents()
                If m_FindStop = True Then Exit For
            Next
        End If
        ' m_FindStop is not reset here, so the message reflects whatever state it holds when the
        ' loop ends.
        If m_FindStop Then
            Me.StatusBar.Panels("Status").Text = "Recherche stoppée..."
        Else
            Me.StatusBar.Panels("Status").Text = "Recherche terminée..."
        End If
        Me.StatusBar.Refresh()
        Return FileBlockColl
    End Function

    ''' <summary>
    ''' Looks up each main-list row's text in m_FindBlockColl and copies the match's type, internal
    ''' name, file and date into the row. It returns the number of matches counted, which can be
    ''' more than the number of rows.
    ''' </summary>
    Private Function MapBlocks() As Integer
        Dim nBlocks As Integer
        Try
            If LwMain.Items.Count > 0 Then
                Me.StatusBar.Panels("Status").Text = LwMain.Items.Count.ToString & " Bloc(s) trouvé(s)... Recherche les références de blocs"
                ' With an empty collection, the rows are left untouched, the status keeps the
                ' searching message, and 0 is returned.
                If m_FindBlockColl.Count > 0 Then
                    For i As Integer = 0 To LwMain.Items.Count - 1
                        m_Item = LwMain.Items(i)
                        m_Item.Appearance.Image = CType(ImageList.Images(0), Bitmap)
                        Dim BlkName As String = m_Item.Text
                        ' When several entries match, each one overwrites the same subitems, so
                        ' the row shows the last match. With three matches, the row shows the
                        ' third and nBlocks grows by 3.
                        Dim BlockList As List(Of FindBlockItem) = m_FindBlockColl.FindBlockName(BlkName)
                        If BlockList.Count > 0 Then
                            For Each BlockFinditem As FindBlockItem In BlockList
                                With m_Item
                                    .Appearance.Image = CType(ImageList.Images(1), Bitmap)
                                    .SubItems("BlockType").Value = BlockFinditem.TypeBlock.ToString()
                                    .SubItems("FoundBlock").Value = BlockFinditem.InternalBlockName
                                    .SubItems("FoundFileBlock").Value = BlockFinditem.DwgFileName
                                    .SubItems("FileDate").Value = BlockFinditem.DwgFileDate
                                End With
                                nBlocks += 1
                            Next
                        Else
                            SetSubItem("", CType(ImageList.Images(2), Bitmap))
                        End If
                        LwMain.Refresh()
                    Next
                    Me.StatusBar.Panels("Status").Text = nBlocks.ToString & " Référence(s) trouvée(s)"
                End If
            Else
                Me.StatusBar.Panels("Status").Text = "Aucun Ficher trouvé !."
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            m_MapFileError = True
        End Try
        Return nBlocks
    End Function
    ''' <summary>
    ''' Like MapBlocks, but it takes names from m_ArrBlocks by index and counts only Block or
    ''' DynamicBlock matches. File-type entries are skipped.
    ''' </summary>
    Private Function MapFilesAndBlocks() As Integer
        Dim nBlocks As Integer
        Try
            If m_ArrBlocks.Count > 0 Then
                Me.StatusBar.Panels("Status").Text = m_FindBlockColl.Count.ToString & " Ficher(s) trouvé(s)... Recherche les références de blocs"
                If m_FindBlockColl.Count > 0 Then
                    For i As Integer = 0 To m_ArrBlocks.Count - 1
                        m_Item = LwMain.Items(i)
                        m_Item.Appearance.Image = CType(ImageList.Images(0), Bitmap)
                        Dim BlkName As String = CType(m_ArrBlocks(i), String)
                        Dim BlockList As List(Of FindBlockItem) = m_FindBlockColl.FindBlockName(BlkName)
                        If BlockList.Count > 0 Then
                            For Each BlockFinditem As FindBlockItem In BlockList
                                ' If every match for a name is a File entry, SetSubItem is never
                                ' called and the row keeps image 0 instead of the not-found image.
                                If BlockFinditem.TypeBlock = TypeBlock.Block Or BlockFinditem.TypeBlock = TypeBlock.DynamicBlock Then
                                    SetSubItem(BlockFinditem.InternalBlockName, CType(ImageList.Images(1), Bitmap))
                                    nBlocks += 1
                                End If
                            Next
                        Else
                            SetSubItem("", CType(ImageList.Images(2), Bitmap))
                        End If
                    Next
                    Me.StatusBar.Panels("Status").Text = nBlocks.ToString & " Référence(s) trouvée(s)"
                End If
            Else
                Me.StatusBar.Panels("Status").Text = "Aucun Ficher trouvé !."
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            m_MapFileError = True
        End Try
        Return nBlocks
    End Function
    ''' <summary>
    ''' Finds the search-list row whose key is the internal block name plus the block type, for
    ''' example "Porte.DynamicBlock", and updates its date and image. It returns Nothing when no row
    ''' has that key.
    ''' </summary>
    Private Function MajLwSearchItem(ByVal BlockItem As FindBlockItem) As UltraListViewItem
        Dim BlkItem As UltraListViewItem = Nothing
        Dim Key As String = BlockItem.InternalBlockName & "." & BlockItem.TypeBlock.ToString()
        If LwSearchFilesAndBlocks.Items.Exists(Key) Then
            BlkItem = CType(LwSearchFilesAndBlocks.Items.GetItem(LwSearchFilesAndBlocks.Items.IndexOf(Key)), UltraListViewItem)
            BlkItem.SubItems("DwgFileDate").Value = BlockItem.DwgFileDate
            BlkItem.Appearance.Image = ImageList.Images(8)
        End If
        Return BlkItem
    End Function

    ''' <summary>
    ''' Adds one row to the search list, keyed the same way MajLwSearchItem looks rows up. The row
    ''' keeps the FindBlockItem in Tag for later use.
    ''' </summary>
    Private Function AddLwSearchItem(ByVal BlockItem As FindBlockItem) As UltraListViewItem
        ' Shortens the displayed path by replacing the search root and then the application folder
        ' with their prefixes. String.Replace is case-sensitive, so a root written with different
        ' casing is left as is.
        Dim FileName As String = BlockItem.DwgFileName.Replace(m_PathBlockFiles, PREFIX_FOLDER_PATH)
        FileName = FileName.Replace(m_AppPath, PREFIX_APP_PATH)
        Dim Key As String = BlockItem.InternalBlockName & "." & BlockItem.TypeBlock.ToString()
        Dim BlkItem As UltraListViewItem = Me.LwSearchFilesAndBlocks.Items.Add(Key, FileName)
        BlkItem.Tag = BlockItem
        BlkItem.SubItems("BlockName").Value = BlockItem.InternalBlockName
        BlkItem.SubItems("DwgFileDate").Value = BlockItem.DwgFileDate
        BlkItem.SubItems("BlockType").Value = BlockItem.TypeBlock
        ' The columns are resized after every added row.
        Me.LwSearchFilesAndBlocks.PerformAction(UltraListViewAction.BestFit)
        Me.LwSearchFilesAndBlocks.Refresh()
        Return BlkItem
    End Function

    ''' <summary>
    ''' Adds a row to the main list without a key, so duplicate file names are allowed there and
    ''' rows are found only by index.
    ''' </summary>
    Private Function AddLwItem(ByVal BlockItem As FindBlockItem) As UltraListViewItem
        Dim FileName As String = BlockItem.DwgFileName.Replace(m_PathBlockFiles, PREFIX_FOLDER_PATH)
        FileName = FileName.Replace(m_AppPath, PREFIX_APP_PATH)
        Dim BlkItem As UltraListViewItem = Me.LwMain.Items.Add(Nothing, FileName)
        BlkItem.SubItems("FoundFileBlock").Value = BlockItem.FindBlockName
        BlkItem.SubItems("FoundBlock").Value = BlockItem.InternalBlockName
        BlkItem.SubItems("FileDate").Value = BlockItem.DwgFileDate
        BlkItem.SubItems("BlockType").Value = BlockItem.TypeBlock
        Me.LwMain.PerformAction(UltraListViewAction.BestFit)
        Me.LwMain.Refresh()
        Return BlkItem
    End Function

    ''' <summary>
    ''' Predicate used by List.Exists and List.Find. Because a predicate takes a single argument,
    ''' the name to compare comes from the DwgNameFind field, and only the file-name part of the
    ''' path is compared, ignoring case.
    ''' </summary>
    Public Function EqualsT(ByVal item As String) As Boolean
        If Path.GetFileName(item) = DwgNameFind Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Goes through every main-list row and asks CsBlocks to redefine the block named in FoundBlock
    ''' from the file in FoundFileBlock, then records the result in the row's Status and image. It
    ''' regenerates the active drawing at the end.
    ''' </summary>
    Private Sub MajBlocks()
        ' The editor is taken from the active document before the loop and is used for the final
        ' Regen.
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        With LwMain
            If .Items.Count > 0 Then
                Try
                    For i As Integer = 0 To .Items.Count - 1
                        m_Item = .Items(i)
                        m_Item.Appearance.Image = CType(ImageList.Images(0), Bitmap)
                        LwMain.Refresh()

                        Dim FileName As String = .Items(i).SubItems("FoundFileBlock").Text
                        Dim BlockName As String = .Items(i).SubItems("FoundBlock").Text
                        ' BlockType may hold the TypeBlock enum or its name as a string, depending
                        ' on which method filled the row. ToString gives "File" in both cases.
                        Dim TypeBlock = .Items(i).SubItems("BlockType").Value
                        Dim TargetFileBlock As String = .Items(i).Text

                        LblStatus.Text = "---> " & FileName

                        ' Rows whose file no longer exists are skipped, keeping image 0 and their
                        ' old Status.
                        If File.Exists(FileName) Then
                            Dim res As Autodesk.AutoCAD.Runtime.ErrorStatus
                            ' File entries use ReplaceExtBlock and all other types use
                            ' ReplaceIntBlock. This comparison also ignores case.
                            If TypeBlock.ToString = "File" Then
                                res = CsBlocks.ReplaceExtBlock(FileName, BlockName)
                            Else
                                res = CsBlocks.ReplaceIntBlock(FileName, BlockName)
                            End If
                            Select Case res
                                Case ErrorStatus.OK
                                    m_Item.Appearance.Image = CType(ImageList.Images(6), Bitmap)
                                    .Items(i).SubItems("Status").Value = "Redéfini"
                                ' AmbiguousOutput is stored as "SelfReference", the text that
                                ' ListView_ItemSelectionChanged turns into a self-reference
                                ' message.
                                Case ErrorStatus.AmbiguousOutput
                                    m_Item.Appearance.Image = CType(ImageList.Images(7), Bitmap)
                                    .Items(i).SubItems("Status").Value = "SelfReference"
                                Case Else
                                    ' Any other error status is stored by its enum name.
                                    m_Item.Appearance.Image = CType(ImageList.Images(7), Bitmap)
                                    .Items(i).SubItems("Status").Value = res.ToString
                            End Select
                        End If
                        LwMain.Refresh()
                    Next
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.ShowAlertDialog(ex.Message)
                Finally
                    ' The button always returns to the search step, whether the loop ended
                    ' normally or with an exception.
                    BtnFlag = ButtonFlag.btFind
                    Me.BtnRechercher.Text = "Recherche"
                End Try
            End If
        End With
        Me.LblStatus.Text = "Rénégère le Dessin ... "
        ' Regen runs even when the list was empty or the loop stopped on an exception.
        ed.Regen()
        Me.LblStatus.Text = "Terminé"
    End Sub
End Class
