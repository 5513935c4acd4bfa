' Drives a block-redefinition form inside the active AutoCAD drawing. MajBlocks1 narrows the main
' list view to rows that carry a found source path. It then redefines each block from that file,
' marks every row with an icon and status, and regenerates the drawing. The find-block collection,
' exclude-block names, exclude-file paths and search folders are saved to and loaded from XML
' through XmlSerializer; each save/load pair shares one form field that the load replaces
' outright. The exclude and folder saves rebuild that field from the matching list view first, so
' edits made by the button handlers below reach the XML only through a save. Option Compare Text
' makes the = and <> string tests in this file case-insensitive.
Option Compare Text

Imports System.Windows.Forms
Imports System.IO
Imports System.Text

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput

Imports Exception = Autodesk.AutoCAD.Runtime.Exception
Imports AcApp = Autodesk.AutoCAD.ApplicationServices.Core.Application

Imports Infragistics.Shared
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinListView

Imports BriviToShared

Imports JallaVan
Imports System.Xml.Serialization

Imports System.Runtime.Serialization

Partial Public Class CFAcRedefBlock
  Inherits System.Windows.Forms.Form

#Region "Gestion des blocs et Fichiers"

  ''' <summary>
  ''' Redefines the blocks listed in LwMain. Rows whose FoundBlock sub-item is empty are removed
  ''' from the view first, so with 5 rows of which 2 have a path, LwMain ends with those 2. Whatever
  ''' happens, Finally puts the search button back in its find state and the drawing is regenerated.
  ''' </summary>
  Private Sub MajBlocks1()

    Dim IndexItem As Integer

    Dim ListLwFiltered() As UltraListViewItem
    Dim Items As Integer

    Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor

    Try

      With LwMain
        ' With no row, Exit Try skips the redefinition but still runs Finally and the
        ' regen below.
        If .Items.Count <= 0 Then Exit Try

        ' The array is given one slot so it exists; ReDim Preserve below sizes it to Items+1 for
        ' each kept row, so the first kept row reuses slot 0.
        ReDim ListLwFiltered(0)

        Dim CusEnum As UltraListViewItemsCollection.UltraListViewItemEnumerator

        CusEnum = .Items.GetEnumerator
        While CType(CType(CusEnum, Object), DisposableObjectEnumeratorBase).MoveNext

          ' m_Item is a form field, not a local: it is reused by the redefinition loop and by its
          ' Catch, which marks whichever row was assigned last.
          m_Item = CusEnum.Current
          If m_Item.SubItems("FoundBlock").Text = "" Then Continue While

          ReDim Preserve ListLwFiltered(Items)

          ListLwFiltered(Items) = m_Item
          Items += 1

        End While

        ' If no row has a found path, the view is left as it was and nothing is redefined, but the
        ' regen after the Try still runs.
        If Items <= 0 Then Exit Try

        'Vide le Listview et le remplit avec la selection
        .Items.Clear()
        ' Re-adding the kept items after Clear leaves the view holding exactly the filtered rows,
        ' in their original order, so the indexes used below address only those rows.
        .Items.AddRange(ListLwFiltered)

        ' Lets the form repaint the shortened list before the loop below holds the UI thread.
        Application.DoEvents()

        'S'il existe encore des elements
        If .Items.Count > 0 Then

          Try

            For IndexItem = 0 To .Items.Count - 1


              m_Item = LwMain.Items(IndexItem)

              ' Image 0 marks the row being processed; Refresh pushes it to the screen at once
              ' because no messages are pumped inside the loop.
              m_Item.Appearance.Image = CType(ImageList.Images(0), Bitmap)
              LwMain.Refresh()

              Dim FindBlockName As String = .Items(IndexItem).SubItems("FoundBlock").Text
              Dim BlockName As String = .Items(IndexItem).Text
              ' The BlockType value picks the routine: ExtRef goes to ReplaceExtBlock, any other
              ' type to ReplaceIntBlock, both taking the source file then the block name.
              Dim BlockType As TypeBlock = .Items(IndexItem).SubItems("BlockType").Value

              LblStatus.Text = "---> " & FindBlockName

              'Si il y a un fichier à reférencer
              Dim Result As ErrorStatus


              If FindBlockName <> "" Then

                ' When the source path no longer exists on disk, the row keeps the processing icon
                ' and its Status is left unchanged.
                If File.Exists(FindBlockName) Then
                  If BlockType = TypeBlock.ExtRef Then
                    Result = BriviToShared.CsBlocks.ReplaceExtBlock(FindBlockName, BlockName)
                  Else
                    Result = BriviToShared.CsBlocks.ReplaceIntBlock(FindBlockName, BlockName)
                  End If

                  ' OK gives icon 6 and "Redéfini"; SelfReference gives icon 7 and that text; any
                  ' other ErrorStatus gives icon 7 and the enum member's name as status.
                  Select Case Result
                    Case ErrorStatus.OK
                      m_Item.Appearance.Image = CType(ImageList.Images(6), Bitmap)
                      .Items(IndexItem).SubItems("Status").Value = "Redéfini"
                    Case ErrorStatus.SelfReference
                      m_Item.Appearance.Image = CType(ImageList.Images(7), Bitmap)
                      .Items(IndexItem).SubItems("Status").Value = "SelfReference"
                    Case Else
                      m_Item.Appearance.Image = CType(ImageList.Images(7), Bitmap)
                      .Items(IndexItem).SubItems("Status").Value = Result.ToString
                  End Select

                End If
              End If

              LwMain.Refresh()

            Next IndexItem

          Catch ex As Exception
            ' Exception here is the AutoCAD runtime exception through the Imports alias. The first
            ' one ends the whole loop: only the row in m_Item gets icon 2 and later rows stay
            ' unprocessed. Other exception types reach the outer Catch.
            m_Item.Appearance.Image = CType(ImageList.Images(2), Bitmap)
          End Try

          Application.DoEvents()

        End If
      End With


    Catch ex As System.Exception
      ' Any other exception is shown in an AutoCAD alert and processing of the list stops.
      AcApp.ShowAlertDialog(ex.Message)
    Finally
      ' Runs on every path, including Exit Try, so the search button always returns to its find
      ' state.
      BtnFlag = ButtonFlag.btFind
      BtnRechercher.Text = "Recherche"
    End Try


    ' Rénégère le Dessin
    LblStatus.Text = "Rénégère le Dessin ... "

    ' Regen is outside the Try, so it runs after an empty list or a caught error too.
    Ed.Regen()

    LblStatus.Text = "Terminé"

  End Sub

  Private Sub CkIncludeBlockFile_CheckedChanged(sender As Object, e As EventArgs) Handles OptIncludeBlockInFile.CheckedChanged

    ' The caption follows the option: checked searches blocks inside a file, unchecked searches
    ' for a file only.
    If OptIncludeBlockInFile.Checked Then
      OptIncludeBlockInFile.Text = "Rechercher les blocs dans un fichier"
    Else
      OptIncludeBlockInFile.Text = "Rechercher seulement un fichier"
    End If

  End Sub

#Region "Serialization"

  ''' <summary>
  ''' Writes m_FindBlockColl as it stands, not rebuilt from a view, over any existing file. Errors
  ''' are shown in a message box and not passed to the caller.
  ''' </summary>
  Private Sub SerializeFindBlockColl(ByVal XmlFileName As String)

    Try

      Dim xs As New XmlSerializer(GetType(FindBlockCollection))

      Dim writer As New StreamWriter(XmlFileName)

      xs.Serialize(writer, m_FindBlockColl)

      writer.Close()
      writer.Dispose()


    Catch Ex As SerializationException
      MessageBox.Show("Erreur : " & Ex.Message, "SerializeFindBlockColl")
    Catch Ex As System.Exception
      MessageBox.Show("Erreur : " & Ex.Message, "SerializeFindBlockColl")
    End Try
  End Sub

  Private Function DeSerializeFindBlockColl(ByVal XmlFileName As String) As FindBlockCollection

    ' The field is reset first, so a missing file or a failed read returns an empty collection
    ' rather than previously held data.
    m_FindBlockColl = New FindBlockCollection

    If Not File.Exists(XmlFileName) Then Return m_FindBlockColl

    Try

      ' Construct an instance of the XmlSerializer with the type of object that is being deserialized.
      Dim mySerializer As New XmlSerializer(GetType(FindBlockCollection))

      ' To read the file, create a FileStream.
      Using myFileStream As New FileStream(XmlFileName, FileMode.Open)

        ' Call the Deserialize method and cast to the object type.
        m_FindBlockColl = CType(mySerializer.Deserialize(myFileStream), FindBlockCollection)

      End Using

    Catch Ex As SerializationException
      MessageBox.Show("Erreur : " & Ex.Message, "DeSerializeExcludeBlockslist")
    Catch Ex As System.Exception
      MessageBox.Show("Erreur : " & Ex.Message, "DeSerializeExcludeBlockslist")
    End Try


    ' Returns the form's own field, so the caller and the form share the same collection object.
    Return m_FindBlockColl

  End Function

  ''' <summary>
  ''' The list view is the source for the saved names: the field is cleared and refilled from each
  ''' item's Text, so names held only in the field are dropped.
  ''' </summary>
  Private Sub SerializeExcludeBlockslist(ByVal XmlFileName As String)

    Try
      m_ExcludeBlocklist.Clear()

      For Each Item As UltraListViewItem In LwExcludeBlock.Items
        m_ExcludeBlocklist.Add(Item.Text)
      Next

      Dim xs As New XmlSerializer(GetType(List(Of String)))

      Dim writer As New StreamWriter(XmlFileName)

      xs.Serialize(writer, m_ExcludeBlocklist)

      writer.Close()
      writer.Dispose()


    Catch ex As SerializationException
      MessageBox.Show("Erreur : " & ex.Message, "SerializeExcludeBlockslist")
    Catch ex As Exception
      MessageBox.Show("Erreur : " & ex.Message, "SerializeExcludeBlockslist")
    End Try

  End Sub

  Private Function DeSerializeExcludeBlockslist(ByVal XmlFileName As String) As List(Of String)

    ' These three names are the result only when the file is missing or the read fails; a
    ' successful read replaces them with the file contents entirely.
    m_ExcludeBlocklist = New List(Of String)({"_Oblique", "_OBLIQUE", "SSRefPoint"})

    If Not File.Exists(XmlFileName) Then Return m_ExcludeBlocklist

    Try

      ' Construct an instance of the XmlSerializer with the type of object that is being deserialized.
      Dim mySerializer As New XmlSerializer(GetType(List(Of String)))

      ' To read the file, create a FileStream.
      Dim myFileStream As New FileStream(XmlFileName, FileMode.Open)

      ' Call the Deserialize method and cast to the object type.
      m_ExcludeBlocklist = CType(mySerializer.Deserialize(myFileStream), List(Of String))

      myFileStream.Close()
      myFileStream.Dispose()

    Catch Ex As SerializationException
      MessageBox.Show("Erreur : " & Ex.Message, "DeSerializeExcludeBlockslist")
    Catch Ex As Exception
      MessageBox.Show("Erreur : " & Ex.Message, "DeSerializeExcludeBlockslist")
    End Try


    Return m_ExcludeBlocklist

  End Function

  ''' <summary>
  ''' The field is cleared and refilled from each LwExcludeFile item's ToString before writing, so
  ''' the view decides what is saved.
  ''' </summary>
  Private Sub SerializeExcludeFileslist(ByVal XmlFileName As String)

    Try
      m_ExcludeFilelist.Clear()

      For Each Item As Object In LwExcludeFile.Items
        m_ExcludeFilelist.Add(Item.ToString)
      Next

      Dim xs As New XmlSerializer(GetType(List(Of String)))

      Dim writer As New StreamWriter(XmlFileName)

      xs.Serialize(writer, m_ExcludeFilelist)

      writer.Close()
      writer.Dispose()


    Catch ex As SerializationException
      MessageBox.Show("Erreur : " & ex.Message, "SerializeExcludeFileslist")
    Catch ex As Exception
      MessageBox.Show("Erreur : " & ex.Message, "SerializeExcludeFileslist")
    End Try

  End Sub

  Private Function DeSerializeExcludeFileslist(ByVal XmlFileName As String) As List(Of String)

    ' Starts empty, so a missing or unreadable file yields no excluded files.
    m_ExcludeFilelist = New List(Of String)

    If Not File.Exists(XmlFileName) Then Return m_ExcludeFilelist

    Try

      ' Construct an instance of the XmlSerializer with the type of object that is being deserialized.
      Dim mySerializer As New XmlSerializer(GetType(List(Of String)))

      ' To read the file, create a FileStream.
      Dim myFileStream As New FileStream(XmlFileName, FileMode.Open)

      ' Call the Deserialize method and cast to the object type.
      m_ExcludeFilelist = CType(mySerializer.Deserialize(myFileStream), List(Of String))

      myFileStream.Close()
      myFileStream.Dispose()

    Catch Ex As SerializationException
      MessageBox.Show("Erreur : " & Ex.Message, "DeSerializeExcludeFileslist")
    Catch Ex As Exception
      MessageBox.Show("Erreur : " & Ex.Message, "DeSerializeExcludeFileslist")
    End Try


    Return m_ExcludeFilelist

  End Function

  ''' <summary>
  ''' Each row becomes a SearchFolderItem holding the row key, the row value as folder name and the
  ''' IncludeSubFolders sub-item as a Boolean. Rows added by AddLwSearchFolder have the path as both
  ''' key and value, so Key and FolderName match.
  ''' </summary>
  Private Sub SerializeSearchFolderlist(ByVal XmlFileName As String)

    Try
      m_SearchFolderlist.Clear()

      For Each Item As UltraListViewItem In LwSearchFolderPath.Items
        Dim SearchFolderItem As New SearchFolderItem
        SearchFolderItem.Key = Item.Key
        SearchFolderItem.FolderName = Item.Value.ToString
        SearchFolderItem.IncludeSubFolder = CType(Item.SubItems("IncludeSubFolders").Value, Boolean)

        m_SearchFolderlist.Add(SearchFolderItem)
      Next

      Dim xs As New XmlSerializer(GetType(List(Of SearchFolderItem)))

      Dim writer As New StreamWriter(XmlFileName)

      xs.Serialize(writer, m_SearchFolderlist)

      writer.Close()
      writer.Dispose()

    Catch Ex As SerializationException
      MessageBox.Show("Erreur : " & Ex.Message, "SerializeSearchFolderlist")
    Catch Ex As Exception
      MessageBox.Show("Erreur : " & Ex.Message, "SerializeSearchFolderlist")
    End Try

  End Sub

  Private Function DeSerializeSearchFolderlist(ByVal XmlFileName As String) As List(Of SearchFolderItem)

    ' Starts empty, so a missing or unreadable file yields no search folders.
    m_SearchFolderlist = New List(Of SearchFolderItem)

    If Not File.Exists(XmlFileName) Then Return m_SearchFolderlist

    Try

      ' Construct an instance of the XmlSerializer with the type of object that is being deserialized.
      Dim mySerializer As New XmlSerializer(GetType(List(Of SearchFolderItem)))

      ' To read the file, create a FileStream.
      Dim myFileStream As New FileStream(XmlFileName, FileMode.Open)

      ' Call the Deserialize method and cast to the object type.
      m_SearchFolderlist = CType(mySerializer.Deserialize(myFileStream), List(Of SearchFolderItem))

      myFileStream.Close()
      myFileStream.Dispose()

    Catch Ex As SerializationException
      MessageBox.Show("Erreur : " & Ex.Message, "DeSerializeSearchFolderlist")
    Catch Ex As Exception
      MessageBox.Show("Erreur : " & Ex.Message, "DeSerializeSearchFolderlist")
    End Try


    Return m_SearchFolderlist

  End Function

#End Region

  ''' <summary>
  ''' Adds the selected block name to both the field and the list view, with no duplicate check. The
  ''' key is a new unique identifier.
  ''' </summary>
  Private Sub TsExcludeBloc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsExcludeBloc.Click

    Dim BlockName As String
    ' Acts only when exactly one main-list row is selected.
    If LwMain.SelectedItems.Count <> 1 Then Exit Sub

    BlockName = LwMain.SelectedItems(0).Text

    m_ExcludeBlocklist.Add(BlockName)

    LwExcludeBlock.Items.Add(Guid.NewGuid.ToString, BlockName)
    LwExcludeBlock.Refresh()

  End Sub

  ''' <summary>
  ''' Takes the BlockName sub-item of the single selected search row. It adds to the view only;
  ''' m_ExcludeBlocklist picks the name up when SerializeExcludeBlockslist rebuilds it.
  ''' </summary>
  Private Sub BtnAddExcludeBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddExcludeBlock.Click


    If LwSearchFilesAndBlocks.Items.Count <= 0 Then Exit Sub
    If LwSearchFilesAndBlocks.SelectedItems.Count <> 1 Then Exit Sub

    Dim BlkStr As String = LwSearchFilesAndBlocks.SelectedItems.First.SubItems("BlockName").Value.ToString

    ' Ajoute le bloc si il n'est pas déjà dans la liste
    If Not LwExcludeBlock.Items.Contains(BlkStr) Then
      LwExcludeBlock.Items.Add(Guid.NewGuid.ToString, BlkStr)
    End If


  End Sub

  ''' <summary>
  ''' Removes the selected item only when exactly one is selected.
  ''' </summary>
  Private Sub BtnRemoveExcludeBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveExcludeBlock.Click

    If LwExcludeBlock.SelectedItems.Count <> 1 Then Exit Sub
    LwExcludeBlock.Items.Remove(LwExcludeBlock.SelectedItems(0))

  End Sub

  Private Sub LwExcludeBlock_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LwExcludeBlock.ItemSelectionChanged

    ' The remove button is usable whenever at least one exclude-block item is selected.
    BtnRemoveExcludeBlock.Enabled = LwExcludeBlock.SelectedItems.Count <> 0

  End Sub

  Private Sub TsExcludeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsExcludeFile.Click

    Dim File As String

    If LwMain.SelectedItems.Count <> 1 Then Exit Sub

    ' The path comes from the DwgFileName sub-item and goes to both the field and the view, each
    ' time, without a duplicate check.
    File = LwMain.SelectedItems(0).SubItems("DwgFileName").Value.ToString

    m_ExcludeFilelist.Add(File)

    LwExcludeFile.Items.Add(Guid.NewGuid.ToString, File)
    LwExcludeFile.Refresh()


  End Sub

  Private Sub BtnAddExcludeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddExcludeFile.Click

    If LwSearchFilesAndBlocks.Items.Count <= 0 Then Exit Sub
    If LwSearchFilesAndBlocks.SelectedItems.Count <> 1 Then Exit Sub

    ' Requires the selected row's Tag to hold a FindBlockItem; the path is read from it rather
    ' than from a sub-item. Like the block button, it updates the view only.
    Dim DwgFileName As String = DirectCast(LwSearchFilesAndBlocks.SelectedItems.First.Tag, FindBlockItem).DwgFileName


    ' Ajoute le bloc si il n'est pas déjà dans la liste
    If Not LwExcludeFile.Items.Contains(DwgFileName) Then
      LwExcludeFile.Items.Add(Guid.NewGuid.ToString, DwgFileName)
    End If

  End Sub

  Private Sub BtnRemoveExcludeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveExcludeFile.Click

    If LwExcludeFile.SelectedItems.Count <> 1 Then Exit Sub
    LwExcludeFile.Items.Remove(LwExcludeFile.SelectedItems(0))

  End Sub

  Private Sub LwExcludeFile_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LwExcludeFile.ItemSelectionChanged

    BtnRemoveExcludeFile.Enabled = LwExcludeFile.SelectedItems.Count <> 0

  End Sub

  ''' <summary>
  ''' Runs GetFilesAndFilesBlocks with the other controls disabled, leaving BtnRechercher enabled
  ''' and focused while the search runs. All controls are re-enabled afterwards.
  ''' </summary>
  Private Sub BtnSearchFileBlocks_Click(sender As Object, e As EventArgs) Handles BtnFindExtBlocks.Click


    BtnRechercher.Select()
    Application.DoEvents()

    BtnFindExtBlocks.Enabled = False
    GrpOptions.Enabled = False
    BtnAnnuler.Enabled = False
    BtnAppliquer.Enabled = False
    BtnOk.Enabled = False

    BtnRechercher.Enabled = True

    GetFilesAndFilesBlocks()

    GrpOptions.Enabled = True
    BtnAnnuler.Enabled = True
    BtnAppliquer.Enabled = True
    BtnOk.Enabled = True
    BtnRechercher.Enabled = True

    BtnFindExtBlocks.Enabled = True

    Application.DoEvents()

    ' m_FindStop is cleared only after GetFilesAndFilesBlocks returns, so a value set during this
    ' search does not carry into the next one.
    m_FindStop = False


  End Sub

  Private Sub LwSearchFileBlocks_Resize(sender As Object, e As EventArgs) Handles LwSearchFilesAndBlocks.Resize

  End Sub

  ''' <summary>
  ''' Both add-exclude buttons need exactly one selected row. The status bar shows the file path for
  ''' a single selection, or the count for several, e.g. 3 rows show "3Sélectionnés".
  ''' </summary>
  Private Sub LwSearchFileBlocks_ItemSelectionChanged(sender As Object, e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LwSearchFilesAndBlocks.ItemSelectionChanged

    Dim LwTmp As UltraListView

    LwTmp = CType(sender, UltraListView)

    ' Desactive l'ajout si il y a plus d'un fichier
    BtnAddExcludeBlock.Enabled = LwSearchFilesAndBlocks.SelectedItems.Count = 1
    BtnAddExcludeFile.Enabled = LwSearchFilesAndBlocks.SelectedItems.Count = 1

    If e.SelectedItems.Count = 1 Then

      Dim TmpItem As FindBlockItem = DirectCast(e.SelectedItems(0).Tag, FindBlockItem)      ' Recupere le parent

      StatusBar.Panels("Status").Text = TmpItem.DwgFileName

    End If

    If e.SelectedItems.Count > 1 Then

      Dim TmpItem As FindBlockItem = DirectCast(e.SelectedItems(0).Tag, FindBlockItem)      ' Recupere le parent
      StatusBar.Panels("Status").Text = e.SelectedItems.Count.ToString & "Sélectionnés"

    End If

  End Sub

  ''' <summary>
  ''' Only item tooltips are handled. A row with empty text shows "...", otherwise the DwgFileName
  ''' of the FindBlockItem in its Tag.
  ''' </summary>
  Private Sub LwSearchFileBlocks_ToolTipDisplaying(sender As Object, e As Infragistics.Win.UltraWinListView.ToolTipDisplayingEventArgs) Handles LwSearchFilesAndBlocks.ToolTipDisplaying

    If e.IsToolTipForSubItem Then Exit Sub

    Dim Item As UltraListViewItem = CType(e, CancelableItemEventArgs).Item

    Dim sb As New System.Text.StringBuilder

    If Item.Text = String.Empty Then
      sb.Append("...")
    Else

      Dim TmpItem As FindBlockItem = CType(e, CancelableItemEventArgs).Item.Tag

      sb.Append(TmpItem.DwgFileName)

    End If

    e.ToolTipText = sb.ToString

  End Sub

#Region "Dossier de recherche"

  ''' <summary>
  ''' Delegates to AddLwSearchFolder, then forces the list view to redraw.
  ''' </summary>
  Private Sub BtnAddFolder_Click(sender As Object, e As EventArgs) Handles BtnAddFolder.Click

    Dim Btn As UltraButton = CType(sender, UltraButton)

    AddLwSearchFolder()

    LwSearchFolderPath.Update()
    LwSearchFolderPath.Refresh()

  End Sub

  ''' <summary>
  ''' Removes the first selected folder, then keeps the remove button enabled only while folders
  ''' remain.
  ''' </summary>
  Private Sub BtnRemoveFolder_Click(sender As Object, e As EventArgs) Handles BtnRemoveFolder.Click

    If LwSearchFolderPath.Items.Count > 0 AndAlso LwSearchFolderPath.SelectedItems.Count > 0 Then
      Dim lvi As Infragistics.Win.UltraWinListView.UltraListViewItem = CType(LwSearchFolderPath.SelectedItems.Item(0), Infragistics.Win.UltraWinListView.UltraListViewItem)
      LwSearchFolderPath.Items.Remove(lvi)

    End If

    BtnRemoveFolder.Enabled = LwSearchFolderPath.Items.Count > 0
    LwSearchFolderPath.Refresh()

  End Sub

  ''' <summary>
  ''' Opens the folder picker from Desktop, preselecting ChpPathBlockFiles when it names an existing
  ''' directory. An empty result, such as a cancelled picker, adds nothing.
  ''' </summary>
  Private Sub AddLwSearchFolder()

    Dim Root As Environment.SpecialFolder = Environment.SpecialFolder.Desktop
    Dim strSelectedPath As String = String.Empty

    ' Essaye d'initialiser le path
    If Directory.Exists(ChpPathBlockFiles.Text) Then

      strSelectedPath = ChpPathBlockFiles.Text

    End If

    Dim Folder As String = GetFolder(Root, "Ajouter un dossier", strSelectedPath)
    If Folder = String.Empty Then Exit Sub

    ' Si le tag existe routine de modification  sinon ajout
    If LwSearchFolderPath.Items.Exists(Folder) Then
      MessageBox.Show("Ce dossier existe déjà dans la liste !.", "Ajouter un dossier", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Exit Sub
    End If

    ' Key and text are both the folder path, which SerializeSearchFolderlist later copies to Key
    ' and FolderName.
    Dim lvi As UltraListViewItem = LwSearchFolderPath.Items.Add(Folder, Folder)
    lvi.Appearance.Image = Nothing

    ' Demande si inclusion des sous dossiers
    If MessageBox.Show("Voulez-vous inclure les sous-dossiers", "Sous-dossiers",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button1) = DialogResult.Yes Then


      ' Yes, the default button, stores True with icon 10; No stores False with icon 9.
      lvi.SubItems("IncludeSubFolders").Value = True
      lvi.Appearance.Image = ImageList.Images.Item(10)

    Else

      lvi.SubItems("IncludeSubFolders").Value = False
      lvi.Appearance.Image = ImageList.Images.Item(9)

    End If

  End Sub

#End Region

#End Region

End Class
