Option Compare Text

Imports Autodesk.AutoCAD.DatabaseServices

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports LorbeNia
Imports Infragistics.Win.UltraWinListView

Partial Public Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

#Region "Private Declarations"
    'Variable contient le fichier de recherche des blocs 

    ' DwgNameFind : Variable contient le nom du ficher recherché

    Private Const PREFIX_APP_PATH As String = "AppPath.."
    Private Const PREFIX_FOLDER_PATH As String = ".." 

#End Region

#Region "  Private Methods"

    'Correction bug 2015/04/17 _2
    'Gestion du tooltips associé au listview lw
    Private Sub ListView_ToolTipDisplaying(sender As Object,
                                           e As ToolTipDisplayingEventArgs) _
        Handles LwMain.ToolTipDisplaying

        ' Vérifiez qu'il ne s'agit pas d'un tooltip pour un sous-élément.
        If e.IsToolTipForSubItem Then
            ' Sub-item tooltips keep their default text.
            Exit Sub
        End If
        Dim Lst As UltraListView = CType(sender, UltraListView)
        Dim Item As UltraListViewItem = e.Item
        Dim Msg As Text.StringBuilder = New Text.StringBuilder
        ' An empty status means the row hasn't been processed yet. Keep this text in step with
        ' ListView_ItemSelectionChanged.
        If Item.SubItems("Status").Text = String.Empty Then
            Msg.Append(String.Concat("Status : ", "..."))
        ElseIf Item.SubItems("Status").Text = ErrorStatus.SelfReferencingBlock.ToString Then
            Msg.Append(String.Concat(Item.SubItems("Status").Text, " : "))
            Msg.Append(String.Concat("Le bloc ", Item.Text, " se réfère à lui-même."))
        Else
            Msg.Append(String.Concat("bloc ", Item.Text, " : "))
            Msg.Append(Item.SubItems("Status").Text)
        End If
        e.ToolTipText = Msg.ToString
        Lst = Nothing
        Item = Nothing
        Msg = Nothing
    End Sub

    'Correction bug 2015/04/10
    Private Sub ListView_ItemSelectionChanged(ByVal sender As Object, ByVal e As Global.Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LwMain.ItemSelectionChanged
        ' A selection updates LblStatus only while m_MajBlocks is set.
        If m_MajBlocks Then
            If e.SelectedItems.Count > 0 Then
                Dim Msg As Text.StringBuilder = New Text.StringBuilder
                If e.SelectedItems(0).SubItems("Status").Text = String.Empty Then
                    Msg.Append(String.Concat("Status : ", "..."))
                ElseIf e.SelectedItems(0).SubItems("Status").Text = ErrorStatus.SelfReferencingBlock.ToString Then
                    Msg.Append(String.Concat(e.SelectedItems(0).SubItems("Status").Text, " : "))
                    Msg.Append(String.Concat("Le bloc ", e.SelectedItems(0).Text, " se réfère à lui-même."))
                Else
                    Msg.Append(String.Concat("bloc ", e.SelectedItems(0).Text, " : "))
                    Msg.Append(e.SelectedItems(0).SubItems("Status").Text)
                End If
                LblStatus.Text = Msg.ToString
            End If
        End If
    End Sub

    Private Function GetFilesAndFilesBlocks() As Boolean
#Region "Etape 5 recherche des blocs et ref"

        StatusBar.Panels("Status").Text = "Parcours les dossiers et sous-dossiers de Recherche : Veuillez patienter..."
        StatusBar.Refresh()

        ' Sorting is set before rows are added, so the search list stays in ascending order by its
        ' displayed path as it fills.
        LwSearchFilesAndBlocks.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
        For Each SubItem As UltraListViewSubItemColumn In LwSearchFilesAndBlocks.SubItemColumns
            SubItem.Sorting = Infragistics.Win.UltraWinListView.Sorting.Default
        Next

        'Liste des fichiers contenus dans le répertoire de recherche et ses sous dossiers
        m_FindError = False
        Dim FileList As List(Of String) = GetFiles()

        ' The button state is set here from m_FindError; after an error it stays in find mode.
        If m_FindError Then
            BtnFlag = ButtonFlag.btFind
            BtnRechercher.Text = "Recherche"
        Else
            BtnRechercher.Text = "Mapper les listes"
            BtnFlag = ButtonFlag.btMap
        End If
        'Parcours et recherche les blocs internes et externes contenus dans la liste de fichiers
        If FileList.Count > 0 And OptIncludeBlockInFile.Checked Then
            Dim TextBtnFind As String = BtnRechercher.Text
            BtnRechercher.Text = "Stop la recherche"
            m_FindBlockColl = GetFilesBlocks(FileList, True)
            BtnRechercher.Text = TextBtnFind
            BtnRechercher.Select()
            StatusBar.Panels("Status").Text = FindBlockColl.Count.ToString & " Référence(s) trouvée(s)"
            StatusBar.Refresh()
        End If
        If Not m_FindError Then
            BtnRechercher.Text = "Mapper les listes"
            BtnFlag = ButtonFlag.btMap
        End If
#End Region
    End Function

    'Retourne la liste des chemins encadrés dans un répertoire
    Private Function GetPath() As List(Of String)
        Dim PathList As New List(Of String)
        ' Only immediate subfolders are returned. Their rows are appended to LwSearchFolderPath
        ' without clearing earlier ones.
        Dim la As String() = System.IO.Directory.GetDirectories(ChpPathBlockFiles.Text)

        PathList.AddRange(la)
        For Each r As String In la
            LwSearchFolderPath.Items.Add(r)
        Next
        LwSearchFolderPath.Refresh()
        Return PathList
    End Function

    'Retourne la liste des fichiers encadrés dans un répertoire
    Private Function GetFiles() As List(Of String)
#Region "Etape 5 recherche des ficers"

        'Initialisation de la liste des chemins pour contenir que le chemin par défaut
        Dim FilesList As New List(Of String)
        Dim Path0 As SearchFolderItem
        Dim Paths0() As String
        Try
            'Chercher si le dossier de référence se trouve dans les chemins à scruter
            Path0 = New SearchFolderItem
            Path0.FolderName = ChpPathBlockFiles.Text
            Path0.IncludeSubFolder = OptIncludeSubFolder.Checked

            'Ajout du dossier de references
            If OptIncludeSearchList.Checked Then
                ' Each search inserts the reference folder again at the front. The Contains check
                ' below keeps its files from being listed twice.
                m_SearchFolderlist.Insert(0, Path0)
            Else
                ' With the search list off, the user's extra folders are removed from
                ' m_SearchFolderlist, not just skipped for this run.
                m_SearchFolderlist.Clear()
                m_SearchFolderlist.Add(Path0)
            End If

            Paths0 = Nothing
            If m_SearchFolderlist.Count > 0 Then
                For Each Path0 In m_SearchFolderlist
                    If Path0.IncludeSubFolder Then
                        StatusBar.Panels("Status").Text = "Parcours les dossiers et sous-dossiers de Recherche : Veuillez patienter..."
                        Paths0 = IO.Directory.GetFiles(Path0.FolderName, "*.dwg", IO.SearchOption.AllDirectories)
                    Else
                        StatusBar.Panels("Status").Text = "Parcours les dossiers de Recherche : Veuillez patienter..."
                        Paths0 = IO.Directory.GetFiles(Path0.FolderName, "*.dwg", IO.SearchOption.TopDirectoryOnly)
                    End If

                    For Each s3 In Paths0
                        ' List.Contains compares exactly and is not affected by Option Compare
                        ' Text. A file reached through two search folders is listed once only when
                        ' both path strings match character for character.
                        If Not FilesList.Contains(s3) Then FilesList.Add(s3)
                    Next
                Next
            End If

            'Ajout du dossier AppPath
            If OptIncludeAppPathFolder.Checked Then
                StatusBar.Panels("Status").Text = "Parcours le dossier SELREVEL : Veuillez patienter..."
                ' The application folder is read at top level only, whatever the subfolder option
                ' says.
                Dim AppPaths() As String = IO.Directory.GetFiles(m_SupportPath, "*.dwg", IO.SearchOption.TopDirectoryOnly)
                If AppPaths.Length > 0 Then
                    For Each s3 In AppPaths
                        If Not FilesList.Contains(s3) Then FilesList.Add(s3)
                    Next
                End If
            End If

            If FilesList.Count > 0 Then

                'Si la liste des blocs existe,
                'rechercher tout les fichiers dont le nom correposnd à un nom de bloc
                'sinon affiche tous les fichiers

                If m_ArrBlocks.Count > 0 Then
                    Dim Id As Integer
                    StatusBar.Panels("Status").Text = FilesList.Count.ToString & " Ficher(s) trouvé(s)... Recherche les références de blocs"
                    For i As Integer = 0 To m_ArrBlocks.Count - 1
                        ' LwMain rows are read by index alongside m_ArrBlocks, so row i must hold
                        ' block i and LwMain needs at least m_ArrBlocks.Count rows.
                        m_Item = LwMain.Items.Item(i)
                        m_Item.Appearance.Image = CType(ImageList.Images(0), Bitmap)
                        'extension omise
                        DwgNameFind = CStr(m_ArrBlocks.Item(i)) & ".dwg"
                        ' EqualsT reads DwgNameFind, so the field must be set just above before
                        ' Exists and Find run. Find returns the first match in FilesList order, so
                        ' files from the reference folder, added first, win over other search
                        ' folders and the application folder.
                        If FilesList.Exists(AddressOf EqualsT) Then
                            SetSubItem(FilesList.Find(AddressOf EqualsT), CType(ImageList.Images(1), Bitmap))
                            ' Id counts block names that have a matching file, not files.
                            Id += 1
                        Else
                            SetSubItem("", CType(ImageList.Images(2), Bitmap))
                        End If
                    Next
                    StatusBar.Panels("Status").Text = Id.ToString & " Référence(s) trouvée(s)"
                Else
                    StatusBar.Panels("Status").Text = "Aucun Ficher trouvé !."
                End If
            End If
        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
                m_FindError = True
        Catch Ex As IO.IOException
                m_FindError = True
        Catch Ex As UnauthorizedAccessException
                m_FindError = True
        End Try
#End Region

        Return FilesList
    End Function

    'Constitue une liste de 'FindBlockLocal' en parcourant les listes renseignant le nom et le chemin
    ' des dwgs et blk sous forme de liste de fichier, et recherche également
    'les blocs dynamique, anonymes ou internes et retourne l'ensemble constitué dans COLL
    '
    '!!!! ATTENTION :
    'IncludeBlockInFile Inclus dans la collection les Definitions de blocs trouvés dans les fichiers.
    Private Function GetFilesBlocks(ByVal FilesName As List(Of String),
                                    ByVal IncludeBlockInFile As Boolean) As FindBlockCollection
#Region "Cherche les ficiers et la reference des blocs internes et dynamique"

        Dim Coll As FindBlockCollection
        ' A non-empty collection from an earlier search is reused, so results build up across
        ' searches rather than starting over.
        If m_FindBlockColl.Count > 0 Then
            Coll = m_FindBlockColl
        Else
            Coll = New FindBlockCollection
        End If

        StatusBar.Panels("Status").Text = "Constitue une liste de Fichiers blocs : Veuillez patienter..."
        StatusBar.Refresh()
        'si la liste des fichiers contient des fichiers,
        'Ajoute les Fichiers blocs trouvés(Par le balise BrowseFolder)
        If FilesName.Count > 0 Then
            With StatusBar.Panels("ProgressBar").ProgressBarInfo
                .Value = 0
                .Minimum = 0
                ' The bar runs from 0 to the file count, one step per file.
                .Maximum = FilesName.Count
            End With
            StatusBar.Refresh()

            Dim i As Integer
            For i = 0 To FilesName.Count - 1
                Dim Item0 As New FindBlockItem(FilesName.Item(i))
                With Item0
                    ' For example, "C:\Blocs\Porte.dwg" gives the key "Porte.File".
                    .Key = IO.Path.GetFileNameWithoutExtension(FilesName.Item(i)) & "." & TypeBlock.File.ToString
                    .DwgFileName = FilesName.Item(i)
                    .DwgFileDate = IO.File.GetLastWriteTime(FilesName.Item(i))
                    .FindBlockName = String.Empty
                    .InternalBlockName = IO.Path.GetFileNameWithoutExtension(FilesName.Item(i))
                    .TypeBlock = TypeBlock.File

                    StatusBar.Panels("ProgressBar").ProgressBarInfo.Value += 1
                    StatusBar.Refresh()
                    If Coll.Exist(Item0.Key) Then
                        If Coll.DateCompare(Item0) > 0 Then
                            Coll.MajDate(Item0)
                        End If
                    Else
                        Coll.Add(Item0)
                    End If

                End With
            Next
        End If

        BtnFlag = ButtonFlag.btFindStop

        'remplit la collecion avec les définitions de blocs qui constituent la
        'liste de recherche
        'Si la lecture du ficher DWG a provoqué une exception, passe au fichier suivant.
        'si on inclut les Definitions de blocs internes alors on remplit la collecion avec les définitions de blocs
        If FilesName.Count > 0 Then
            'modif le 2015/04/13 _2
            StatusBar.Panels("Status").Text = "Recherche les blocs dans les fichiers : Veuillez patienter..."
            With StatusBar.Panels("ProgressBar").ProgressBarInfo
                .Value = 0
                .Minimum = 0
                .Maximum = FilesName.Count
            End With
            StatusBar.Refresh()
            Dim f As Integer
            For f = 0 To FilesName.Count - 1
                ' String.Replace is case-sensitive even under Option Compare Text. With the folder
                ' "C:\Blocs", "C:\Blocs\Sub\A.dwg" shows as "..\Sub\A.dwg", but a path in other
                ' casing is shown in full.
                LblStatus.Text = FilesName.Item(f).Replace(ChpPathBlockFiles.Text, PREFIX_FOLDER_PATH)
                ' This shows a zero-based index over the last index, so 10 files run from "0/9" to
                ' "9/9".
                StatusBar.Panels("Added").Text = f.ToString & "/" & (FilesName.Count - 1).ToString
                LblStatus.Refresh()

                ' Lecture du fichier et recherche des blocs Internes
                Dim BlocksColl As BlockDefinitionColl = CsBlocks.GetListBlocExt(FilesName.Item(f))
                If BlocksColl.Count > 0 Then
                    'Si on inclut les Definitions de blocs internes alors on remplit la collecion avec les définitions de blocs
                    For Each OfBlock As BlockDefinitionItem In BlocksColl
                        ' le nom du block associé à la définition (si il existe) il est contenu dans la liste "Excludelist"
                        If Not Me.Excludelist.Contains(OfBlock.BlockName) Then
                            Dim Item0 As New FindBlockItem(FilesName.Item(f))
                            With Item0
                                .DwgFileName = FilesName.Item(f)
                                .InternalBlockName = OfBlock.BlockName
                                If OfBlock.IsDynamic Then
                                    .TypeBlock = TypeBlock.DynamicBlock
                                Else
                                    .TypeBlock = TypeBlock.Block
                                End If
                                .DwgFileDate = IO.File.GetLastWriteTime(FilesName.Item(f))
                                ' The key always ends in ".File", whatever the block type, so it
                                ' shares keys with the drawing entries built above. A block
                                ' "Porte" defined in any file and the drawing Porte.dwg both give
                                ' "Porte.File", and the entry already in Coll is the one kept.
                                .Key = OfBlock.BlockName & "." & TypeBlock.File.ToString
                                ' Coll holds one entry per key across all files. A block defined
                                ' in several drawings is recorded once, and a later drawing
                                ' replaces it only when DateCompare returns a positive value.
                                ' MajLwSearchItem then refreshes the row's date, not its file
                                ' name.
                                If Coll.Exist(Item0.Key) Then
                                    If Coll.DateCompare(Item0) > 0 Then
                                        Coll.MajDate(Item0)
                                        MajLwSearchItem(Item0)
                                    End If
                                Else
                                    Coll.Add(Item0)
                                    AddLwSearchItem(Item0)
                                End If
                            End With
                        End If
                    Next
                End If
                LblSearchFileBlocks.Text = "Liste de recherche (" & LwSearchFilesAndBlocks.Items.Count.ToString & ")"
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value += 1
                StatusBar.Refresh()
                ' This lets queued UI events run between files, so a handler can set m_FindStop.
                ' The check below then ends the scan after the current file and returns the blocks
                ' gathered so far. Other handlers on the form can also run mid-scan.
                System.Windows.Forms.Application.DoEvents()
                If m_FindStop Then
                    Exit For
                End If
            Next
        End If

        If m_FindStop Then
            StatusBar.Panels("Status").Text = "Recherche stoppée..."
        Else
            StatusBar.Panels("Status").Text = "Recherche terminée..."
        End If
        StatusBar.Refresh()
        Return Coll
#End Region
    End Function

    'Mise à jour des listes de définition de blocs par blocs
    '
    ' Puis on trouve tous les blocs à définir dans la liste contenue 
    ' dans les Coll de login == Name du bloc 
    ' si le bloc est trouvé, 

    Private Function MapBlocks() As Integer
        Try
            If LwMain.Items.Count > 0 Then
                Dim BlckName As String
                StatusBar.Panels("Status").Text = LwMain.Items.Count.ToString & " Bloc(s) trouvé(s)... Recherche les références de blocs"
                'Si la liste de blocs existe
                'trouver les blocs à définir contenu dans la liste des blocs TROUVE

                If m_FindBlockColl.Count > 0 Then
                    'sinon partcourt les blocs
                    For i As Integer = 0 To LwMain.Items.Count - 1
                        m_Item = LwMain.Items(i)
                        m_Item.Appearance.Image = CType(ImageList.Images(0), Bitmap)
                        BlckName = m_Item.Text
                        Dim l As List(Of FindBlockItem) = m_FindBlockColl.FindBlockName(BlckName)
                        If l.Count > 0 Then
                            ' When several items share the name, each one overwrites the row's
                            ' sub-items, while the count rises once per match. Two matches leave
                            ' the second one displayed and add 2.
                            For Each r As FindBlockItem In l
                                With m_Item
                                    .Appearance.Image = CType(ImageList.Images(1), Bitmap)
                                    .SubItems("BlockType").Value = (r.TypeBlock.ToString)
                                    .SubItems("FoundBlock").Value = (r.InternalBlockName)
                                    .SubItems("FoundFileBlock").Value = (r.DwgFileName)
                                    .SubItems("FileDate").Value = (r.DwgFileDate)
                                    ' MapBlocks is the implicit return variable and starts at 0.
                                    ' After a caught exception, the count reached so far is
                                    ' returned.
                                    MapBlocks += 1
                                End With
                            Next
                        Else
                            SetSubItem("", CType(ImageList.Images(2), Bitmap))
                        End If
                        LwMain.Refresh()
                    Next
                    StatusBar.Panels("Status").Text = MapBlocks.ToString & " Référence(s) trouvée(s)"
                End If
            Else
                StatusBar.Panels("Status").Text = "Aucun Ficher trouvé !."
            End If
        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            m_MapFileError = True
        End Try
    End Function

    Private Function MapFilesAndBlocks() As Integer
        Dim BlckName As String
        Try
            'Parcours la liste principale des Fichiers comportant une définition de bloc 
            ' Puis on trouve tous les blocs externes à définir dans la liste contenue dans 
            ' les Coll de login == nom du ficher
            ' si le fichier est trouvé, 

            If m_ArrBlocks.Count > 0 Then
                StatusBar.Panels("Status").Text = m_FindBlockColl.Count.ToString & " Ficher(s) trouvé(s)... Recherche les références de blocs"

                'Si la liste des Fichiers existe
                'trouver les Fichiers à définir contenu dans la liste des listes des Fichier et Fichiers blocs SCANNEE
                If m_FindBlockColl.Count > 0 Then
                    'sinon partcourt les Fichiers
                    For i As Integer = 0 To m_ArrBlocks.Count - 1
                        ' Same rule: row i of LwMain must correspond to entry i of m_ArrBlocks.
                        m_Item = LwMain.Items.Item(i)
                        m_Item.Appearance.Image = CType(ImageList.Images(0), Bitmap)
                        BlckName = CStr(m_ArrBlocks(i))
                        Dim l0 As List(Of FindBlockItem) = m_FindBlockColl.FindBlockName(BlckName)
                        If l0.Count > 0 Then
                            For Each itm0 As FindBlockItem In l0
                                ' Only block definitions found inside drawings are counted here;
                                ' items of type File are skipped.
                                If itm0.TypeBlock = TypeBlock.Block Or itm0.TypeBlock = TypeBlock.DynamicBlock Then
                                    SetSubItem(itm0.InternalBlockName, CType(ImageList.Images(1), Bitmap))
                                    MapFilesAndBlocks += 1
                                End If
                            Next
                        Else
                            SetSubItem("", CType(ImageList.Images(2), Bitmap))
                        End If
                    Next
                    StatusBar.Panels("Status").Text = MapFilesAndBlocks.ToString & " Référence(s) trouvée(s)"
                End If
            Else
                StatusBar.Panels("Status").Text = "Aucun Ficher trouvé !."
            End If
        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            m_MapFileError = True
        End Try
    End Function

    Private Function MajLwSearchItem(ByVal BlockItem As FindBlockItem) As UltraListViewItem
        Dim Rst As UltraListViewItem = Nothing
        Dim Key = BlockItem.InternalBlockName & "." & BlockItem.TypeBlock.ToString
        ' This key uses the actual block type, like the keys built in AddLwSearchItem. Nothing is
        ' returned when the row isn't listed.
        If LwSearchFilesAndBlocks.Items.Exists(Key) Then
            Rst = LwSearchFilesAndBlocks.Items.Item(LwSearchFilesAndBlocks.Items.IndexOf(Key))
            Rst.SubItems("DwgFileDate").Value = BlockItem.DwgFileDate
            Rst.Appearance.Image = ImageList.Images(8)
        End If
        Return Rst
    End Function

    'SubFunction MapFiles
    Private Function AddLwSearchItem(ByVal BlockItem As FindBlockItem) As UltraListViewItem
        Dim FileName As String = BlockItem.DwgFileName.Replace(m_PathBlockFiles, PREFIX_FOLDER_PATH)
        ' The search-folder prefix is replaced first. When the application folder lies inside the
        ' search folder, the ".." form is the one shown.
        FileName = FileName.Replace(m_SupportPath, PREFIX_APP_PATH)
        Dim StrKey As String = BlockItem.InternalBlockName & "." & BlockItem.TypeBlock.ToString()
        Dim Item As UltraListViewItem = LwSearchFilesAndBlocks.Items.Add(StrKey, FileName)
        Item.Tag = BlockItem
        Item.SubItems("BlockName").Value = BlockItem.InternalBlockName
        Item.SubItems("DwgFileDate").Value = BlockItem.DwgFileDate
        Item.SubItems("BlockType").Value = BlockItem.TypeBlock
        LwSearchFilesAndBlocks.PerformAction(UltraListViewAction.SizeLastColumnToFit)
        LwSearchFilesAndBlocks.Refresh()

        Return Item
    End Function

    Private Function AddLwItem(ByVal BlockItem As FindBlockItem) As UltraListViewItem
        Dim FileName As String = BlockItem.DwgFileName.Replace(m_PathBlockFiles, PREFIX_FOLDER_PATH)
        FileName = FileName.Replace(m_SupportPath, PREFIX_APP_PATH)
        ' No key is given and rows are not checked for duplicates, so rows here cannot be looked
        ' up by key.
        Dim Itm As UltraListViewItem = LwMain.Items.Add(CStr(Nothing), FileName)

        Itm.SubItems("FoundFileBlock").Value = BlockItem.FindBlockName
        Itm.SubItems("FoundBlock").Value = BlockItem.InternalBlockName
        Itm.SubItems("FileDate").Value = BlockItem.DwgFileDate
        Itm.SubItems("BlockType").Value = BlockItem.TypeBlock
        LwMain.PerformAction(UltraListViewAction.SizeLastColumnToFit)
        LwMain.Refresh()
        Return Itm
    End Function

    Public Function EqualsT(ByVal item As [String]) As Boolean
        ' Only the file name is compared, not the folder, and Option Compare Text makes "="
        ' case-insensitive. "C:\Plans\Sub\porte.DWG" matches a DwgNameFind of "Porte.dwg".
        If IO.Path.GetFileName(item) = DwgNameFind Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub MajBlocks()

        Dim Ed As Editor
        ' An active document is required. The editor is taken before any row is processed.
        Ed = Core.Application.DocumentManager.MdiActiveDocument.Editor


        With LwMain
            ' This runs only when the list holds at least one row.
            If .Items.Count > 0 Then
                Try
                    Dim i As Integer
                    Dim PathBlock As String, NameBlock As String, NameBack As String
                    Dim types As Object
                    For i = 0 To .Items.Count - 1
                        m_Item = .Items(i)
                        m_Item.Appearance.Image = CType(ImageList.Images(0), Bitmap)
                        LwMain.Refresh()
                        PathBlock = .Items.Item(i).SubItems("FoundFileBlock").Text
                        NameBlock = .Items.Item(i).SubItems("FoundBlock").Text
                        types = .Items.Item(i).SubItems("BlockType").Value
                        NameBack = .Items.Item(i).Text

                        Me.LblStatus.Text = "---> " & PathBlock
                        ' Rows whose source path doesn't exist, or whose block or file is on the
                        ' exclusion lists, keep the neutral image and their previous status.
                        If IO.File.Exists(PathBlock) AndAlso Not LwExcludeBlock.Items.Cast(Of UltraListViewItem)().Any(Function(X) X.Text = NameBlock) _
                            AndAlso Not LwExcludeFile.Items.Cast(Of UltraListViewItem)().Any(Function(X) X.Text = PathBlock) Then
                            Dim ErrAcutal As ErrorStatus
                            ' Option Compare Text makes this comparison case-insensitive.
                            If types.ToString = "File" Then
                                ErrAcutal = CsBlocks.ReplaceExtBlock(PathBlock, NameBlock)
                            Else
                                ErrAcutal = CsBlocks.ReplaceIntBlock(PathBlock, NameBlock)
                            End If

                            If ErrAcutal = ErrorStatus.OK Then
                                m_Item.Appearance.Image = CType(ImageList.Images(6), Bitmap)
                                .Items.Item(i).SubItems("Status").Value = "Redéfini"
                            ElseIf ErrAcutal = ErrorStatus.SelfReferencingBlock Then
                                m_Item.Appearance.Image = CType(ImageList.Images(7), Bitmap)
                                .Items.Item(i).SubItems("Status").Value = ErrorStatus.SelfReferencingBlock.ToString

                            Else
                                m_Item.Appearance.Image = CType(ImageList.Images(7), Bitmap)
                                .Items.Item(i).SubItems("Status").Value = ErrAcutal.ToString
                            End If
                        End If
                        LwMain.Refresh()
                    Next
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    ' Only AutoCAD runtime exceptions are shown here, and they end the loop.
                    ' Finally puts the button back in search mode whatever the outcome.
                    Core.Application.ShowAlertDialog(ex.Message)
                Finally
                    BtnFlag = ButtonFlag.btFind
                    BtnRechercher.Text = "Recherche"
                End Try
            End If
        End With
        Me.LblStatus.Text = "Rénégère le Dessin ... "
        ' The regen runs once after all rows, and also when the list was empty.
        Ed.Regen()
        Me.LblStatus.Text = "Terminé"
    End Sub

#End Region

End Class
