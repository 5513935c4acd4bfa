' Part of the CFInsertSym form that runs its file list view, toolbar, filter box and bulk rename.
' Items are sorted by a comparer that puts folders before files and then compares the sort
' column's value. Grouping puts each item into a date bucket, size bucket, text group or
' first-letter group, and stores an ordinal or the text in the group Tag so that a second comparer
' can order the groups. Toolbar clicks are dispatched by tool key to refresh, open, selection,
' preset-filter and info actions; the filter box uses its Tag as the last loaded filter so the
' list reloads only on a real change. Option Compare Text makes every `=` and Select Case string
' test in this file case-insensitive.
Option Compare Text

Imports GaldaNex
Imports TelreNex
Imports MelviBex
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class CFInsertSym
    Inherits Form


#Region "Sort Columns ListView"
    ''' <summary>
    ''' Sorts list view items. The column given at construction decides which value is compared and
    ''' whether the result is reversed for descending order.
    ''' </summary>
    Public Class FileSystemSortComparer
        Implements System.Collections.IComparer
        ''' <summary>
        ''' Can be a main column or a sub-item column; Compare tries a cast to each kind to pick
        ''' where the value comes from.
        ''' </summary>
        Private column As UltraWinListView.UltraListViewColumnBase

        Public Sub New(ByVal column As UltraWinListView.UltraListViewColumnBase)
            Me.column = column
        End Sub

        ''' <summary>
        ''' The folder-versus-file rule is applied before the sort direction, so folders stay above
        ''' files even in descending order. Only the value comparison at the end is negated.
        ''' </summary>
        Public Overridable Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

            ' Provide sorting information
            ' Rule #1: Sort by type
            ' Rule #2: Sort by column index/value
            Dim xItem As UltraWinListView.UltraListViewItem = CType(x, UltraWinListView.UltraListViewItem), yItem As UltraWinListView.UltraListViewItem = CType(y, UltraWinListView.UltraListViewItem)

            ' If the two objects are identical, we can just leave things alone.
            '
            If xItem Is yItem Then
                Return 0
            End If

            ' RULE #1: Sort by type

            If TypeOf xItem.Tag Is System.IO.DirectoryInfo AndAlso TypeOf yItem.Tag Is System.IO.FileInfo Then
                Return -1
            ElseIf TypeOf xItem.Tag Is System.IO.FileInfo AndAlso TypeOf yItem.Tag Is System.IO.DirectoryInfo Then
                Return 1
            End If

            ' RULE #2: Sort by column index/value
            Dim result As Integer = 0
            ' For the column kinds used here, one of these two casts succeeds. The item's own
            ' Value is used for the main column, otherwise the matching sub-item's Value.
            Dim column As UltraWinListView.UltraListViewMainColumn = TryCast(Me.column, UltraWinListView.UltraListViewMainColumn)
            Dim subItemColumn As UltraWinListView.UltraListViewSubItemColumn = TryCast(Me.column, UltraWinListView.UltraListViewSubItemColumn)
            Dim xValue As Object = If(column IsNot Nothing, xItem.Value, xItem.SubItems(subItemColumn).Value)
            Dim yValue As Object = If(column IsNot Nothing, yItem.Value, yItem.SubItems(subItemColumn).Value)

            ' A Nothing value sorts before any real value. These early returns skip the descending
            ' flip, so empty cells stay on top in both directions.
            If xValue Is Nothing And yValue Is Nothing Then
                Return 0
            ElseIf xValue Is Nothing And yValue IsNot Nothing Then
                Return -1
            ElseIf xValue IsNot Nothing And yValue Is Nothing Then
                Return 1
            Else
                ' CompareTo of the runtime type decides the order, so Long sizes compare
                ' numerically and dates chronologically.
                Dim x_comparable As System.IComparable = xValue
                Dim y_comparable As System.IComparable = yValue

                If Nothing IsNot x_comparable And Nothing IsNot y_comparable Then
                    result = x_comparable.CompareTo(y_comparable)
                End If
                ' Example: sizes 100 and 2048 give a negative result; with Descending it becomes
                ' positive, so 2048 is listed first.
                Return IIf(Me.column.Sorting = UltraWinListView.Sorting.Descending, result * -1, result)
            End If

        End Function
    End Class
#End Region


#Region "Group Listview Column"
    ''' <summary>
    ''' Rebuilds all groups from scratch for the given column. The groups are cleared first, so
    ''' groups from an earlier column never remain; if ShowGroups is off, the view is simply left
    ''' with no groups. Each item gets a key and an ordinal tag through GetGroup, and at the end the
    ''' groups are sorted by Tag with GroupByValueSortComparer.
    ''' </summary>
    Private Sub AssignItemsToGroups(ByVal column As UltraWinListView.UltraListViewColumnBase)

        LvwFiles.Groups.Clear()

        If LvwFiles.ShowGroups Then
            ' Assign each item to a group based on the contents of the item
            ' Rule #1: Create custom groups for date values
            '
            For i As Integer = 0 To LvwFiles.Items.Count - 1
                Dim item As UltraWinListView.UltraListViewItem = LvwFiles.Items(i)
                Dim value As Object = Nothing
                Dim key As String = String.Empty
                Dim tagValue As Object = Nothing

                ' The main column groups by the item's Text; any other column groups by the value
                ' of the sub-item with the same key.
                If TypeOf column Is UltraWinListView.UltraListViewMainColumn Then
                    value = item.Text
                Else
                    ' Takes the value of subitem if it's not a mainitem column
                    value = item.SubItems(column.Key).Value
                End If

                ' Assign the item to a group
                '
                If column.DataType Is GetType(Date) Then


                    ' Only the calendar date is kept, and the buckets are tested in order, so the
                    ' first match wins. Tags 0 to 6 run from newest to oldest. Example: if today
                    ' is the 15th, a date on the 10th is neither today nor yesterday but is later
                    ' than the 8th, so it goes to "In the last week" with tag 2.
                    Dim d As Date = CDate(value)

                    ' Set the assignment key and tag for the group
                    '
                    d = d.Date
                    If d = Date.Today Then
                        key = "Today"
                        tagValue = 0
                    ElseIf d = Date.Today.AddDays(-1) Then
                        key = "Yesterday"
                        tagValue = 1
                    ElseIf d > Date.Today.AddDays(-7) Then
                        key = "In the last week"
                        tagValue = 2
                    ElseIf d.Month = Date.Today.Month AndAlso d.Year = Date.Today.Year Then
                        key = "Earlier this month"
                        tagValue = 3
                    ElseIf d.Year = Date.Today.Year Then
                        key = "Earlier this year"
                        tagValue = 4
                    ElseIf d.Year = Date.Today.Year - 1 Then
                        key = "Last year"
                        tagValue = 5
                    Else
                        key = "A long time ago"
                        tagValue = 6
                    End If

                ElseIf column.Key = "Size" Then

                    ' A missing size counts as 0. The limits are 64 KiB, 128 KiB, 1 MiB, 100 MiB
                    ' and 1,000,000 MiB, each exclusive. Example: 200000 bytes fails the 128 KiB
                    ' test and passes the 1 MiB test, so it lands in "Medium" with tag 3.
                    Dim value2 As Long = CType(IIf(value Is Nothing, 0, value), Long)

                    ' Set the assignment key and tag for the group
                    '
                    If TypeOf item.Tag Is System.IO.DirectoryInfo Then
                        ' Folders are tested before any size. Tag 99 is above every size ordinal,
                        ' so the Folders group sorts after all size groups.
                        key = "Folders"
                        tagValue = 99
                    ElseIf value2 = 0 Then
                        key = "Zero"
                        tagValue = 0
                    ElseIf value2 < 65536 Then
                        key = "Tiny"
                        tagValue = 1
                    ElseIf value2 < 131072 Then
                        key = "Small"
                        tagValue = 2
                    ElseIf value2 < 1048576 Then
                        key = "Medium"
                        tagValue = 3
                    ElseIf value2 < 104857600 Then
                        key = "Large"
                        tagValue = 4
                    ElseIf value2 < 1048576000000 Then
                        key = "Gigantic"
                        tagValue = 5
                    Else
                        key = "So inconceivably humongous that to even glance at the file sideways causes immediate and irreversible brain damage"
                        tagValue = 6
                    End If

                ElseIf column.Key = "Type" Or column.Key = "Attributes" Then

                    ' No tag is set here, so GetGroup uses the text itself as the tag and these
                    ' groups sort alphabetically.
                    key = CType(value, String)

                Else

                    ' A main column groups by its upper-cased first character; empty text goes to
                    ' the " " group. Example: "readme.txt" goes to "R". Any other sub-item column
                    ' leaves the key empty, so all of its items share one " " group.
                    If TypeOf column Is UltraWinListView.UltraListViewMainColumn Then

                        key = CType(value, String)
                        key = CType(IIf(key.Length > 0, key.Substring(0, 1), " "), String)
                        key = key.ToUpper()

                    End If

                End If

                ' Items that produce the same key reuse the same group instead of creating a
                ' duplicate.
                item.Group = Me.GetGroup(key, tagValue)
            Next i

            ' Sort the groups using our custom sort comparer
            '
            LvwFiles.Groups.Sort(New GroupByValueSortComparer())
        End If


    End Sub

    ' Get the group to place the specified item in. If the group doesn't exist, it will be created and
    ' given the specified tag value.
    '
    Private Function GetGroup(ByVal key As String, ByVal tagValue As Object) As UltraWinListView.UltraListViewGroup

        ' An empty or Nothing key is mapped to " ", so all such items share one group. A Nothing
        ' tag falls back to the key, which gives alphabetical order for text groups.
        If key Is Nothing OrElse key.Length = 0 Then key = " "
        If tagValue Is Nothing Then tagValue = key
        ' Does the group already exist in the group list?
        '
        If Not LvwFiles.Groups.Exists(key) Then LvwFiles.Groups.Add(key)

        ' Return the existing/new group
        '
        Dim group As UltraWinListView.UltraListViewGroup = LvwFiles.Groups(key)
        ' The Tag is rewritten on every call. Within one grouping pass a given key always comes
        ' with the same tag, so the value does not drift.
        group.Tag = tagValue

        Return group
    End Function

    ' Sort groups by their Tag value. If the Tag value defines an IComparable type,
    ' it will use its CompareTo() method to do the comparison.

#End Region

#Region "Sort Groups"
    ''' <summary>
    ''' Orders groups by the Tag values set in GetGroup. Example: date groups "Today" (tag 0) sort
    ''' before "Last year" (tag 5).
    ''' </summary>
    Public Class GroupByValueSortComparer
        Implements System.Collections.IComparer

        Public Overridable Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim xGroup As UltraWinListView.UltraListViewGroup = CType(x, UltraWinListView.UltraListViewGroup), yGroup As UltraWinListView.UltraListViewGroup = CType(y, UltraWinListView.UltraListViewGroup)

            ' If the two objects are identical, we can just leave things alone.
            '
            If xGroup Is yGroup Then Return 0

            ' Sort based on groups
            '
            Dim x_comparable As IComparable = CType(xGroup.Tag, IComparable)
            Dim y_comparable As IComparable = CType(yGroup.Tag, IComparable)

            ' If either group has no Tag, the two groups count as equal and keep their relative
            ' order.
            If Nothing IsNot x_comparable And Nothing IsNot y_comparable Then
                Return x_comparable.CompareTo(y_comparable)
            Else
                Return 0
            End If

        End Function
    End Class
#End Region

#Region "Get Folder Icon"
    ''' <summary>
    ''' Picks the folder icon size for the view style: Details and List use the small icon, Icons
    ''' uses the 32 version, and every other style uses the 48 version. Each resource is loaded once
    ''' into its cached field, but ToBitmap returns a new Bitmap on every call.
    ''' </summary>
    Public Function GetFolderIcon(ByVal view As UltraWinListView.UltraListViewStyle) As Bitmap
        Select Case view
            Case UltraWinListView.UltraListViewStyle.Details, UltraWinListView.UltraListViewStyle.List
                If Me._folderIcon Is Nothing Then Me._folderIcon = My.Resources.Folder
                Return Me._folderIcon.ToBitmap()
            Case UltraWinListView.UltraListViewStyle.Icons
                If Me._folderIcon32 Is Nothing Then Me._folderIcon32 = My.Resources.Folder32
                Return Me._folderIcon32.ToBitmap()
            Case Else
                If Me._folderIcon48 Is Nothing Then Me._folderIcon48 = My.Resources.Folder48
                Return Me._folderIcon48.ToBitmap()
        End Select
    End Function
#End Region

#Region "Initialization"

    ''' <summary>
    ''' Form setup: the folder path list, the folder-path tooltip helper, the toolbar look and the
    ''' UI are set up in that order. Init is set True only at the end, so handlers that check Init,
    ''' such as the registry write for the checkbox, ignore changes made during setup.
    ''' </summary>
    Private Sub AcFileList_Load()

        InitLstFolderPath()
        ultraToolTipContextHelperForGrid = New ToolTipGridFolderPath(LvwFiles, UltraToolTipManager1)
        'Init Toolbar
        InitializeToolBarManager()
        ' Initialisation UI
        InitializeUI()
        Init = True
    End Sub
#End Region

#Region "Filtre"
    Private Sub ChpFiltre_AfterEnterEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles ChpFiltre.AfterEnterEditMode
        ' Saves the filter text at the start of editing as the baseline that Validated compares
        ' against.
        ChpFiltre.Tag = ChpFiltre.Text
    End Sub

    ''' <summary>
    ''' Runs on BeforeExitEditMode, which comes before Validated. An empty filter becomes "*.*" and
    ''' the text is lower-cased, so the later comparison sees normalized text.
    ''' </summary>
    Private Sub ChpFiltre_OnValidated(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpFiltre.BeforeExitEditMode

        If ChpFiltre.Text = "" Then
            ChpFiltre.Text = "*.*"
        End If
        ChpFiltre.Text = ChpFiltre.Text.ToLower
    End Sub

    ''' <summary>
    ''' Reloads the folder only when the filter really changed, ignoring case, and then makes the
    ''' new text the baseline.
    ''' </summary>
    Private Sub ChpFiltre_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpFiltre.Validated
        'Recharge la liste que lorsque Filre est a changé
        If Not (ChpFiltre.Text.ToLower = ChpFiltre.Tag.ToString.ToLower) Then
            SetListViewWithDetails(LstFolderPath.Text, False, True)
            ChpFiltre.Tag = ChpFiltre.Text
        End If
    End Sub
#End Region

#Region "Check Box Dossier SELREVEL"
    Private Sub OptFolderPathSELREVEL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptFolderPathSELREVEL.CheckedChanged
        ' Writes the checkbox state to the current user's registry only after loading has
        ' finished.
        If Init Then
            CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "OptDirSELREVEL", OptFolderPathSELREVEL.Checked, False)
        End If
    End Sub
#End Region

#Region "Actualise"
    ''' <summary>
    ''' Refreshes only when the path box is non-empty and the folder exists.
    ''' </summary>
    Private Sub ActualiserToolStripMenuItemFolderPath(ByVal sender As Object, ByVal e As EventArgs)
        If LstFolderPath.Text <> "" AndAlso System.IO.Directory.Exists(LstFolderPath.Text) Then
            'Actualise le contenu du folder 
            SetListViewWithDetails(LstFolderPath.Text, False, True)
        End If
    End Sub
#End Region

#Region "ToolBarManager"
    ''' <summary>
    ''' Init Toolbar at Startup
    ''' </summary>
    Private Sub InitializeToolBarManager()
        ' Looks up the toolbar by the key "MainToolBar" and gives it a vertical gradient ending in
        ' WhiteSmoke.
        Dim ultraToolbar As UltraToolbar = Me.ToolbarManager.Toolbars("MainToolBar")

        ' Change the toolbar appearance's BackColor2 and BackGradientStyle properties.
        ultraToolbar.Settings.Appearance.BackColor2 = Color.WhiteSmoke
        ultraToolbar.Settings.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

    End Sub

    ''' <summary>
    ''' Every clicked tool is cast to ButtonTool and then handled by its key; under Option Compare
    ''' Text the key match ignores case.
    ''' </summary>
    Private Sub ToolBarManager_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles ToolbarManager.ToolClick
        Dim buttonTool As ButtonTool = CType(e.Tool, ButtonTool)
        Dim i As Integer = 0

        Select Case buttonTool.Key
            Case "BtnActualise"

                If LstFolderPath.Text <> "" AndAlso System.IO.Directory.Exists(LstFolderPath.Text) Then
                    'Actualise le contenu du folder 
                    SetListViewWithDetails(LstFolderPath.Text, False, True)
                End If

            Case "BtnOpen"

                ' Only the first selected item decides what happens. Folders do nothing. A ".dwg"
                ' file raises OpenDwg with the active item and the whole selection. Any other file
                ' is opened by the shell through Process.Start.
                If Me.LvwFiles.SelectedItems.Count > 0 Then

                    Dim File As System.IO.FileInfo = TryCast(LvwFiles.SelectedItems(0).Tag, System.IO.FileInfo)

                    If File Is Nothing Then
                        ' A folder item has nothing to open here.
                    ElseIf File.Extension.ToLower = ".dwg" Then

                        Dim args As New DwgExplorerEventArgs()
                        args.ActiveItem = LvwFiles.ActiveItem.Tag
                        args.ItemsSelected = Me.GetListSelected(LvwFiles.SelectedItems)

                        ' Raise the event
                        RaiseEvent OpenDwg(Me, args)
                    Else

                        System.Diagnostics.Process.Start(File.FullName)

                    End If
                End If
            Case "SelNothing"
                With Me.LvwFiles
                    ' List events are switched off while the selection is cleared, so selection
                    ' handlers do not run for each item; then the first item is made active.
                    .EventManager.AllEventsEnabled = False

                    .SelectedItems.Clear()

                    .EventManager.AllEventsEnabled = True

                    If .Items.Count > 0 Then

                        .Items(0).Activate()

                    End If

                End With

            Case "SelAll"

                With Me.LvwFiles
                    If .Items.Count > 0 Then
                        ' BeginUpdate and EndUpdate hold back repainting while each item is added
                        ' one at a time, and events stay off during the loop.
                        .BeginUpdate()
                        .EventManager.AllEventsEnabled = False

                        .SelectedItems.Clear()   ' Remove All

                        For i = 0 To .Items.Count - 1
                            .SelectedItems.Add(.Items(i))
                        Next

                        .EventManager.AllEventsEnabled = True
                        .EndUpdate(True)
                        .Items(0).Activate()

                    End If

                End With

            Case "SelInverse"

                With Me.LvwFiles
                    If .Items.Count > 0 Then


                        ' Flips the selection state of each item with events switched off; the
                        ' first item is then made active.
                        .EventManager.AllEventsEnabled = False

                        For i = 0 To .Items.Count - 1
                            If .Items(i).IsSelected Then
                                .SelectedItems.Remove(.Items(i))
                            Else
                                .SelectedItems.Add(.Items(i))
                            End If
                        Next

                        .EventManager.AllEventsEnabled = True
                        .Items(0).Activate()

                    End If

                End With

            ' Each preset sets the filter text and then uses the same baseline rule as the filter
            ' box. A Nothing Tag means no baseline yet, so the list always reloads. Example: with
            ' Tag "*.*", BtnFltDwg sets "*.dwg", which differs, so the list reloads and Tag
            ' becomes "*.dwg"; clicking it again does not reload.
            Case "BtnFltDwg", "BtnFltNo", "BtnMnu", "BtnMnl", "BtnLin"

                Select Case buttonTool.Key
                    Case "BtnFltDwg"
                        ChpFiltre.Text = "*.dwg"
                    Case "BtnFltNo"
                        ChpFiltre.Text = "*.*"
                    Case "BtnMnu"
                        ChpFiltre.Text = "*.cuix"
                    Case "BtnMnl"
                        ChpFiltre.Text = "*.mnl"
                    Case "BtnLin"
                        ChpFiltre.Text = "*.lin"
                End Select

                If ChpFiltre.Tag Is Nothing Then
                    SetListViewWithDetails(LstFolderPath.Text, False, True)
                    'Backup
                    ChpFiltre.Tag = ChpFiltre.Text
                Else
                    'Recharge la liste que lorsque Filtre est different
                    If Not (ChpFiltre.Text.ToLower = ChpFiltre.Tag.ToString.ToLower) Then
                        SetListViewWithDetails(LstFolderPath.Text, False, True)
                        'Backup
                        ChpFiltre.Tag = ChpFiltre.Text
                    End If
                End If

            Case "BtnInfos"
                ' Shows the two data source strings of the form in an information box.
                MessageBox.Show("Data Source : " & Me.DataSource & vbCrLf & "Data Source Catalogues : " & Me.DataSourceCatalogue, "Infos Data Source", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select

    End Sub

#Region "Filtre"
    ''' <summary>
    ''' Reloads the DWG list with m_GetRef and whichever FilterFile value the event reports; values
    ''' other than these three are ignored.
    ''' </summary>
    Private Sub ObjCFRefArticles_FilterRef(ByVal sender As Object, ByVal e As FilterFile) Handles ObjCFRefArticles.FilterRef

        Select Case e
            Case FilterFile.AllRef

                DwgFilesList(Me.m_GetRef, False, FilterFile.AllRef)
            Case FilterFile.AsRef

                DwgFilesList(Me.m_GetRef, False, FilterFile.AsRef)  ' False = Referance file
            Case FilterFile.NoRef

                DwgFilesList(Me.m_GetRef, False, FilterFile.NoRef) ' Referance describe file
        End Select
    End Sub
#End Region

#Region "Mouse Tooltips Element"
    ''' <summary>
    ''' When the mouse enters an editor button in one of the three controls, a tooltip provider is
    ''' attached. The leave handler removes it only when it is that provider type, so other tooltips
    ''' are left in place.
    ''' </summary>
    Private Sub UI_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles CbInsItemName.MouseEnterElement, ChpDirMateriel.MouseEnterElement, LstMateriel.MouseEnterElement

        If TypeOf e.Element Is Infragistics.Win.UltraWinEditors.EditorButtonUIElement Then
            e.Element.ToolTipItem = New InsEditorButtonToolTipProvider()
        End If

    End Sub

    Private Sub UI_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles CbInsItemName.MouseLeaveElement, ChpDirMateriel.MouseLeaveElement, LstMateriel.MouseLeaveElement

        If TypeOf e.Element Is Infragistics.Win.UltraWinEditors.EditorButtonUIElement AndAlso TypeOf e.Element.ToolTipItem Is InsEditorButtonToolTipProvider Then

            e.Element.ToolTipItem = Nothing

        End If

    End Sub
#End Region

#Region "Mise a Jour"
    ''' <summary>
    ''' Bulk rename of the selected files. It needs a Yes to the warning (the default answer is No)
    ''' and a non-empty search text. For each file whose base name contains the search text,
    ''' ignoring case, every match is replaced. The new name keeps the folder and extension and is
    ''' used only if no file already has that name. Example: "Vanne_DN50.dwg" with search "dn50" and
    ''' new text "DN65" becomes "Vanne_DN65.dwg".
    ''' </summary>
    Private Sub BtnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReplace.Click
        Dim i As Integer = 0

        PbRename.Minimum = 0
        PbRename.Value = 0
        Me.StopRename = False

        If MessageBox.Show("Voulez-vous vraiment Renommer les Fichiers listés ?.", "Renommer", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            If Me.ChpHldString.Text <> "" Then


                With Me.LvwFiles


                    ' Needs at least two selected items; with one or none it shows the "Aucune
                    ' sélection" message.
                    If .SelectedItems.Count > 1 Then  '  on selectionne pas le premier element

                        PbRename.Maximum = .SelectedItems.Count

                        Dim Fi As System.IO.FileInfo = Nothing

                        Try

                            Dim uItem As UltraListViewItem

                            For Each uItem In .SelectedItems

                                If TypeOf uItem.Tag Is System.IO.FileInfo Then

                                    Fi = DirectCast(uItem.Tag, System.IO.FileInfo)

                                    Dim OldDesc As String = System.IO.Path.GetFileNameWithoutExtension(Fi.Name)

                                    ' Si le nom de fichier contient la description a remplacer
                                    If OldDesc.ToLower.Contains(Me.ChpHldString.Text.ToLower) Then
                                        '
                                        ' Creation du nouveau nom de fichier
                                        Dim NewDesc As String = Microsoft.VisualBasic.Strings.Replace(OldDesc, Me.ChpHldString.Text, Me.ChpNewString.Text, 1, -1, CompareMethod.Text)

                                        Dim NewFileName As String = CsFileFolder.AddDirSep(Fi.DirectoryName) & NewDesc & Fi.Extension

                                        ' Verification que le nouveau nom de fichier n'existe pas
                                        If Not System.IO.File.Exists(NewFileName) Then

                                            ' The rename is done as a copy followed by a delete.
                                            ' If that fails while the source still exists, the
                                            ' partial copy is removed so only one file remains.
                                            Try

                                                ' On renomme le fichier dwg
                                                System.IO.File.Copy(Fi.FullName, NewFileName)
                                                '
                                                System.IO.File.Delete(Fi.FullName)

                                                ' Uniquement si rename OK
                                                i = i + 1
                                                ' Mise a jour du Listview.Item
                                                uItem.Value = NewDesc & Fi.Extension

                                                ' Lets the form handle pending messages between
                                                ' files, which is how a click on the stop button
                                                ' gets through.
                                                Application.DoEvents()
                                            Catch ex As Exception
                                                ' Le fichier source est toujours present : on retire la copie
                                                If System.IO.File.Exists(Fi.FullName) AndAlso System.IO.File.Exists(NewFileName) Then
                                                    Try
                                                        System.IO.File.Delete(NewFileName)
                                                    Catch
                                                    End Try
                                                End If
                                                MessageBox.Show("Impossible de renommer le fichier : " & Fi.Name & vbCrLf & ex.Message, "Rename Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            End Try

                                        End If
                                    End If

                                End If
                                ' The progress bar advances for every selected item, including
                                ' folders and skipped files, so it reaches its Maximum when the
                                ' loop is not stopped.
                                PbRename.Value = PbRename.Value + 1
                                Application.DoEvents()

                                ' Checked after each item, so a stop takes effect once the current
                                ' file is finished.
                                If Me.StopRename Then

                                    Exit For

                                End If
                            Next


                        Catch ex As Exception
                            MessageBox.Show("Une Erreur c'est produite lors du traitement des Fichiers !.", "Rename Error", MessageBoxButtons.OK, MessageBoxIcon.Error)


                        End Try

                    Else
                        MessageBox.Show("Aucune sélection dans la liste !.", "Renommer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End With


            End If
        End If

        ' i counts only successful renames. The full list is reloaded only if at least one file
        ' changed name.
        If i > 0 Then
            ' Recharge les Nom de fichier Mis a Jour
            ' Recharge la liste COMPLETE, du coup cela previent une erreur si Reference est deja en cours
            DwgFilesList(m_GetRef, False, FilterFile.AllRef)

        End If
        PbRename.Value = 0
    End Sub

    Private Sub BtnStopRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStopRename.Click
        ' Sets the flag that the rename loop checks after each item.
        Me.StopRename = True
    End Sub


    ''' <summary>
    ''' Mise à Jour Datas
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click


        ' Ends pending edits on the three binding sources so that the current edits are in the
        ' underlying data before UpdateDatas runs.
        BdsMateriel.EndEdit()
        BdsType.EndEdit()
        BdsTypeSymbole.EndEdit()

        UpdateDatas()

    End Sub

#End Region


#End Region

#Region "Event and handle"

#Region "Event Handle DwgExplorer Event DwgDblClickEvent"

    ''' <summary>
    ''' Carries the active file and the list of selected files to handlers of OpenDwg.
    ''' </summary>
    Public Class DwgExplorerEventArgs : Inherits EventArgs


        Private m_ItemsSelected As List(Of IO.FileInfo)
        Private m_ActiveItem As IO.FileInfo

        Public Sub New()

        End Sub

        Public Property ItemsSelected As List(Of IO.FileInfo)
            Get
                Return m_ItemsSelected
            End Get
            Set(value As List(Of IO.FileInfo))
                m_ItemsSelected = value
            End Set

        End Property

        Public Property ActiveItem As IO.FileInfo
            Get
                Return m_ActiveItem
            End Get
            Set(value As IO.FileInfo)
                m_ActiveItem = value
            End Set
        End Property

    End Class
    ' Define the event

    ' Define a delegate to represent the event
    Public Delegate Sub OpenDwgEventHandler(ByVal sender As Object, ByVal e As DwgExplorerEventArgs)

    ''' <summary>
    ''' Signatures for the form's other events, each giving the sender plus its own argument type.
    ''' </summary>
    Public Delegate Sub BtnInsertEventHandler(ByVal sender As Object, ByVal e As InsertEventArgs)
    Public Delegate Sub CadNormListEventHandler(ByVal sender As Object, ByVal e As DsAcCadNorm)
    Public Delegate Sub DataUpdatedEventHandler(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs)
    Public Delegate Sub DynBlockListEventHandler(ByVal sender As Object, ByVal e As DynBlockListEventArgs)
    Public Delegate Sub LayersListEventHandler(ByVal sender As Object, ByVal e As LayerColl)
#End Region

#End Region

End Class
