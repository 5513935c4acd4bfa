' Lets the user choose a folder of block files, keep exclusion lists, search folders and a
' collection of found blocks, and drive a search, map and update sequence from one button. On
' load, the window size, options and block folder come from the registry, and four XML files under
' the support path are read into the list views. BtnFlag holds the state of BtnRechercher, and
' each press runs the action for that state. Setting BlocksColl rebuilds the main list. AddItem
' stores the item it creates in m_Item, and SetItem and SetSubItem then change that item. Option
' Compare Text makes string comparisons, including the Select Case on button names, ignore case.
Option Compare Text

Imports MelviBex.CsFileFolder
Imports MelviBex.CsTraitementData
Imports MelviBex.CsRegistre

Imports RenteNor.CsCadnorm
Imports TelreNex

Imports System.IO
Imports System.ComponentModel
Imports System.Environment
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinListView

Partial Public Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The block list is created before InitializeComponent, so the getter returns a list even if
    ''' BlocksColl is never set. BtnFlag starts at btNone, so the first press of BtnRechercher runs
    ''' GetFiles.
    ''' </summary>
    Public Sub New()
        m_ArrBlocks = New ArrayList
        BtnFlag = ButtonFlag.btNone
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Hidden keeps the designer from writing this runtime-only value into designer code; the same
    ''' applies to every property below.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property BlocksColl As ArrayList
        Get
            Return m_ArrBlocks
        End Get
        Set(value As ArrayList)
            ' Assigning the list at once rebuilds LwMain through SetBlocksColl, even when the same
            ' list is assigned again.
            m_ArrBlocks = value
            SetBlocksColl()
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property PathBlockFiles As String
        Get
            Return m_PathBlockFiles
        End Get
        Set(value As String)
            ' Only stores the path; the text box and m_ExistPathBlockFiles are not updated until
            ' SetValues and GetValues run.
            m_PathBlockFiles = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property SupportPath As String
        Get
            Return m_SupportPath
        End Get
        Set(value As String)
            m_SupportPath = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property XmlExcludeBlocksFilePath As String
        Get
            Return m_XmlExcludeBlocksFilePath
        End Get
        Set(value As String)
            m_XmlExcludeBlocksFilePath = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Excludelist As List(Of String)
        Get
            Return m_ExcludeBlocklist
        End Get
        Set(value As List(Of String))
            ' Replaces the list without refilling LwExcludeBlock, which SetExcludeList filled
            ' during load.
            m_ExcludeBlocklist = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property XmlExcludeFilesFilePath As String
        Get
            Return m_XmlExcludeFilesFilePath
        End Get
        Set(value As String)
            m_XmlExcludeFilesFilePath = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property FindBlockColl As FindBlockCollection
        Get
            Return m_FindBlockColl
        End Get
        Set(value As FindBlockCollection)
            m_FindBlockColl = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property XmlFindBlockCollFilePath As String
        Get
            Return m_XmlFindBlockCollFilePath
        End Get
        Set(value As String)
            m_XmlFindBlockCollFilePath = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property XmlSearchFolderFilePath As String
        Get
            Return m_XmlSearchFolderFilePath
        End Get
        Set(value As String)
            m_XmlSearchFolderFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' The order matters: GetRegValues puts the saved path in ChpPathBlockFiles, GetValues reads it
    ''' back and builds the XML paths, the next two calls deserialize from those paths, and
    ''' SetFilesAndBlocsList needs m_FindBlockColl loaded by SetExcludeList.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetRegValues()
        GetValues()
        SetValues()
        SetExcludeList()
        SetSearchFolderPathList()
        SetFilesAndBlocsList()
        LwMain.ItemSettings.TipStyle = CType(3, ItemTipStyle)
        LwMain.ViewSettingsDetails.SubItemTipStyle = CType(2, SubItemTipStyle)
        ' Set last, so the Validated handler does nothing while load code changes the text box.
        m_FormLoaded = True
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Resets the status-bar progress bar to an empty 0–100 range each time the form is shown.
        With StatusBar.Panels("ProgressBar").ProgressBarInfo
            .Value = 0
            .Minimum = 0
            .Maximum = 100
        End With
        BtnRemoveFolder.Enabled = LwSearchFolderPath.Items.Count > 0
        ' Lets pending layout messages run before the column width is computed from the list
        ' view's current width.
        Application.DoEvents()
        ' The first sub-item column takes the space the main column leaves, minus a 50-pixel
        ' margin: a list 800 wide with a 300-wide main column gives 450.
        LwMain.SubItemColumns(0).Width = LwMain.Width - LwMain.MainColumn.Width - 50
    End Sub

    Private Sub Form_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        LwMain.SubItemColumns(0).Width = LwMain.Width - LwMain.MainColumn.Width - 50
        LwSearchFilesAndBlocks.MainColumn.Width = 300
    End Sub

    Private Sub Btn_Click(sender As Object, e As EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click, BtnRechercher.Click
        Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        ' Both flags are cleared on every press, whichever button was clicked.
        m_MajBlocks = False
        m_FindStop = False
        Select Case Btn.Name
            ' OK saves only the registry settings. Apply also recomputes the XML paths and writes
            ' all four lists back to disk.
            Case "BtnOk"
                SetRegValues()
                Me.Hide()
            Case "BtnAnnuler"
                Me.Hide()
            Case "BtnAppliquer"
                SetRegValues()
                GetValues()
                SerializeExcludeBlockslist(m_XmlExcludeBlocksFilePath)
                SerializeExcludeFileslist(m_XmlExcludeFilesFilePath)
                SerializeFindBlockColl(XmlFindBlockCollFilePath)
                SerializeSearchFolderlist(XmlSearchFolderFilePath)
            Case "BtnRechercher"
                ' Each long action runs with the button disabled, so it cannot be pressed again
                ' until the call returns.
                Select Case BtnFlag
                    Case ButtonFlag.btNone
                        BtnRechercher.Enabled = False
                        GetFiles()
                        BtnRechercher.Enabled = True
                    Case ButtonFlag.btFind
                        BtnRechercher.Enabled = False
                        SetBlocksColl()
                        BtnRechercher.Enabled = True
                    Case ButtonFlag.btMap
                        BtnRechercher.Enabled = False
                        MapBlocks()
                        ' The button moves to the update state only when mapping reports no file
                        ' error. After an error it stays in the map state, so the next press maps
                        ' again.
                        If Not m_MapFileError Then
                            BtnRechercher.Text = "Met à jour des Blocs"
                            BtnFlag = ButtonFlag.btMaj
                        End If
                        BtnRechercher.Enabled = True
                    Case ButtonFlag.btMaj
                        BtnRechercher.Enabled = False
                        MajBlocks()
                        ' Set only after MajBlocks returns, and cleared again at the start of the
                        ' next press.
                        m_MajBlocks = True
                        BtnRechercher.Enabled = True
                    Case ButtonFlag.btFindStop
                        ' This state only raises m_FindStop; no other control changes here.
                        m_FindStop = True
                End Select
        End Select
    End Sub

    Private Sub BtnPathBlockFiles_Click(sender As Object, e As EventArgs) Handles BtnPathBlockFiles.Click
        Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        Dim RootFolder As SpecialFolder = SpecialFolder.Desktop
        Dim SelectedPath As String = String.Empty
        ' The folder dialog starts at the typed path only if that folder exists; otherwise it gets
        ' an empty start path.
        If Directory.Exists(ChpPathBlockFiles.Text) Then
            SelectedPath = ChpPathBlockFiles.Text
        End If
        Dim Folder As String = GetFolder(RootFolder, "Blocs", SelectedPath)
        ' An empty result means the dialog was cancelled, and the current path is kept.
        If Folder <> String.Empty Then
            m_PathBlockFiles = Folder
            m_ExistPathBlockFiles = Directory.Exists(m_PathBlockFiles)
            SetValues()
        End If
    End Sub

    ''' <summary>
    ''' Returns the folder chosen in FindPath, or an empty string when FindPath sets Cancel, which
    ''' callers use as the cancel signal.
    ''' </summary>
    Private Function GetFolder(RootFolder As SpecialFolder, FolderFind As String, SelectedPath As String) As String
        Dim Result As String = String.Empty
        Dim Cancel As Boolean
        Dim StartPath As String = SelectedPath
        Dim Title As String = "Recherche le dossier des " & FolderFind
        Dim FoundPath As String = String.Empty
        FoundPath = FindPath(Cancel, Title, StartPath)
        If Not Cancel Then
            Result = FoundPath
        End If
        Return Result
    End Function

    Private Sub ChpDirRecherche_Validated(sender As Object, e As EventArgs) Handles ChpPathBlockFiles.Validated
        ' Once the form is loaded, a validated path refreshes the derived paths, the existence
        ' flag and the field colour.
        If m_FormLoaded Then
            GetValues()
            SetValues()
        End If
    End Sub

    Private Sub ChpDirRecherche_Validating(sender As Object, e As CancelEventArgs) Handles ChpPathBlockFiles.Validating
        ' Cancelling keeps focus in the field until the text names an existing directory.
        If Not Directory.Exists(ChpPathBlockFiles.Text) Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' All values go under REG_SECTION_REDEFBLOCKS in HKEY_CURRENT_USER. The block path is taken
    ''' from the text box, not from m_PathBlockFiles.
    ''' </summary>
    Private Sub SetRegValues()
        SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "Height", Me.Height, False)
        SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "Width", Me.Width, False)
        SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptFolderPath", OptIncludeAppPathFolder.Checked, False)
        SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeSdossiers", OptIncludeSubFolder.Checked, False)
        SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeBlockInFile", OptIncludeBlockInFile.Checked, False)
        SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeSearchList", OptIncludeSearchList.Checked, False)
        SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "PathBlockFiles", ChpPathBlockFiles.Text, False)
    End Sub

    ''' <summary>
    ''' Missing values fall back to 500 by 400 pixels, all four options checked, and GetBiblioPath()
    ''' for the block folder.
    ''' </summary>
    Private Sub GetRegValues()
        Me.Height = GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "Height", 500, False)
        Me.Width = GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "Width", 400, False)
        OptIncludeAppPathFolder.Checked = GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptFolderPath", True)
        OptIncludeSubFolder.Checked = GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeSdossiers", True)
        OptIncludeBlockInFile.Checked = GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeBlockInFile", True)
        OptIncludeSearchList.Checked = GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeSearchList", True)
        m_PathBlockFiles = GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "PathBlockFiles", GetBiblioPath(), False)
        ' Copies the restored path into the text box, where GetValues reads it next.
        SetValues()
    End Sub

    ''' <summary>
    ''' Works one way, from the fields to the control. The background is pale red while
    ''' m_ExistPathBlockFiles is False.
    ''' </summary>
    Private Sub SetValues()
        ChpPathBlockFiles.Text = m_PathBlockFiles
        If m_ExistPathBlockFiles Then
            ChpPathBlockFiles.BackColor = SystemColors.Window
        Else
            ChpPathBlockFiles.BackColor = Color.FromArgb(255, 128, 128)
        End If
    End Sub

    ''' <summary>
    ''' Always returns True. The four XML file paths are built from the current support path with
    ''' AddDirSep between the folder and each file name.
    ''' </summary>
    Private Function GetValues() As Boolean
        Dim Result As Boolean = True
        m_SupportPath = GetCurrentSupportPath()
        m_XmlExcludeBlocksFilePath = AddDirSep(m_SupportPath) & "ExcludeBlocks.xml"
        m_XmlExcludeFilesFilePath = AddDirSep(m_SupportPath) & "ExcludeFiles.xml"
        m_XmlFindBlockCollFilePath = AddDirSep(m_SupportPath) & "FindBlocks.xml"
        m_XmlSearchFolderFilePath = AddDirSep(m_SupportPath) & "SearchFolder.xml"
        m_PathBlockFiles = ChpPathBlockFiles.Text
        m_ExistPathBlockFiles = Directory.Exists(m_PathBlockFiles)
        Return Result
    End Function

    Private Sub SetExcludeList()
        ' The find-block collection is loaded here as well, and SetFilesAndBlocsList depends on
        ' it.
        m_ExcludeBlocklist = DeSerializeExcludeBlockslist(m_XmlExcludeBlocksFilePath)
        m_ExcludeFilelist = DeSerializeExcludeFileslist(m_XmlExcludeFilesFilePath)
        m_FindBlockColl = DeSerializeFindBlockColl(m_XmlFindBlockCollFilePath)

        LwExcludeBlock.View = UltraListViewStyle.List
        LwExcludeBlock.ViewSettingsList.ImageSize = Size.Empty
        Dim Index As Integer = 0
        Dim BlockName As String
        ' Item keys are running indexes as strings ("0", "1", ...), so duplicate block names still
        ' get unique keys. Items are appended without clearing the view first.
        For Each BlockName In m_ExcludeBlocklist
            LwExcludeBlock.Items.Add(Index.ToString(), BlockName)
            Index += 1
        Next

        LwExcludeFile.View = UltraListViewStyle.List
        LwExcludeFile.ViewSettingsList.ImageSize = Size.Empty
        Index = 0
        For Each FileName As String In m_ExcludeFilelist
            LwExcludeFile.Items.Add(Index.ToString(), FileName)
            Index += 1
        Next
    End Sub

    Private Sub SetSearchFolderPathList()
        m_SearchFolderlist = DeSerializeSearchFolderlist(m_XmlSearchFolderFilePath)
        LwSearchFolderPath.View = UltraListViewStyle.Details
        For Each Folder As SearchFolderItem In m_SearchFolderlist
            ' The folder name is both the key and the text, so two entries with the same folder
            ' name would share one key.
            Dim Item As UltraListViewItem = LwSearchFolderPath.Items.Add(Folder.FolderName, Folder.FolderName)
            With Item
                .Appearance.Image = Nothing
                .SubItems("IncludeSubFolders").Value = Folder.IncludeSubFolder
            End With
            ' The icon shows whether sub-folders are included, taken from the same flag stored in
            ' the IncludeSubFolders column.
            If Folder.IncludeSubFolder Then
                Item.Appearance.Image = ImageList.Images(10)
            Else
                Item.Appearance.Image = ImageList.Images(9)
            End If
        Next
    End Sub

    Private Sub SetFilesAndBlocsList()
        Dim Item As FindBlockItem
        ' With saved results, the items are listed, the main column is sorted ascending,
        ' sub-column sorting is turned off, and the button moves to the map state. With no saved
        ' results, the button goes back to a plain search.
        If m_FindBlockColl.Count > 0 Then
            For Each Item In m_FindBlockColl
                AddLwSearchItem(Item)
            Next
            LwMain.MainColumn.Sorting = UltraWinListView.Sorting.Ascending
            For Each Column As UltraListViewSubItemColumn In LwMain.SubItemColumns
                Column.Sorting = UltraWinListView.Sorting.None
            Next
            LwMain.Refresh()
            BtnRechercher.Text = "Mapper les listes"
            BtnFlag = ButtonFlag.btMap
        Else
            BtnFlag = ButtonFlag.btNone
            BtnRechercher.Text = "Recherche"
        End If
        ' The count shows the items in LwSearchFilesAndBlocks, whichever branch ran.
        LblSearchFileBlocks.Text = "Liste de recherche (" & LwSearchFilesAndBlocks.Items.Count.ToString() & ")"
    End Sub

    ''' <summary>
    ''' Clears LwMain, then builds one item per block and adds them all in a single AddRange. The
    ''' array grows by one each pass: with 3 blocks it is resized to upper bounds 0, 1 and 2, ending
    ''' with 3 items.
    ''' </summary>
    Private Sub SetBlocksColl()
        ItemsClear()
        If m_ArrBlocks.Count > 0 Then
            Dim Index As Integer
            Dim Items(0) As UltraListViewItem
            LblStatus.Text = m_ArrBlocks.Count.ToString() & " Bloc(s) trouvé(s)"
            StatusBar.Panels("Status").Text = "Pressez sur le bouton Rechercher"
            BtnRechercher.Enabled = True
            For Index = 0 To m_ArrBlocks.Count - 1
                ReDim Preserve Items(Index)
                ' The item shows the block as text and keeps the block object as its Value.
                ' Because m_Item is reused, it ends up holding the last block's item.
                m_Item = New UltraListViewItem(CStr(m_ArrBlocks(Index))) With {.Value = m_ArrBlocks(Index)}
                m_Item.Appearance.Image = CType(ImageList.Images(3), Bitmap)
                Items(Index) = m_Item
            Next
            LwMain.Items.AddRange(Items)
        Else
            ' With no blocks, BtnRechercher is disabled, so no search state can be started from
            ' the button.
            LblStatus.Text = "Aucun Blocs trouvé(s)"
            StatusBar.Panels("Status").Text = ""
            BtnRechercher.Enabled = False
            ItemsClear()
        End If
    End Sub

    ''' <summary>
    ''' DoEvents lets the cleared list repaint during long loops.
    ''' </summary>
    Public Sub ItemsClear()
        LwMain.Items.Clear()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' ReDim with the column count as upper bound makes one more element than there are sub-item
    ''' columns: 2 columns give 3 sub-items. Only the first one gets a value.
    ''' </summary>
    Public Function AddItem(ItemString As String, SubItemString As String, Image As Bitmap) As UltraListViewItem
        Dim ItemIndex As Integer = LwMain.Items.Count
        ReDim m_SubItemArray(LwMain.SubItemColumns.Count)
        For Index As Integer = 0 To m_SubItemArray.Length - 1
            m_SubItemArray(Index) = New UltraListViewSubItem
        Next
        m_SubItemArray(0).Value = SubItemString
        ' The new item is kept in m_Item, so later calls to SetItem and SetSubItem change this
        ' row.
        m_Item = New UltraListViewItem(ItemString, m_SubItemArray) With {.Tag = ""}
        m_Item.Appearance.Image = Image
        LwMain.Items.Add(m_Item)
        Application.DoEvents()
        Return m_Item
    End Function

    ''' <summary>
    ''' Acts on the last item stored in m_Item, by AddItem or by SetBlocksColl's loop. With none
    ''' stored, it only pumps messages.
    ''' </summary>
    Public Sub SetItem(ItemString As String, SubItemString As String, Image As Bitmap)
        If m_Item IsNot Nothing Then
            With m_Item
                .Value = ItemString
                .Appearance.Image = Image
                .SubItems(0).Value = SubItemString
            End With
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same as SetItem, but leaves the item's main value unchanged.
    ''' </summary>
    Public Sub SetSubItem(SubItemString As String, Image As Bitmap)
        If m_Item IsNot Nothing Then
            With m_Item
                .Appearance.Image = Image
                .SubItems(0).Value = SubItemString
            End With
        End If
        Application.DoEvents()
    End Sub
End Class
