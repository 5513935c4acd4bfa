' Drives the dialog that redefines blocks. The user chooses the folder of block files, keeps
' exclusion lists and search folders, and steps through a search, map and update workflow from a
' single button. Load restores the window size, options and block folder from the registry. It
' then builds the XML file paths next to the application and fills the list views from those XML
' files. Apply writes the registry values and serializes the four lists back to XML. Option
' Compare Text makes every string comparison here case-insensitive, including the button-name
' dispatch and the status text tests.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Text

Imports Infragistics.Win.UltraWinListView

Imports SSAcTools.Interop
Imports MelviBex
Imports MelviBex.CsFileFolder
Imports MelviBex.CsRegistre
Imports MelviBex.CsMessager
Imports MelviBex.CsDialogs

Partial Public Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Block names shown in LwMain; each element is cast to String when SetBlocksColl builds the
    ''' items.
    ''' </summary>
    Private m_ArrBlocks As New ArrayList
    Private m_Total As Integer

    ''' <summary>
    ''' Selects what BtnRechercher does on its next click. SetFilesAndBlocsList sets it to btMap or
    ''' btFind during load, and a successful MapBlocks moves it to btMaj.
    ''' </summary>
    Private BtnFlag As ButtonFlag = ButtonFlag.btNone
    Private m_FindSuccess As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Assigning a collection rebuilds LwMain at once through SetBlocksColl; the value must not be
    ''' Nothing, because SetBlocksColl reads its Count.
    ''' </summary>
    Public Property BlocksColl() As ArrayList
        Get
            Return m_ArrBlocks
        End Get
        Set(ByVal value As ArrayList)
            m_ArrBlocks = value
            SetBlocksColl()
        End Set
    End Property
    Public Property PathBlockFiles() As String
        Get
            Return m_PathBlockFiles
        End Get
        Set(ByVal value As String)
            m_PathBlockFiles = value
        End Set
    End Property
    ''' <summary>
    ''' GetValues recomputes m_AppPath and the four XML paths from GetAppPath, so values set through
    ''' this setter and the Xml path setters are replaced on load and on Apply.
    ''' </summary>
    Public Property AppPath() As String
        Get
            Return m_AppPath
        End Get
        Set(ByVal value As String)
            m_AppPath = value
        End Set
    End Property
    Public Property XmlExcludeBlocksFilePath() As String
        Get
            Return m_XmlExcludeBlocksFilePath
        End Get
        Set(ByVal value As String)
            m_XmlExcludeBlocksFilePath = value
        End Set
    End Property
    ''' <summary>
    ''' Hands out the same list that SetExcludeList fills and Apply serializes; setting it does not
    ''' refresh LwExcludeBlock.
    ''' </summary>
    Public Property Excludelist() As List(Of String)
        Get
            Return m_ExcludeBlocklist
        End Get
        Set(ByVal value As List(Of String))
            m_ExcludeBlocklist = value
        End Set
    End Property
    Public Property XmlExcludeFilesFilePath() As String
        Get
            Return m_XmlExcludeFilesFilePath
        End Get
        Set(ByVal value As String)
            m_XmlExcludeFilesFilePath = value
        End Set
    End Property
    Public Property FindBlockColl() As FindBlockCollection
        Get
            Return m_FindBlockColl
        End Get
        Set(ByVal value As FindBlockCollection)
            m_FindBlockColl = value
        End Set
    End Property
    Public Property XmlFindBlockCollFilePath() As String
        Get
            Return m_XmlFindBlockCollFilePath
        End Get
        Set(ByVal value As String)
            m_XmlFindBlockCollFilePath = value
        End Set
    End Property
    Public Property XmlSearchFolderFilePath() As String
        Get
            Return m_XmlSearchFolderFilePath
        End Get
        Set(ByVal value As String)
            m_XmlSearchFolderFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' The order matters. GetValues must derive the XML paths before SetExcludeList reads them, and
    ''' SetExcludeList must load m_FindBlockColl before SetFilesAndBlocsList walks it.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Récupère puis initialise le form pour la recherche
        ' ***************************************************
        GetRegValues()
        GetValues()
        ' GetRegValues already called SetValues before GetValues computed m_ExistPathBlockFiles,
        ' so this second call gives the textbox the correct background colour.
        SetValues()
        SetExcludeList()
        SetSearchFolderPathList()
        SetFilesAndBlocsList()

        LwMain.ItemSettings.TipStyle = CType(3, ItemTipStyle)
        LwMain.ViewSettingsDetails.SubItemTipStyle = CType(2, SubItemTipStyle)

        ' Until this is set, ChpDirRecherche_Validated returns at once, so validation events
        ' raised during load do not rerun GetValues.
        m_FormLoaded = True
    End Sub
    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The status bar progress is reset to an empty 0 to 100 range each time the form is shown.
        With StatusBar.Panels("ProgressBar").ProgressBarInfo
            .Value = 0
            .Minimum = 0
            .Maximum = 100
        End With

        ' A folder can only be removed when the search folder list has entries.
        BtnRemoveFolder.Enabled = LwSearchFolderPath.Items.Count > 0

        Application.DoEvents()

        With LwMain
            ' The sub-item column takes the width left after the main column, less a 50-pixel
            ' margin; for example an 800-pixel list with a 300-pixel main column gives 450.
            .SubItemColumns(0).Width = .Width - .MainColumn.Width - 50
        End With
    End Sub
    Private Sub Form_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        With LwMain
            .SubItemColumns(0).Width = .Width - .MainColumn.Width - 50
        End With
        With LwSearchFilesAndBlocks
            ' The main column of the search list returns to 300 pixels after every resize.
            .MainColumn.Width = 300
        End With
    End Sub
    ''' <summary>
    ''' A single handler serves four buttons and dispatches on the sender's control Name.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click, BtnRechercher.Click
        Dim Btn As Infragistics.Win.Misc.UltraButton
        Dim BtnName As String

        Btn = CType(sender, Infragistics.Win.Misc.UltraButton)

        ' Both flags are reset on every click, so m_MajBlocks is True only after the btMaj branch
        ' runs. The btFindStop branch sets m_FindStop again after this reset.
        m_MajBlocks = False ' On n'est pas en mise à jour des blocs
        m_FindStop = False ' Recherche non interrompue

        BtnName = Btn.Name

        Select Case BtnName
            Case "BtnAnnuler"
                Me.Hide()
            Case "BtnOk"
                ' OK saves only the registry values; the lists are written to XML only by Apply.
                SetRegValues()
                Me.Hide()
            Case "BtnAppliquer"
                SetRegValues()
                ' GetValues rereads the textbox and rebuilds the XML paths before the four lists
                ' are serialized to them.
                GetValues()
                SerializeExcludeBlockslist(m_XmlExcludeBlocksFilePath)
                SerializeExcludeFileslist(m_XmlExcludeFilesFilePath)
                SerializeFindBlockColl(Me.XmlFindBlockCollFilePath)
                SerializeSearchFolderlist(Me.XmlSearchFolderFilePath)
            Case "BtnRechercher"
                Select Case BtnFlag
                    Case ButtonFlag.btNone
                        ' The button stays disabled during each long step, because AddItem,
                        ' SetItem and ItemsClear call DoEvents, which would otherwise let a second
                        ' click start the same step again.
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
                        ' The workflow advances to the update stage only when mapping reports no
                        ' map file error; otherwise the button stays on btMap and the user can
                        ' retry.
                        If Not m_MapFileError Then
                            BtnRechercher.Text = "Met à jour des Blocs"
                            BtnFlag = ButtonFlag.btMaj
                        End If
                        BtnRechercher.Enabled = True
                    Case ButtonFlag.btMaj
                        BtnRechercher.Enabled = False
                        MajBlocks()
                        m_MajBlocks = True ' On est en mise à jour des blocs
                        BtnRechercher.Enabled = True

                    ' Here the click only raises the stop flag for the search that is running; the
                    ' next click on any of the four buttons clears it again.
                    Case ButtonFlag.btFindStop
                        m_FindStop = True ' On interrompt la recherche

                End Select

        End Select

    End Sub
    Private Sub BtnPathBlockFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPathBlockFiles.Click
        ' Obtiens le chemin des fichiers contenant les blocs à redéfinir
        ' **************************************************************
        Dim BtnBrws As Infragistics.Win.Misc.UltraButton
        Dim RootFolder As Environment.SpecialFolder
        Dim PreviousFolder As String
        Dim NewFolder As String

        BtnBrws = CType(sender, Infragistics.Win.Misc.UltraButton)

        RootFolder = Environment.SpecialFolder.Desktop

        PreviousFolder = String.Empty
        ' The browse dialog opens on the current folder only when the typed path exists; otherwise
        ' it gets an empty starting path.
        If Directory.Exists(ChpPathBlockFiles.Text) Then PreviousFolder = ChpPathBlockFiles.Text

        NewFolder = GetFolder(RootFolder, "Blocs", PreviousFolder)

        ' GetFolder returns an empty string on cancel, and in that case the current folder and
        ' textbox are left unchanged.
        If NewFolder <> String.Empty Then
            m_PathBlockFiles = NewFolder
            ' The existence test is refreshed before SetValues so the textbox colour matches the
            ' new folder.
            m_ExistPathBlockFiles = Directory.Exists(m_PathBlockFiles)
            SetValues()
        End If
    End Sub
    ''' <summary>
    ''' Returns the chosen path, or an empty string if the user cancels. FolderFind is inserted into
    ''' the prompt; for example "Blocs" gives "Recherche le dossier des Blocs".
    ''' </summary>
    Private Function GetFolder(ByVal RootFolder As Environment.SpecialFolder, ByVal FolderFind As String, ByVal SelectedPath As String) As String
        ' Sélectionne un dossier puis retourne le chemin choisi
        ' *****************************************************
        Dim Path As String
        Dim Cancel As Boolean
        Dim Msg As String

        GetFolder = String.Empty
        Path = String.Empty : Cancel = False

        Msg = "Recherche le dossier des " & FolderFind
        Path = MelviBex.CsFileFolder.FindPath(Cancel, Msg, SelectedPath)

        If Not Cancel Then GetFolder = Path

    End Function
    ''' <summary>
    ''' Validated fires only when Validating did not cancel, so the typed folder exists at this
    ''' point and GetValues sets m_ExistPathBlockFiles to True.
    ''' </summary>
    Private Sub ChpDirRecherche_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpPathBlockFiles.Validated
        ' Met à jour les valeurs à partir du dossier saisi
        ' ************************************************
        If Not m_FormLoaded Then Exit Sub

        GetValues()
        SetValues()

    End Sub
    ''' <summary>
    ''' Setting Cancel keeps focus in the textbox until an existing folder is typed.
    ''' </summary>
    Private Sub ChpDirRecherche_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpPathBlockFiles.Validating
        ' Teste si le dossier entré existe bien
        ' *************************************
        If Directory.Exists(ChpPathBlockFiles.Text) Then Exit Sub
        ' Le dossier entré n'existe pas, on annule la saisie pour se repositionner sur le champs de saisie
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Every value goes under REG_SECTION_REDEFBLOCKS in HKEY_CURRENT_USER. The block folder saved
    ''' is the textbox text, not m_PathBlockFiles.
    ''' </summary>
    Private Sub SetRegValues()
        ' Sauvegarde les valeurs dans le registre
        ' ***************************************
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "Height", Me.Height, False)
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "Width", Me.Width, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptFolderPath", OptIncludeAppPathFolder.Checked, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeSdossiers", OptIncludeSubFolder.Checked, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeBlockInFile", OptIncludeBlockInFile.Checked, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeSearchList", OptIncludeSearchList.Checked, False)
        SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "PathBlockFiles", ChpPathBlockFiles.Text, False)
    End Sub
    ''' <summary>
    ''' When a value is absent the defaults apply: height 500, width 400, all four options checked,
    ''' and the block folder from GetBiblioPath.
    ''' </summary>
    Private Sub GetRegValues()
        ' Récupère les valeurs dans le registre
        ' *************************************
        Me.Height = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "Height", 500, False)
        Me.Width = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "Width", 400, False)
        OptIncludeAppPathFolder.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptFolderPath", True)
        OptIncludeSubFolder.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeSdossiers", True)
        OptIncludeBlockInFile.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeBlockInFile", True)
        OptIncludeSearchList.Checked = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "OptIncludeSearchList", True)
        m_PathBlockFiles = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REDEFBLOCKS, "PathBlockFiles", MelviBex.CsFileFolder.GetBiblioPath, False)

        SetValues()
    End Sub
    ''' <summary>
    ''' Copies m_PathBlockFiles to the textbox and colours it from m_ExistPathBlockFiles. That flag
    ''' must already be up to date, because it is not recomputed here; a pink background marks a
    ''' missing folder.
    ''' </summary>
    Private Sub SetValues()
        ChpPathBlockFiles.Text = m_PathBlockFiles
        If m_ExistPathBlockFiles Then
            ChpPathBlockFiles.BackColor = System.Drawing.SystemColors.Window
        Else
            ChpPathBlockFiles.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
        End If
    End Sub
    ''' <summary>
    ''' Always returns True. The four XML files (ExcludeBlocks, ExcludeFiles, FindBlocks and
    ''' SearchFolder) sit in the application folder, joined with AddDirSep. The block folder and its
    ''' existence flag are taken from the textbox.
    ''' </summary>
    Private Function GetValues() As Boolean
        Dim ReturnValue As Boolean = True

        m_AppPath = MelviBex.CsFileFolder.GetAppPath()
        m_XmlExcludeBlocksFilePath = MelviBex.CsFileFolder.AddDirSep(m_AppPath) & "ExcludeBlocks.xml"
        m_XmlExcludeFilesFilePath = MelviBex.CsFileFolder.AddDirSep(m_AppPath) & "ExcludeFiles.xml"
        m_XmlFindBlockCollFilePath = MelviBex.CsFileFolder.AddDirSep(m_AppPath) & "FindBlocks.xml"
        m_XmlSearchFolderFilePath = MelviBex.CsFileFolder.AddDirSep(m_AppPath) & "SearchFolder.xml"
        m_PathBlockFiles = ChpPathBlockFiles.Text
        m_ExistPathBlockFiles = Directory.Exists(m_PathBlockFiles)
        Return ReturnValue
    End Function

#Region "SetExcludeList"
    ''' <summary>
    ''' m_FindBlockColl is also loaded here, which is why SetFilesAndBlocsList must run after this
    ''' method.
    ''' </summary>
    Private Sub SetExcludeList()
        ' Récupère les listes d'exclusion et les blocs trouvés
        ' ****************************************************
        ' On récupère dans les fichiers XML les listes des blocs et des fichiers à exclure de la recherche
        m_ExcludeBlocklist = DeSerializeExcludeBlockslist(m_XmlExcludeBlocksFilePath)
        m_ExcludeFilelist = DeSerializeExcludeFileslist(m_XmlExcludeFilesFilePath)

        ' On récupère dans le fichier XML la liste des éléments (blocs) trouvés lors de recherches
        ' antérieures
        m_FindBlockColl = DeSerializeFindBlockColl(m_XmlFindBlockCollFilePath)

        ' On affiche les listes d'exclusion dans les listviews correspondants
        LwExcludeBlock.View = UltraListViewStyle.List
        ' An empty image size makes the list show names without icons.
        LwExcludeBlock.ViewSettingsList.ImageSize = New Size
        Dim Ind As Integer = 0
        For Each StrExcludeBlock As String In m_ExcludeBlocklist
            ' Keys are running indexes "0", "1" and so on rather than the names, so the exclusion
            ' list itself never produces a duplicate key.
            LwExcludeBlock.Items.Add(Ind.ToString, StrExcludeBlock)
            Ind += 1
        Next

        LwExcludeFile.View = UltraListViewStyle.List
        LwExcludeFile.ViewSettingsList.ImageSize = New Size
        Ind = 0
        For Each StrExcludeFile As String In m_ExcludeFilelist
            LwExcludeFile.Items.Add(Ind.ToString, StrExcludeFile)
            Ind += 1
        Next
    End Sub
#End Region
    Private Sub SetSearchFolderPathList()
        ' Récupère la liste des dossiers de recherche
        ' *******************************************
        ' On récupère dans le fichier XML la liste des dossiers de recherche
        ' et on l'affiche dans le Listview correspondant
        m_SearchFolderlist = DeSerializeSearchFolderlist(m_XmlSearchFolderFilePath)

        ' Each folder is keyed by its name and shows image 10 when subfolders are included or
        ' image 9 when they are not; the same flag is stored in the IncludeSubFolders sub-item.
        LwSearchFolderPath.View = UltraListViewStyle.Details
        For Each SearchFolderItem As SearchFolderItem In m_SearchFolderlist
            Dim Item As UltraListViewItem = LwSearchFolderPath.Items.Add(SearchFolderItem.FolderName, SearchFolderItem.FolderName)
            With Item
                .Appearance.Image = Nothing
                .SubItems("IncludeSubFolders").Value = SearchFolderItem.IncludeSubFolder
                If SearchFolderItem.IncludeSubFolder Then
                    Item.Appearance.Image = ImageList.Images(10)
                Else
                    Item.Appearance.Image = ImageList.Images(9)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Results saved from earlier searches send the workflow straight to the map stage; with no
    ''' saved results it starts at the find stage. Either way, load never leaves BtnFlag at btNone.
    ''' </summary>
    Private Sub SetFilesAndBlocsList()
        ' Initialise la liste de la recherche 'Fichiers et Blocks' dans la liste 'LwSearchFilesAndBlocks'
        ' ************************************************************************************************
        ' On affiche les éléments (blocs) trouvés lors de recherches antérieures et on
        ' met à jour le Flag du bouton Recherche
        If m_FindBlockColl.Count > 0 Then
            For Each ColItem As FindBlockItem In m_FindBlockColl
                AddLwSearchItem(ColItem)
            Next

            With LwMain
                ' The list is sorted by block name only; sorting is cleared on every sub-item
                ' column.
                .MainColumn.Sorting = Sorting.Ascending
                For Each col As UltraListViewSubItemColumn In .SubItemColumns
                    col.Sorting = Sorting.None
                Next
                .Refresh()
            End With

            With BtnRechercher
                .Text = "Mapper les listes"
                BtnFlag = ButtonFlag.btMap
            End With

        Else
            BtnFlag = ButtonFlag.btFind

            With BtnRechercher
                .Text = "Recherche"
            End With

        End If
        With LblSearchFileBlocks
            ' The label counts the entries of LwSearchFilesAndBlocks, not those of
            ' m_FindBlockColl.
            .Text = "Liste de recherche (" & LwSearchFilesAndBlocks.Items.Count.ToString & ")"
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds LwMain from m_ArrBlocks. Each name becomes both the item text and its Value, with
    ''' image 3. With no blocks the search button is disabled. Afterwards m_Item refers to the last
    ''' block added, so SetItem and SetSubItem act on that one.
    ''' </summary>
    Private Sub SetBlocksColl()
        ItemsClear()
        If m_ArrBlocks.Count > 0 Then
            With LblStatus
                .Text = m_ArrBlocks.Count.ToString & " Bloc(s) trouvé(s)"
            End With
            StatusBar.Panels("Status").Text = "Pressez sur le bouton Rechercher"
            BtnRechercher.Enabled = True
            Dim Arr(0) As UltraListViewItem
            Dim Ind As Integer
            For Ind = 0 To m_ArrBlocks.Count - 1
                ' The array grows by one slot per block (three blocks give sizes 1, 2 and 3), and
                ' AddRange then adds every item in one call.
                ReDim Preserve Arr(Ind)
                m_Item = New UltraListViewItem(CType(m_ArrBlocks(Ind), String))
                m_Item.Value = m_ArrBlocks(Ind)
                m_Item.Appearance.Image = CType(ImageList.Images(3), Bitmap)
                Arr(Ind) = m_Item
            Next
            LwMain.Items.AddRange(Arr)
        Else
            With LblStatus
                .Text = "Aucun Blocs trouvé(s)"
            End With

            StatusBar.Panels("Status").Text = ""
            BtnRechercher.Enabled = False

            ItemsClear()
        End If
    End Sub

    Public Sub ItemsClear()
        LwMain.Items.Clear()
        ' DoEvents lets the cleared list repaint at once.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' ReDim gives an upper bound of SubItemColumns.Count, so two columns produce three sub-items;
    ''' only the first is filled. The new item becomes m_Item, which SetItem and SetSubItem then
    ''' update.
    ''' </summary>
    Public Function AddItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Bitmap) As UltraListViewItem
        ' Array needs to be big enough to hold itself plus subitems
        ReDim m_SubItemArray(LwMain.SubItemColumns.Count)
        For I As Integer = 0 To m_SubItemArray.Length - 1
            m_SubItemArray(I) = New UltraListViewSubItem
        Next

        ' Now fill in the values (column 0 next to image) and add the item
        m_SubItemArray(0).Value = SubItemString

        m_Item = New UltraListViewItem(CType(ItemString, String), m_SubItemArray)
        m_Item.Tag = ""

        m_Item.Appearance.Image = Image
        LwMain.Items.Add(m_Item)

        Application.DoEvents()
        Return m_Item
    End Function
    ''' <summary>
    ''' Changes the text, image and first sub-item of m_Item, which is the item most recently
    ''' created by AddItem or SetBlocksColl; when there is none, only DoEvents runs.
    ''' </summary>
    Public Sub SetItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Bitmap)
        If Not m_Item Is Nothing Then
            With m_Item
                .Value = ItemString
                .Appearance.Image = Image
                .SubItems(0).Value = SubItemString
            End With
        End If

        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Like SetItem, but keeps the item text and changes only its image and first sub-item.
    ''' </summary>
    Public Sub SetSubItem(ByVal SubItemString As String, ByVal Image As Bitmap)
        If Not m_Item Is Nothing Then
            With m_Item
                .Appearance.Image = Image
                .SubItems(0).Value = SubItemString
            End With
        End If

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the tooltip for main items only; sub-item tooltips keep their default. The text comes
    ''' from the Status sub-item: empty gives a placeholder, the AutoCAD SelfReference error name
    ''' gives a self-reference message, and anything else is shown after the block name.
    ''' </summary>
    Private Sub ListView_ToolTipDisplaying(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ToolTipDisplayingEventArgs) Handles LwMain.ToolTipDisplaying
        Dim Item As UltraListViewItem
        Dim ToolTipText As New StringBuilder
        If Not e.IsToolTipForSubItem Then
            Item = e.Item
            If Item.SubItems("Status").Text = String.Empty Then
                ToolTipText.Append("Status : ...")
            ElseIf Item.SubItems("Status").Text = Autodesk.AutoCAD.Runtime.ErrorStatus.SelfReference.ToString Then
                ToolTipText.Append(Item.SubItems("Status").Text & " : ")
                ToolTipText.Append("Le bloc " & Item.Text & " se réfère à lui-même.")
            Else
                ToolTipText.Append("bloc " & Item.Text & " : ")
                ToolTipText.Append(Item.SubItems("Status").Text)
            End If
            e.ToolTipText = ToolTipText.ToString
        End If
    End Sub
End Class
