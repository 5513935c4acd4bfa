' Replaces blocks in the active AutoCAD drawing with definitions taken from found drawing files,
' and saves and reloads the form's lists as XML. It also runs the exclusion lists and the
' search-folder list. Each Serialize method rebuilds its member list from the matching list view,
' then writes that list, so the list view decides what gets saved. Each DeSerialize method first
' resets its member field to a default, replaces it only if the file is read without error, and
' returns that same field. Option Compare Text makes every string "=" and "<>" here ignore case,
' including the name checks and the empty-text tests.
Option Compare Text

Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.Drawing
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports LorbeNia
Imports System.Text
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.EditorInput
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.Misc
Imports SSAwInfragisticsShared

Partial Public Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps only the LwMain rows that have a FoundBlock file and rebuilds the list with them. For
    ''' each kept row it replaces the block named by the row text with the content of that file,
    ''' then records the result as an icon and a Status value. Afterwards it resets the search
    ''' button and regenerates the drawing.
    ''' </summary>
    Private Sub MajBlocks1()
        Dim oEditor As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            With LwMain
                If .Items.Count > 0 Then
                    ' A bound of -1 gives an empty array of length 0, and ReDim Preserve grows it
                    ' by one slot per kept row. For example, 5 rows of which 2 have a FoundBlock
                    ' give an array of length 2 and leave i at 2.
                    Dim ItmArray(-1) As UltraListViewItem
                    Dim i As Integer
                    Dim oItem As UltraListViewItem
                    For Each oItem In .Items
                        m_Item = CType(oItem, UltraListViewItem)
                        If m_Item.SubItems("FoundBlock").Text <> "" Then
                            ReDim Preserve ItmArray(i)
                            ItmArray(i) = m_Item
                            i += 1
                        End If
                    Next
                    ' When no row has a found file, the list is left as it is and nothing is
                    ' replaced.
                    If ItmArray.Length > 0 Then
                        ' Clearing and re-adding drops the rows without a file, so the index loop
                        ' below visits only rows that have one.
                        .Items.Clear()
                        .Items.AddRange(ItmArray)
                        ' Lets the rebuilt list repaint before the replacement loop blocks the UI
                        ' thread.
                        System.Windows.Forms.Application.DoEvents()
                        If .Items.Count > 0 Then
                            Try
                                ' i is reused here. The For statement resets it to 0, so the count
                                ' from the filtering pass does not matter.
                                For i = 0 To .Items.Count - 1
                                    m_Item = LwMain.Items.Item(i)
                                    ' Image 0 is shown while a row is being processed. Image 6 or
                                    ' 7 overwrites it once the replace call returns.
                                    m_Item.Appearance.Image = CType(ImageList.Images.Item(0), Bitmap)
                                    LwMain.Refresh()
                                    Dim sfExtFileName As String = .Items(i).SubItems("FoundBlock").Text
                                    Dim sBlockName As String = .Items.Item(i).Text
                                    ' The BlockType subitem holds the enum as an Integer, and this
                                    ' line converts it back to TypeBlock to choose between the two
                                    ' replace calls.
                                    Dim oBlockStyle As TypeBlock = CType(.Items(i).SubItems("BlockType").Value, Integer)
                                    LblStatus.Text = "---> " & sfExtFileName
                                    If sfExtFileName <> "" Then
                                        ' When the file has disappeared since the search, the row
                                        ' keeps image 0 and its Status is left unchanged.
                                        If File.Exists(sfExtFileName) = True Then
                                            Dim RtnStatus As ErrorStatus
                                            ' TypeBlock.File rows go through ReplaceExtBlock, and
                                            ' every other block type goes through ReplaceIntBlock.
                                            ' Both calls take the same file name and block name.
                                            If oBlockStyle = TypeBlock.File Then
                                                RtnStatus = CsBlocks.ReplaceExtBlock(sfExtFileName, sBlockName)
                                            Else
                                                RtnStatus = CsBlocks.ReplaceIntBlock(sfExtFileName, sBlockName)
                                            End If
                                            ' OK is written as "Redéfini", and SelfReference gets
                                            ' its own label. Any other ErrorStatus is stored under
                                            ' its enum name, so the Status column always shows why
                                            ' a row failed.
                                            Select Case RtnStatus
                                                Case ErrorStatus.OK
                                                    m_Item.Appearance.Image = CType(ImageList.Images.Item(6), Bitmap)
                                                    .Items(i).SubItems("Status").Value = "Redéfini"
                                                Case ErrorStatus.SelfReference
                                                    m_Item.Appearance.Image = CType(ImageList.Images.Item(7), Bitmap)
                                                    .Items(i).SubItems("Status").Value = "SelfReference"
                                                Case Else
                                                    m_Item.Appearance.Image = CType(ImageList.Images.Item(7), Bitmap)
                                                    .Items(i).SubItems("Status").Value = RtnStatus.ToString()
                                            End Select
                                        End If
                                    End If
                                    LwMain.Refresh()
                                Next
                            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                ' Only AutoCAD runtime exceptions are caught inside the loop. One
                                ' such exception ends the loop, the current row gets image 2, and
                                ' the rows after it are not processed.
                                m_Item.Appearance.Image = CType(ImageList.Images.Item(2), Bitmap)
                            End Try
                            System.Windows.Forms.Application.DoEvents()
                        End If
                    End If
                End If
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Autodesk.AutoCAD.ApplicationServices.Core.Application.ShowAlertDialog(ex.Message)
        Finally
            ' Runs whether the loop finished or failed, so the button always returns to its search
            ' state and caption.
            BtnFlag = ButtonFlag.btFind
            BtnRechercher.Text = "Recherche"
        End Try
        LblStatus.Text = "Rénégère le Dessin ... "
        ' Regenerates the drawing so that the redefined blocks are redrawn.
        oEditor.Regen()
        LblStatus.Text = "Terminé"
    End Sub

    Private Sub CkIncludeBlockFile_CheckedChanged(sender As Object, e As EventArgs) _
        Handles OptIncludeBlockInFile.CheckedChanged

        ' The caption follows the option's state, so the user sees which search mode the option
        ' selects.
        If OptIncludeBlockInFile.Checked Then
            OptIncludeBlockInFile.Text = "Rechercher les blocs dans un fichier"
        Else
            OptIncludeBlockInFile.Text = "Rechercher seulement un fichier"
        End If

    End Sub

    ''' <summary>
    ''' Serialize the FindBlockCollection
    ''' </summary>
    ''' <param name="XmlFileName">XmlFileName to store the collection</param>
    Private Sub SerializeFindBlockColl(XmlFileName As String)
        ' StreamWriter(path) overwrites an existing file. Errors are shown in a message box and
        ' not rethrown, so the caller cannot tell whether the save worked.
        Try
            ' Open file to Xml serialization
            Dim index As New XmlSerializer(GetType(FindBlockCollection))
            ' Create a FileStream to Xml file
            Using writer As New StreamWriter(XmlFileName)
                ' Serialize the collection to xml file.
                index.Serialize(writer, m_FindBlockColl)
            End Using
        Catch ex As SerializationException
            MessageBox.Show("Erreur : " & ex.Message, "SerializeFindBlockColl")
        Catch ex As System.Exception
            MessageBox.Show("Erreur : " & ex.Message, "SerializeFindBlockColl")
        End Try
    End Sub

    ''' <summary>
    ''' DeSerialize the FindBlockCollection
    ''' </summary>
    ''' <param name="XmlFileName">XmlFileName to retreive the collection</param>
    Private Function DeSerializeFindBlockColl(XmlFileName As String) As FindBlockCollection
        ' The field is reset before reading. The assignment below runs only when deserialization
        ' succeeds, so a missing or unreadable file leaves an empty collection and not the
        ' previous content.
        m_FindBlockColl = New FindBlockCollection
        If File.Exists(XmlFileName) Then
            Try
                ' Open file to Xml serialization
                Dim index As New XmlSerializer(GetType(FindBlockCollection))
                ' Create a FileStream to Xml file
                Using reader As New FileStream(XmlFileName, FileMode.Open)
                    ' Deserialize the collection from xml file.
                    m_FindBlockColl = CType(index.Deserialize(reader), FindBlockCollection)
                End Using
            Catch ex As SerializationException
                MessageBox.Show("Erreur : " & ex.Message, "DeSerializeExcludeBlockslist")
            Catch ex As System.Exception
                MessageBox.Show("Erreur : " & ex.Message, "DeSerializeExcludeBlockslist")
            End Try
        End If
        ' Returns the field itself, so the caller and the form share the same collection object.
        Return m_FindBlockColl
    End Function

    ''' <summary>
    ''' Serialize the ExcludeBlockslist collection
    ''' </summary>
    ''' <param name="XmlFileName">XmlFileName to store the collection</param>
    Private Sub SerializeExcludeBlockslist(ByVal XmlFileName As String)
        ' The member list is rebuilt from LwExcludeBlock rows before writing. A name that is in
        ' m_ExcludeBlocklist but not in the list view is therefore not saved.
        Try
            ' copy the excluded block from to the generic list
            m_ExcludeBlocklist.Clear()
            For Each oItem As UltraListViewItem In LwExcludeBlock.Items
                m_ExcludeBlocklist.Add(oItem.Text)
            Next
            ' Open file to Xml serialization
            Dim index As New XmlSerializer(GetType(List(Of String)))
            ' Create a FileStream to Xml file
            Using writer As New StreamWriter(XmlFileName)
                ' Serialize the collection to xml file.
                index.Serialize(writer, m_ExcludeBlocklist)
            End Using
        Catch ex As SerializationException
            MessageBox.Show("Erreur : " & ex.Message, "SerializeExcludeBlockslist")
        Catch ex As System.Exception
            MessageBox.Show("Erreur : " & ex.Message, "SerializeExcludeBlockslist")
        End Try
    End Sub

    ''' <summary>
    ''' DeSerialize the ExcludeBlockslist collection
    ''' </summary>
    ''' <param name="XmlFileName">XmlFileName to retreive the collection</param>
    Private Function DeSerializeExcludeBlockslist(ByVal XmlFileName As String) As List(Of String)
        ' These three names are the default when no file exists or the read fails. A file that is
        ' read successfully replaces them entirely, with no merge. Under Option Compare Text,
        ' "_Oblique" and "_OBLIQUE" compare equal.
        m_ExcludeBlocklist = New List(Of String)(New String() {"_Oblique", "_OBLIQUE", "SSRefPoint"})
        If File.Exists(XmlFileName) Then
            Try
                ' Open file to Xml serialization
                Dim index As New XmlSerializer(GetType(List(Of String)))
                ' Create a FileStream to Xml file
                Using reader As New FileStream(XmlFileName, FileMode.Open)
                    ' Deserialize the collection from xml file.
                    m_ExcludeBlocklist = CType(index.Deserialize(reader), List(Of String))
                End Using
            Catch ex As SerializationException
                MessageBox.Show("Erreur : " & ex.Message, "DeSerializeExcludeBlockslist")
            Catch ex As System.Exception
                MessageBox.Show("Erreur : " & ex.Message, "DeSerializeExcludeBlockslist")
            End Try
        End If
        Return m_ExcludeBlocklist
    End Function

    ''' <summary>
    ''' Serialize the ExcludeFileslist collection
    ''' </summary>
    ''' <param name="XmlFileName">XmlFileName to store the collection</param>
    Private Sub SerializeExcludeFileslist(ByVal XmlFileName As String)
        ' Rebuilds the list from LwExcludeFile before writing. Each row is converted with
        ' ToString, unlike the block list, which uses the row Text.
        Try
            ' copy the excluded file from to the generic list
            m_ExcludeFilelist.Clear()
            For Each oItem As Object In LwExcludeFile.Items
                m_ExcludeFilelist.Add(oItem.ToString)
            Next
            ' Open file to Xml serialization
            Dim index As New XmlSerializer(GetType(List(Of String)))
            ' Create a FileStream to Xml file
            Using writer As New StreamWriter(XmlFileName)
                ' Serialize the collection to xml file.
                index.Serialize(writer, m_ExcludeFilelist)
            End Using
        Catch ex As SerializationException
            MessageBox.Show("Erreur : " & ex.Message, "SerializeExcludeFileslist")
        Catch ex As System.Exception
            MessageBox.Show("Erreur : " & ex.Message, "SerializeExcludeFileslist")
        End Try
    End Sub

    ''' <summary>
    ''' DeSerialize the ExcludeFileslist collection
    ''' </summary>
    ''' <param name="XmlFileName">XmlFileName to retreive the collection</param>
    Private Function DeSerializeExcludeFileslist(ByVal XmlFileName As String) As List(Of String)
        ' An empty list is the default when no file exists or the read fails.
        m_ExcludeFilelist = New List(Of String)
        If File.Exists(XmlFileName) Then
            Try
                ' Open file to Xml serialization
                Dim index As New XmlSerializer(GetType(List(Of String)))
                ' Create a FileStream to Xml file
                Using reader As New FileStream(XmlFileName, FileMode.Open)
                    ' Deserialize the collection from xml file.
                    m_ExcludeFilelist = CType(index.Deserialize(reader), List(Of String))
                End Using
            Catch ex As SerializationException
                MessageBox.Show("Erreur : " & ex.Message, "DeSerializeExcludeFileslist")
            Catch ex As System.Exception
                MessageBox.Show("Erreur : " & ex.Message, "DeSerializeExcludeFileslist")
            End Try
        End If
        Return m_ExcludeFilelist
    End Function

    ''' <summary>
    ''' Serialize the Searchfolder collection
    ''' </summary>
    ''' <param name="XmlFileName">XmlFileName to store the searchfolderlist data </param>
    Private Sub SerializeSearchFolderlist(ByVal XmlFileName As String)
        Try
            ' Each row becomes a SearchFolderItem. The row Key is copied as Key, the row Value as
            ' FolderName, and the IncludeSubFolders subitem, converted with CBool, as
            ' IncludeSubFolder. AddLwSearchFolder sets both Key and Value to the folder path.
            m_SearchFolderlist.Clear()
            For Each oItem As UltraListViewItem In LwSearchFolderPath.Items
                Dim SearchFolderItem As New SearchFolderItem
                SearchFolderItem.Key = oItem.Key
                SearchFolderItem.FolderName = oItem.Value.ToString
                SearchFolderItem.IncludeSubFolder = CBool(oItem.SubItems("IncludeSubFolders").Value)
                m_SearchFolderlist.Add(SearchFolderItem)
            Next
            ' Open file to Xml serialization
            Dim index As New XmlSerializer(GetType(List(Of SearchFolderItem)))
            ' Create a FileStream to Xml file
            Using writer As New StreamWriter(XmlFileName)
                ' Serialize the collection to xml file.
                index.Serialize(writer, m_SearchFolderlist)
            End Using
        Catch ex As SerializationException
            MessageBox.Show("Erreur : " & ex.Message, "SerializeSearchFolderlist")
        Catch ex As System.Exception
            MessageBox.Show("Erreur : " & ex.Message, "SerializeSearchFolderlist")
        End Try
    End Sub

    ''' <summary>
    ''' DeSerialize the Searchfolder collection
    ''' </summary>
    ''' <param name="XmlFileName">XmlFileName to retreive the searchfolderlist data </param>
    Private Function DeSerializeSearchFolderlist(ByVal XmlFileName As String) As List(Of SearchFolderItem)
        ' An empty list is the default. A failed read leaves it empty and does not restore the
        ' earlier content.
        m_SearchFolderlist = New List(Of SearchFolderItem)
        If File.Exists(XmlFileName) Then
            Try
                ' Open file to Xml serialization
                Dim index As New XmlSerializer(GetType(List(Of SearchFolderItem)))
                ' Create a FileStream to Xml file
                Using reader As New FileStream(XmlFileName, FileMode.Open)
                    ' Deserialize the collection from xml file.
                    m_SearchFolderlist = CType(index.Deserialize(reader), List(Of SearchFolderItem))
                End Using
            Catch ex As SerializationException
                MessageBox.Show("Erreur : " & ex.Message, "DeSerializeSearchFolderlist")
            Catch ex As System.Exception
                MessageBox.Show("Erreur : " & ex.Message, "DeSerializeSearchFolderlist")
            End Try
        End If
        Return m_SearchFolderlist
    End Function


    ''' <summary>
    ''' Adds the name to both m_ExcludeBlocklist and the list view. It does not check for
    ''' duplicates, and because each row gets a new Guid key, the same name can appear twice.
    ''' </summary>
    Private Sub TsExcludeBloc_Click(sender As Object, e As EventArgs) _
        Handles TsExcludeBloc.Click
        If LwMain.SelectedItems.Count = 1 Then
            Dim oBlockName As String = LwMain.SelectedItems(0).Text
            m_ExcludeBlocklist.Add(oBlockName)
            ' The item key is a new unique identifier.
            LwExcludeBlock.Items.Add(Guid.NewGuid.ToString, oBlockName)
            LwExcludeBlock.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Takes the name from the BlockName subitem of the single selected search result. It adds the
    ''' name only to the list view, so m_ExcludeBlocklist picks it up at the next
    ''' SerializeExcludeBlockslist.
    ''' </summary>
    Private Sub BtnAddExcludeBlock_Click(sender As Object, e As EventArgs) _
        Handles BtnAddExcludeBlock.Click
        If LwSearchFilesAndBlocks.Items.Count > 0 AndAlso LwSearchFilesAndBlocks.SelectedItems.Count = 1 Then
            Dim oBlockName As String = LwSearchFilesAndBlocks.SelectedItems.First.SubItems("BlockName").Value.ToString()
            If Not ExcludeItemExists(LwExcludeBlock, oBlockName) Then
                LwExcludeBlock.Items.Add(Guid.NewGuid.ToString, oBlockName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The rows are keyed by a new identifier, so a name is looked for in the rows' text.
    ''' </summary>
    Private Function ExcludeItemExists(ByVal Lw As UltraListView, ByVal Name As String) As Boolean
        ' Linear scan over the row text. Under Option Compare Text, "Door" and "DOOR" count as the
        ' same name.
        For Each oItem As UltraListViewItem In Lw.Items
            If oItem.Text = Name Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' A row is removed only when exactly one is selected.
    ''' </summary>
    Private Sub BtnRemoveExcludeBlock_Click(sender As Object, e As EventArgs) Handles BtnRemoveExcludeBlock.Click
        If LwExcludeBlock.SelectedItems.Count = 1 Then
            LwExcludeBlock.Items.Remove(LwExcludeBlock.SelectedItems.Item(0))
        End If
    End Sub

    Private Sub LwExcludeBlock_ItemSelectionChanged(sender As Object, e As EventArgs) Handles LwExcludeBlock.ItemSelectionChanged
        ' The button is enabled whenever at least one row is selected.
        BtnRemoveExcludeBlock.Enabled = LwExcludeBlock.SelectedItems.Count <> 0
    End Sub

    Private Sub TsExcludeFile_Click(sender As Object, e As EventArgs) Handles TsExcludeFile.Click
        ' Exactly one selected row is required. The file name comes from the FoundFileBlock column.
        If LwMain.SelectedItems.Count = 1 Then
            Dim oFileName As String = LwMain.SelectedItems(0).SubItems("FoundFileBlock").Value.ToString()
            ' As with blocks from LwMain, the name goes into both the member list and the list
            ' view without a duplicate check.
            m_ExcludeFilelist.Add(oFileName)
            LwExcludeFile.Items.Add(Guid.NewGuid.ToString, oFileName)

            LwExcludeFile.Refresh()
        End If
    End Sub

    Private Sub BtnAddExcludeFile_Click(sender As Object, e As EventArgs) Handles BtnAddExcludeFile.Click
        If LwSearchFilesAndBlocks.Items.Count > 0 AndAlso LwSearchFilesAndBlocks.SelectedItems.Count = 1 Then
            ' The selected row's Tag must hold a FindBlockItem, and its DwgFileName is the name
            ' that gets excluded.
            Dim oFileName As String = CType(LwSearchFilesAndBlocks.SelectedItems.First.Tag, FindBlockItem).DwgFileName
            If Not ExcludeItemExists(LwExcludeFile, oFileName) Then
                LwExcludeFile.Items.Add(Guid.NewGuid.ToString, oFileName)
            End If
        End If
    End Sub

    Private Sub BtnRemoveExcludeFile_Click(sender As Object, e As EventArgs) Handles BtnRemoveExcludeFile.Click
        If LwExcludeFile.SelectedItems.Count = 1 Then
            LwExcludeFile.Items.Remove(LwExcludeFile.SelectedItems.Item(0))
        End If
    End Sub

    Private Sub LwExcludeFile_ItemSelectionChanged(sender As Object, e As EventArgs) Handles LwExcludeFile.ItemSelectionChanged
        BtnRemoveExcludeFile.Enabled = LwExcludeFile.SelectedItems.Count <> 0
    End Sub

    ''' <summary>
    ''' Disables the options and the commit buttons while GetFilesAndFilesBlocks runs, but leaves
    ''' BtnRechercher enabled and focused. DoEvents pushes these state changes to the screen before
    ''' the blocking call.
    ''' </summary>
    Private Sub BtnSearchFileBlocks_Click(sender As Object, e As EventArgs) Handles BtnFindExtBlocks.Click
        BtnRechercher.Select()
        System.Windows.Forms.Application.DoEvents()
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
        System.Windows.Forms.Application.DoEvents()
        ' m_FindStop is cleared after the search returns, so its value does not carry into the
        ' next run.
        m_FindStop = False
    End Sub


    Private Sub LwSearchFileBlocks_Resize(sender As Object, e As EventArgs) Handles LwSearchFilesAndBlocks.Resize

    End Sub

    Private Sub LwSearchFileBlocks_ItemSelectionChanged(
        sender As Object,
        e As ItemSelectionChangedEventArgs
    ) Handles LwSearchFilesAndBlocks.ItemSelectionChanged
        Dim lv As UltraListView = CType(sender, UltraListView)
        ' Both exclusion buttons need exactly one selected result, which matches the checks in
        ' their click handlers.
        BtnAddExcludeBlock.Enabled = LwSearchFilesAndBlocks.SelectedItems.Count = 1
        BtnAddExcludeFile.Enabled = LwSearchFilesAndBlocks.SelectedItems.Count = 1
        ' With one selected row, the status bar shows that row's drawing file. With several, it
        ' shows the count joined directly to the text; for example, 3 rows give "3Sélectionnés".
        If e.SelectedItems.Count = 1 Then
            Dim oBlockInfo As FindBlockItem = CType(e.SelectedItems.Item(0).Tag, FindBlockItem)
            StatusBar.Panels("Status").Text = oBlockInfo.DwgFileName
        End If
        If e.SelectedItems.Count > 1 Then
            Dim olistfb As FindBlockItem = CType(e.SelectedItems.Item(0).Tag, FindBlockItem)
            StatusBar.Panels("Status").Text = e.SelectedItems.Count.ToString & "Sélectionnés"
        End If
    End Sub

    Private Sub LwSearchFileBlocks_ToolTipDisplaying(
        sender As Object,
        e As ToolTipDisplayingEventArgs
    ) Handles LwSearchFilesAndBlocks.ToolTipDisplaying
        'Add a tool tip to each ultra listview item.
        If e.IsToolTipForSubItem = False Then
            'Initialize a object to reference the item for which we will be displaying the tool tip.
            Dim item As UltraListViewItem = e.Item

            ' Item-level tooltips show "..." for a row with empty text and otherwise the
            ' DwgFileName from its FindBlockItem tag. Subitem tooltips are left unchanged.
            Dim builder As New StringBuilder
            If item.Text = System.String.Empty Then
                builder.Append("...")
            Else
                Dim oBlockInfo As FindBlockItem = CType(e.Item.Tag, FindBlockItem)
                builder.Append(oBlockInfo.DwgFileName)
            End If
            'Set the tool tip.
            e.ToolTipText = builder.ToString()
        End If
    End Sub

#Region "Gérer la liste des Path pour la création de nouveau xref"

    ''' <summary>
    ''' Adds a folder through AddLwSearchFolder, then updates and repaints the list so the new row
    ''' appears at once.
    ''' </summary>
    Private Sub BtnAddFolder_Click(sender As Object, e As EventArgs) Handles BtnAddFolder.Click
        Dim oBtn As UltraButton = CType(sender, UltraButton)
        AddLwSearchFolder()
        LwSearchFolderPath.Update()
        LwSearchFolderPath.Refresh()
    End Sub

    Private Sub BtnRemoveFolder_Click(sender As Object, e As EventArgs) Handles BtnRemoveFolder.Click
        ' Removes the first selected row. The button is then disabled when the list is empty.
        If LwSearchFolderPath.Items.Count > 0 AndAlso LwSearchFolderPath.SelectedItems.Count > 0 Then
            Dim item As UltraListViewItem
            item = CType(LwSearchFolderPath.SelectedItems(0), UltraListViewItem)
            LwSearchFolderPath.Items.Remove(item)
        End If
        BtnRemoveFolder.Enabled = LwSearchFolderPath.Items.Count > 0
        LwSearchFolderPath.Refresh()
    End Sub

    Private Sub AddLwSearchFolder()

        ' The folder dialog is rooted at the Desktop. It opens on the ChpPathBlockFiles path only
        ' when that directory exists, and otherwise with an empty start folder.
        Dim oSpc As Environment.SpecialFolder = Environment.SpecialFolder.Desktop
        Dim StartupFolder As String = String.Empty
        If Directory.Exists(ChpPathBlockFiles.Text) Then
            StartupFolder = ChpPathBlockFiles.Text
        End If
        Dim NewFolder As String = GetFolder(oSpc, "Ajouter un dossier", StartupFolder)
        ' An empty result from GetFolder adds nothing.
        If NewFolder <> String.Empty Then
            ' Exists looks up the key, and the key is the folder path, so a folder already in the
            ' list is refused with a warning.
            If LwSearchFolderPath.Items.Exists(NewFolder) Then
                System.Windows.Forms.MessageBox.Show("Ce dossier existe déjà dans la liste !.",
                                                     "Ajouter un dossier",
                                                     MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The path is used as both the key and the text. The key makes the duplicate check
            ' above work, and SerializeSearchFolderlist reads the path back from Key and Value.
            Dim item As UltraListViewItem = LwSearchFolderPath.Items.Add(NewFolder, NewFolder)
            item.Appearance.Image = Nothing
            ' Button1, which is Yes, is the default answer.
            Dim Result As DialogResult = MessageBox.Show(
                "Voulez-vous inclure les sous-dossiers",
                "Sous-dossiers",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button1)
            If Result = System.Windows.Forms.DialogResult.Yes Then
                ' The boolean stored here is what SerializeSearchFolderlist reads with CBool.
                ' Image 10 is used for Yes and image 9 for No.
                item.SubItems("IncludeSubFolders").Value = True
                item.Appearance.Image = ImageList.Images(10)
            Else
                item.SubItems("IncludeSubFolders").Value = False
                item.Appearance.Image = ImageList.Images(9)
            End If
        End If

    End Sub

#End Region

End Class
