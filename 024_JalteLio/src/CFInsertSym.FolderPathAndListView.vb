' Backs the symbol insertion form's CadNorm layer lookup, its option checkboxes, and a file
' browser made of a folder path combo and a file list view. CadNorm rows are copied into
' Ds_CadNorm, and GetDbAliasLayer reads them to build a LayerItem for an alias. The folder path
' runs from the combo (or the browse dialog) through LstFolderPath_Validating into
' SetListViewWithDetails. That method fills LvwFiles with items whose Tag is a FileInfo, which the
' selection, double-click and appearance code all rely on. NbFiles, m_FileExplorerPath and
' m_OldFileExplorerPath are shared between these handlers, and the folder path and option states
' are saved in the current user's registry.
Option Compare Text
#Region "Imports"
Imports MelviBex
Imports CalriBexPwDS
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports System.Environment

Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports TelreNex

Imports BellaRel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
#End Region

Partial Public Class CFInsertSym
    Inherits System.Windows.Forms.Form

#Region "METHODS"
    Private Function LoadCadNormDatas(ByVal SourceData As DsAcCadNorm) As Boolean
        ' The LED turns red and the StatusBar.Refresh call forces a repaint before the merge runs.
        ' If an exception skips the switch to lime, the LED stays red, so it marks a failed load.
        StatusBar.Panels("BindingLed").Appearance.BackColor = Drawing.Color.Red
        StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Listes Database de CadNorm..."
        StatusBar.Refresh()
        Try
            ' Clearing before merging replaces the form's CadNorm data rather than adding to it.
            ' Without the clear, rows from an earlier load would stay beside the new ones.
            Ds_CadNorm.Clear()
            Ds_CadNorm.Merge(SourceData)
            BdsCadNormAlias.EndEdit()
            StatusBar.Panels("BindingLed").Appearance.BackColor = Drawing.Color.Lime
            Return True
        Catch ex As Exception
            ' After the message the function reaches its end without a Return, so it yields False.
            ' The Finally block still clears the status text.
            MessageBox.Show("Erreur lors du chargement des Listes Database de CadNorm !." & vbCrLf & ex.Message, "LoadDbDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels("Status").Text = ""

        End Try
    End Function
    ''' <summary>
    ''' Builds a LayerItem that starts from defaults and is overwritten by the first CadNorm_Alias
    ''' row whose AliasName matches. If no row matches or the lookup throws, the caller still
    ''' receives the defaults (after a message in the error case).
    ''' </summary>
    Private Function GetDbAliasLayer(ByVal AliasName As String, ByVal DefLayerName As String, ByVal DefColorIndex As Int16, ByVal CadNormType As TypeCadNorm) As LayerItem

        Dim DbAliasLayer As New LayerItem

        Dim LayerNewName As String = AliasName

        ' A blank default layer name falls back to "0", and a zero default colour index falls back
        ' to 7. Option Compare Text makes the = test here a text comparison.
        DbAliasLayer.LayerName = CStr(IIf(DefLayerName = String.Empty, "0", DefLayerName))
        DbAliasLayer.Freeze = False
        DbAliasLayer.LayerOn = True
        DbAliasLayer.Lock = False
        DbAliasLayer.ColorIndex = CType(IIf(DefColorIndex = 0, 7, DefColorIndex), Int16)
        DbAliasLayer.LineType = "Continuous"
        ' The line weight -3 is the default given to every item that finds no alias row.
        DbAliasLayer.LineWeight = -3
        DbAliasLayer.ColorBitmap = Nothing

        Try
            If Ds_CadNorm.CadNorm_Alias.Rows.Count > 0 Then
                ' Doubling single quotes keeps the filter expression valid. For example, an alias
                ' O'Neil gives AliasName='O''Neil'. A Nothing alias is treated as empty, and only
                ' the first matching row is used.
                Dim AliasCad() As DsAcCadNorm.CadNorm_AliasRow = CType(Ds_CadNorm.CadNorm_Alias.Select("AliasName='" & If(AliasName, String.Empty).Replace("'", "''") & "'"), DsAcCadNorm.CadNorm_AliasRow())
                If AliasCad.Length > 0 Then
                    With AliasCad(0)
                        ' Eco names go through AddCadnormPrefix and SNCF names come from the
                        ' CadNorm column. For any other type LayerNewName stays equal to
                        ' AliasName, so the alias itself becomes the layer name.
                        Select Case CadNormType
                            Case MelviBex.TypeCadNorm.Eco
                                LayerNewName = AddCadnormPrefix(.LayerName, .Categorie)
                            Case MelviBex.TypeCadNorm.SNCF
                                LayerNewName = .CadNorm
                        End Select

                        With AliasCad(0)
                            DbAliasLayer.AliasName = AliasName
                            DbAliasLayer.LayerName = LayerNewName
                            DbAliasLayer.LayerNewName = LayerNewName
                            DbAliasLayer.Freeze = .Freeze
                            DbAliasLayer.LayerOn = .LayerOn
                            DbAliasLayer.Lock = .Lock
                            DbAliasLayer.ColorIndex = .ColorIndex
                            DbAliasLayer.LineType = .LineType
                            DbAliasLayer.LineWeight = .LineWeight
                            ' Every visual setting is copied from the alias row, so the
                            ' DefLayerName and DefColorIndex defaults only survive when no row
                            ' matches.
                            DbAliasLayer.ColorBitmap = Nothing

                        End With
                    End With
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'obtension de l'Alias !.", "Error GetDbAliasLayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return DbAliasLayer

    End Function
    ''' <summary>
    ''' Only names starting with "%" are changed; any other name is returned as is. When the
    ''' UsePreFixLayer registry flag is off, the "%" is simply stripped.
    ''' </summary>
    Private Function AddCadnormPrefix(ByVal LayerName As String, ByVal CategorieName As String) As String
        Dim NewLayerName As String = LayerName
        ' VB And evaluates both sides, so StartsWith runs even when the registry flag is False.
        If CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSCADNORM", "UsePreFixLayer", True) And LayerName.StartsWith("%") Then
            LayerName = LayerName.Substring(1)
            Dim PrefixPath As String = String.Empty
            ' PrefixPath stays empty, so the branch below always takes DefaultPreFixLayer from the
            ' registry.
            Dim DefaultPreFixLayer = CsRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSCADNORM", "DefaultPreFixLayer", String.Empty, False)
            If PrefixPath = String.Empty Then
                NewLayerName = DefaultPreFixLayer
            Else
                NewLayerName = PrefixPath
            End If
            ' When UseCatPreFixLayer is set, the category prefix replaces the default prefix
            ' instead of being added to it.
            If CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSCADNORM", "UseCatPreFixLayer", False) Then
                NewLayerName = CategorieName & "_"
            End If
            ' When the default prefix is also empty, the category is used anyway. For example,
            ' "%WALL" with category ARCH gives "ARCH_WALL" in that case, and gives "P_WALL" when
            ' the default prefix is "P_" and the category flag is off.
            If PrefixPath = String.Empty And NewLayerName = String.Empty Then
                NewLayerName = CategorieName & "_"
            End If
            ' Trim is applied only to the part after "%", not to the prefix.
            NewLayerName += LayerName.Trim

        ElseIf LayerName.StartsWith("%") Then
            NewLayerName = LayerName.Substring(1)
        End If
        Return NewLayerName
    End Function
    ''' <summary>
    ''' Handles the three option checkboxes in one routine, choosing the branch by control name.
    ''' </summary>
    Private Sub Options_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
         CkCtrlDatas.CheckedChanged, _
         CkEnabledPositionZ.CheckedChanged, _
         CkHideNoSymbole.CheckedChanged

        Dim NameEventSender As CheckBox = CType(sender, CheckBox)
        ' Changes made before m_FormLoaded is set, such as the initial Checked values, are
        ' ignored, so startup neither rewrites the registry nor refreshes the rows.
        If m_FormLoaded Then
            Select Case NameEventSender.Name
                ' Option Compare Text makes these name matches case-insensitive.
                Case "CkHideNoSymbole"
                    m_HideNoSymbole = CkHideNoSymbole.Checked
                    ' The context menu item CtxCacheDir is kept in step with the checkbox. This
                    ' setting is not written to the registry, unlike the two below.
                    CtxCacheDir.Checked = m_HideNoSymbole
                    If Not m_HideNoSymbole Then ShowAllMatRows() Else HiddenEmptyMat()

                Case "CkEnabledPositionZ"
                    m_EnabledPosZ = CkEnabledPositionZ.Checked

                    ' Both remaining options are saved under the SSINSERT key so that they persist
                    ' for the current user.
                    Call CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "EnabledPositionZ", m_EnabledPosZ, False)

                Case "CkCtrlDatas"
                    m_CtrlDatas = CkCtrlDatas.Checked
                    Call CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "ControleData", m_CtrlDatas, False)
            End Select
        End If

    End Sub

#End Region

#Region "Dossier Path & Chemin d'Acces"
#Region "OpenDwgEvent"


#End Region

    ''' <summary>
    ''' Created lazily on first access and then reused for the form's lifetime.
    ''' </summary>
    Private ReadOnly Property AssociateIcon() As CsGetAssociateIcon
        Get
            If _AssociateIcon Is Nothing Then
                _AssociateIcon = New CsGetAssociateIcon
            End If
            Return _AssociateIcon
        End Get
    End Property
    Public ReadOnly Property FolderIcon() As Bitmap
        Get
            ' Always returns the Details-style folder icon, whatever view LvwFiles currently uses.
            Return GetFolderIcon(UltraListViewStyle.Details)
        End Get
    End Property
    Public Property DataSource() As String
        Get
            Return m_DataSource
        End Get
        Set(ByVal value As String)
            m_DataSource = value
        End Set
    End Property


    Public Property DataSourceCatalogue() As String
        Get
            Return m_DataSourceCatalogue
        End Get
        Set(ByVal value As String)
            m_DataSourceCatalogue = value
        End Set
    End Property

#Region "GetRecent"


    ''' <summary>
    ''' Récupération de la liste des fichiers correspondant au filtre
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitLstFolderPath()
        'Récupération de la dernière valeur en date
        GetRegFileExplorerPath()
        ' Puts the saved path into the combo before validation, so the validation handler compares
        ' it against m_OldFileExplorerPath.
        LstFolderPath.Text = m_FileExplorerPath

        'revalidation de la donné, lancement des recherches
        Dim ent As New CancelEventArgs
        ' The handler is called directly with a throwaway CancelEventArgs, so a cancel it sets has
        ' no effect here. An invalid saved path is just replaced by the old value.
        LstFolderPath_Validating(LstFolderPath, ent)
        SetRecent()
    End Sub

    Private Sub SetRecent()
        ' An empty path is neither recorded nor used to rebuild the list, so the combo keeps its
        ' current items.
        If m_FileExplorerPath <> "" Then
            ' Saves the current path into the RECENT sub-key, passing 20 as the list limit, and
            ' then reloads the combo from that same key. The dropdown always mirrors the stored
            ' list.
            CsRegistre.SetRegRecent(Path.Combine("SSINSERT", "RECENT"), m_FileExplorerPath, 20)
            LstFolderPath.Items.Clear()
            Dim ListOfRecent As ArrayList = CsRegistre.GetRegRecent(Path.Combine("SSINSERT", "RECENT"))
            If ListOfRecent.Count > 0 Then
                For i As Integer = 0 To ListOfRecent.Count - 1
                    LstFolderPath.Items.Add(ListOfRecent(i))
                Next
            End If
        End If

    End Sub
#End Region

#Region "Explorer"
    ''' <summary>
    ''' The start folder is the application path when OptFolderPathSELREVEL is checked; otherwise it
    ''' is the last saved path.
    ''' </summary>
    Private Sub BtnFolderPathClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOpenFolderPath.Click

        With FolderBrowserDialog
            'Assignation de la descriptione.
            .Description = "Recherche de dossiers"
            'Assignation du chemin racine
            If OptFolderPathSELREVEL.Checked Then
                .SelectedPath = CsFileFolder.GetAppPath()
            Else
                GetRegFileExplorerPath()
                .SelectedPath = m_FileExplorerPath

            End If

            'Renvoi du Resultat
            If .ShowDialog() = DialogResult.OK Then

                'Affectation du nouveau Path
                LstFolderPath.Text = .SelectedPath
                ' m_FileExplorerPath is updated before SetRegValues, which saves the current
                ' values.
                m_FileExplorerPath = LstFolderPath.Text
                'Sauvegarde de la valeur actuel
                SetRegValues()

                SetListViewWithDetails(LstFolderPath.Text, False, True)

            End If
        End With


    End Sub

#Region "Nouvel IU"
    ''' <summary>
    ''' Records the path on focus so that Validating can tell whether it changed, and can restore it
    ''' when the entry is invalid.
    ''' </summary>
    Private Sub LstFolderPath_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFolderPath.Enter
        m_FileExplorerPath = LstFolderPath.Text
        m_OldFileExplorerPath = m_FileExplorerPath
    End Sub

    ''' <summary>
    ''' Picking an entry from the dropdown applies it at once, without waiting for the combo to lose
    ''' focus.
    ''' </summary>
    Private Sub LstFolderPath_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFolderPath.SelectionChanged
        Dim listener As New CancelEventArgs
        LstFolderPath_Validating(LstFolderPath, listener)
    End Sub


    ''' <summary>
    ''' An empty or non-existent path cancels the validation (keeping focus in the combo) and
    ''' restores the previous value. A path equal to the old one, ignoring case, reloads nothing.
    ''' </summary>
    Private Sub LstFolderPath_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles LstFolderPath.Validating

        If LstFolderPath.Text <> "" Then
            If LstFolderPath.Text.ToLower <> m_OldFileExplorerPath.ToLower Then

                'validation de l'existance du chemin d'accès
                If Directory.Exists(LstFolderPath.Text) Then

                    SetListViewWithDetails(LstFolderPath.Text, False, True)

                    'Affectation Nouvelle Valeur
                    m_FileExplorerPath = LstFolderPath.Text
                    ' The old value is advanced only after a successful load, so a later bad entry
                    ' restores the last good folder.
                    m_OldFileExplorerPath = m_FileExplorerPath

                    'Ajout des nouveau Fichiers.
                    SetRecent()

                Else
                    e.Cancel = True
                    LstFolderPath.Text = m_OldFileExplorerPath
                End If
            End If
        Else
            e.Cancel = True
            LstFolderPath.Text = m_OldFileExplorerPath
        End If

        'Selection du premier Fichiers.
        If LvwFiles.Items.Count > 0 Then
            LvwFiles.EventManager.AllEventsEnabled = False
            LvwFiles.Select()
            LvwFiles.SelectedItems.Clear()
            LvwFiles.SelectedItems.Add(LvwFiles.Items(0))
            LvwFiles.Items(0).Activate()
            LvwFiles.EventManager.AllEventsEnabled = True

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Création de la vue ListView
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitializeUI()

        'Initializes the ListView
        LvwFiles.ShowGroups = False

    End Sub
#End Region

#Region "SetListViewWihtDetails"
    ''' <summary>
    ''' Chargement
    ''' </summary>
    ''' <param name="FilePath">Chemin d'accés</param>
    ''' <param name="loadDirectories">Activations des dossiers.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SetListViewWithDetails(ByVal FilePath As String, ByVal loadDirectories As Boolean, ByVal LoadFiles As Boolean) As Boolean

        DwgPreview.BackColor = Drawing.Color.Transparent
        DwgPreview.Image = Nothing
        PreviewStatus.Text = ""
        Try

            'Met a jour l'affichage avant de renvoyer à l'utilisateur.
            LvwFiles.BeginUpdate()

            Cursor = Cursors.WaitCursor

            'Nettoyage de la Vue.
            LvwFiles.Items.Clear()


            'Si le Filtre.
            If ChpFiltre.Text <> "" Then
                ' An empty filter box keeps the previous pattern in _SpecFile rather than clearing
                ' it.
                _SpecFile = ChpFiltre.Text
            End If

            'Récupération de l'information des objets
            Dim FileList() As String = Directory.GetFiles(FilePath, _SpecFile)
            ' NbFiles counts every file that matches, even when LoadFiles is False, and
            ' ItemSelectionChanged reuses it for the status text.
            NbFiles = FileList.Length
            If NbFiles = 0 Then
                StatusBar.Panels("Status").Text = "Aucun Objet"
            Else
                StatusBar.Panels("Status").Text = FileList.Length.ToString & " Objet(s)"
            End If
            If LoadFiles And FileList.Length > 0 Then
                ' Items are collected into an array and added with a single AddRange call.
                Dim tmp(FileList.Length - 1) As UltraListViewItem

                For i As Integer = 0 To FileList.Length - 1
                    Dim CreateItem As New FileSystemEntry(FileSystemEntryType.File, FileList(i))

                    ' VB array bounds are inclusive, so this gives SubItemColumns.Count + 1 slots.
                    ' Indexes 0 to 3 are filled, so the view needs at least three sub-item
                    ' columns.
                    Dim subItemStrings(Me.LvwFiles.SubItemColumns.Count) As UltraListViewSubItem
                    For k As Integer = 0 To subItemStrings.Length - 1
                        subItemStrings(k) = New UltraListViewSubItem()
                    Next


                    Dim currentFile As New FileInfo(FileList(i))


                    subItemStrings(0).Value = FileSystemUtilities.FileSizeFromFileInfo(currentFile)
                    subItemStrings(1).Value = currentFile.Extension
                    subItemStrings(2).Value = currentFile.LastWriteTime
                    If currentFile.Extension.ToLower = ".dwg" Then
                        ' Only .dwg files get a version string; every other file gets an empty
                        ' fourth value.
                        subItemStrings(3).Value = ObjDwgThumbnail.GetDwgVersion(currentFile.FullName)
                    Else
                        subItemStrings(3).Value = ""
                    End If


                    Dim item As New UltraListViewItem(currentFile.Name, subItemStrings)
                    ' The FileInfo in Tag is what SetAppearance, the double-click handler and the
                    ' selection handler cast back.
                    item.Tag = currentFile

                    SetAppearance(item)

                    ' .sys and .dll files are listed but disabled.
                    If currentFile.Extension.ToLower = ".sys" Or currentFile.Extension.ToLower = ".dll" Then
                        item.Enabled = False
                    End If
                    tmp(i) = item

                Next

                LvwFiles.Items.AddRange(tmp)
            End If


            Return True
        Catch ex As Exception
            ' On failure NbFiles is reset, so the selection handler reports no objects.
            NbFiles = 0
            StatusBar.Panels("Status").Text = "Aucun Objet"
            MessageBox.Show(ex.Message, "SetListViewWithDetails", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

            Cursor = Cursors.Default


            LvwFiles.EndUpdate(True)
        End Try
    End Function


    ''' <summary>
    ''' Chooses an item's image from its FileInfo tag. Details and List views use small icons and
    ''' the other views use large ones.
    ''' </summary>
    Private Sub SetAppearance(ByVal item As UltraListViewItem)

        Dim itemFile As FileInfo = Nothing
        Dim DwgImg As Bitmap

        itemFile = CType(item.Tag, FileInfo)

        If itemFile IsNot Nothing Then

            Dim iconHandle As IntPtr = IntPtr.Zero
            Dim Filename As String = itemFile.FullName

            Dim extension As String = itemFile.Extension.ToLower()
            Dim bmp As Bitmap = Nothing
            Dim SizeOfIcon As IconSize = IconSize.Large

            If Me.LvwFiles.View = UltraListViewStyle.Details Or Me.LvwFiles.View = UltraListViewStyle.List Then
                SizeOfIcon = IconSize.Small
            End If

            ''si c'est un exe prendre l'icon du logiciel
            If extension.ToLower = ".exe" Or extension.ToLower = ".dll" Or extension.ToLower = ".ico" Or extension.ToLower = ".bmp" Then

                Dim fileIcon As Icon = CsGetAssociateIcon.IconFromFile(Filename, SizeOfIcon, iconHandle)


                If fileIcon IsNot Nothing Then
                    bmp = IIf(fileIcon IsNot Nothing, fileIcon.ToBitmap(), Nothing)
                    If bmp IsNot Nothing Then

                        item.Appearance.Image = bmp
                        Exit Sub
                    End If
                End If
            End If

            ' Large DWG items show their own thumbnail, stretched. In the small-icon views DWG
            ' files take the shared extension icon instead.
            If extension.ToLower = ".dwg" And SizeOfIcon = IconSize.Large Then
                DwgPreview.BackColor = System.Drawing.Color.White
                DwgImg = ObjDwgThumbnail.GetDwgThumbnail(Filename, False)
                item.Appearance.ImageBackgroundStyle = ImageBackgroundStyle.Stretched
                item.Appearance.Image = DwgImg

            Else

                ' Keys combine extension and size, for example ".pdf_Small". Items of one type
                ' then share a single Appearance, and each icon is fetched once per extension and
                ' size.
                Dim appearanceKey As String = String.Format("{0}_{1}", extension, SizeOfIcon.ToString())
                If Me.LvwFiles.Appearances.Exists(appearanceKey) Then
                    item.Appearance = Me.LvwFiles.Appearances(appearanceKey)

                Else
                    Dim newAppearance As New Infragistics.Win.Appearance()
                    newAppearance.Image = CsGetAssociateIcon.IconFromFileExtension(extension, SizeOfIcon)
                    Dim index As Integer = Me.LvwFiles.Appearances.Add(newAppearance)
                    item.Appearance = Me.LvwFiles.Appearances(index)
                End If
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Crops the centred square of the image's height out of a wider image. For 200×100 the
    ''' rectangle is (50, 0, 100, 100); for 201×100, CInt rounds 50.5 to the even 50.
    ''' </summary>
    Private Function CloneImg(ByVal DwgImg As Drawing.Bitmap) As Drawing.Bitmap
        Try
            Dim SquareBitmap As New Drawing.Bitmap(DwgImg.Height, DwgImg.Height)
            Dim Newss As New Drawing.Rectangle(CInt(((DwgImg.Width - DwgImg.Height) / 2)), 0, DwgImg.Height, DwgImg.Height)
            Return DwgImg.Clone(Newss, DwgImg.PixelFormat)
        Catch
            ' If Clone throws, for example when the image is taller than wide and the x offset is
            ' negative, the original bitmap is returned unchanged.
            Return DwgImg
        End Try

    End Function
#Region "Gestions ListView"
#Region "DOUBLE CLICK sur item"
    Private Sub LvwFiles_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) Handles LvwFiles.ItemDoubleClick

        Try
            If LvwFiles.SelectedItems.Count > 0 Then
                Dim selectedFile As FileInfo = CType(LvwFiles.SelectedItems(0).Tag, FileInfo)

                ' The file type is read from the first selected item, but the event arguments
                ' carry the active item and every selected file.
                If selectedFile.Extension.ToLower = ".dwg" Then
                    Dim DwgArgs As New DwgExplorerEventArgs
                    DwgArgs.ActiveItem = CType(LvwFiles.ActiveItem.Tag, FileInfo)
                    DwgArgs.ItemsSelected = GetListSelected(LvwFiles.SelectedItems)
                    ' DWG files are passed to the OpenDwg event subscribers rather than opened
                    ' here.
                    RaiseEvent OpenDwg(Me, DwgArgs)
                Else
                    ' Files of any other type are opened with the shell's associated application.
                    Diagnostics.Process.Start(selectedFile.FullName)
                End If
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Ouvrir le Fichier", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    ''' <summary>
    ''' Returns the FileInfo tags of the selected items, in the collection's enumeration order.
    ''' </summary>
    Private Function GetListSelected(ByVal ItemsSelected As UltraListViewSelectedItemsCollection) As List(Of FileInfo)
        Dim listFileSelected As New List(Of FileInfo)

        Dim enumDWG As UltraListViewSelectedItemsCollection.UltraListViewItemEnumerator = ItemsSelected.GetEnumerator

        Do While enumDWG.MoveNext
            Dim itemTmp As UltraListViewItem = enumDWG.Current
            listFileSelected.Add(CType(itemTmp.Tag, FileInfo))
        Loop

        Return listFileSelected
    End Function

#End Region

#Region "ItemSelectionChanged"
    Private Sub lvwFiles_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LvwFiles.ItemSelectionChanged
        Dim senderList As UltraListView = CType(sender, UltraListView)
        Dim selFile As FileInfo
        Dim selDirectory As DirectoryInfo

        ' Each selection change resets the preview status and rewrites the status bar from
        ' NbFiles. Text for the selected path is then appended after the count.
        PreviewStatus.Text = ""
        BtnReplace.Enabled = True
        If NbFiles = 0 Then
            StatusBar.Panels("Status").Text = "Aucun Objet"
            BtnReplace.Enabled = False
        Else
            StatusBar.Panels("Status").Text = NbFiles.ToString & " Objet(s)"
        End If


        ' BtnReplace's final state comes from this check, so it is enabled only while at least one
        ' item is selected.
        If e.SelectedItems.Count > 0 Then


            BtnReplace.Enabled = True

        Else
            BtnReplace.Enabled = False
        End If

        ' With several items selected, the Open tool shows the multi-open image and the number of
        ' files. Otherwise it shows the single-file look.
        If e.SelectedItems.Count > 1 Then

            Me.ToolbarManager.Tools("BtnOpen").SharedProps.AppearancesSmall.Appearance.Image = Me.ImglToolBar.Images("MultiOpen")
            Me.ToolbarManager.Tools("BtnOpen").SharedProps.StatusText = "Ouvrir " & e.SelectedItems.Count.ToString & " Fichiers"
            Me.ToolbarManager.Tools("BtnOpen").SharedProps.ToolTipText = "Ouvrir " & e.SelectedItems.Count.ToString & " Fichiers"

        Else
            Me.ToolbarManager.Tools("BtnOpen").SharedProps.AppearancesSmall.Appearance.Image = Me.ImglToolBar.Images("Open")
            Me.ToolbarManager.Tools("BtnOpen").SharedProps.StatusText = "Ouvrir"
            Me.ToolbarManager.Tools("BtnOpen").SharedProps.ToolTipText = "Ouvrir"

            If e.SelectedItems.Count > 0 Then
                selDirectory = Nothing
                selFile = Nothing

                If TypeOf e.SelectedItems(0).Tag Is DirectoryInfo Then
                    selDirectory = CType(e.SelectedItems(0).Tag, DirectoryInfo)
                    StatusBar.Panels("Status").Text = StatusBar.Panels("Status").Text & " " & selDirectory.FullName
                Else
                    selDirectory = Nothing
                End If


                If TypeOf e.SelectedItems(0).Tag Is FileInfo Then

                    selFile = CType(e.SelectedItems(0).Tag, FileInfo)

                    ' The preview pane shows a thumbnail for DWG files only; other files clear it
                    ' and get a transparent background.
                    If selFile.Extension.ToLower = ".dwg" Then
                        DwgPreview.BackColor = System.Drawing.Color.White
                        DwgPreview.Image = ObjDwgThumbnail.GetDwgThumbnail(selFile.FullName, False)
                        StatusBar.Panels("Status").Text = StatusBar.Panels("Status").Text & " " & selFile.FullName

                        ' ObjDwgThumbnail.Status is read right after GetDwgThumbnail, so it describes this
                        ' file's preview.
                        Select Case ObjDwgThumbnail.Status
                            Case BellaRel.PreviewStatus.Success : PreviewStatus.Text = ObjDwgThumbnail.DwgFormat
                            Case BellaRel.PreviewStatus.NoPreview : PreviewStatus.Text = "No Preview"
                            Case BellaRel.PreviewStatus.Error : PreviewStatus.Text = "Error"
                            Case BellaRel.PreviewStatus.NoSupported : PreviewStatus.Text = "No Supported"
                        End Select

                    Else
                        DwgPreview.BackColor = Drawing.Color.Transparent

                        DwgPreview.Image = Nothing
                        PreviewStatus.Text = ""
                    End If

                Else
                    selFile = Nothing

                End If

            End If
        End If

    End Sub


#End Region

#Region "Gestion ListView Menu Contextuel"

    ''' <summary>
    ''' Reacts only to a right click on empty space. It walks up from the deepest UI element under
    ''' the pointer through its parents until it finds a column header or runs out of parents.
    ''' </summary>
    Private Sub lvwFiles_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LvwFiles.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim hitTestPoint As New Point(e.X, e.Y)
            Dim senderList As UltraListView = CType(sender, UltraListView)
            Dim item As UltraListViewItem = senderList.ItemFromPoint(hitTestPoint, True)

            If item Is Nothing Then

                Dim element As UIElement = senderList.UIElement.ElementFromPoint(hitTestPoint)

                While element IsNot Nothing

                    If TypeOf element Is UltraListViewColumnHeaderUIElement Then
                        Dim headerElement As UltraListViewColumnHeaderUIElement = CType(element, UltraListViewColumnHeaderUIElement)

                        If headerElement IsNot Nothing Then
                            Dim column As UltraListViewSubItemColumn = headerElement.Column

                            Exit Sub
                        End If
                    End If

                    element = element.Parent
                End While
            End If
        End If
    End Sub

#End Region

#Region "ListViewChangementEtats"
    ''' <summary>
    ''' Changing the view style resets the default image and reloads the list, because icon size and
    ''' DWG thumbnails depend on the view. Nothing is reloaded while no path is set.
    ''' </summary>
    Private Sub lvwFiles_ViewChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvwFiles.ViewChanged

        If LstFolderPath.Text <> "" Then
            Dim senderList As UltraListView = CType(sender, UltraListView)
            senderList.ItemSettings.DefaultImage = GetFolderIcon(senderList.View)

            SetListViewWithDetails(LstFolderPath.Text, False, True)

        End If
    End Sub
    ''' <summary>
    ''' Groups by the first sub-item column that has a sort order. When no column is sorted, it
    ''' groups by the main column.
    ''' </summary>
    Private Sub AssignItemsToGroups()
        For i As Integer = 0 To Me.LvwFiles.SubItemColumns.Count - 1
            Dim column As UltraListViewSubItemColumn = Me.LvwFiles.SubItemColumns(i)

            If column.Sorting <> Sorting.None Then
                Me.AssignItemsToGroups(column)
                Return
            End If

        Next

        Me.AssignItemsToGroups(Me.LvwFiles.MainColumn)
    End Sub
#End Region

#End Region

#End Region

End Class
