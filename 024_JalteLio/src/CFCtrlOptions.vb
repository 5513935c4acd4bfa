' Lists the .dwg files under a chosen folder that have no row in the insertion-options table, and
' lets the user select them and edit one insertion setting. On load, init fills the option-insert
' and reference tables once, reads the saved folder and checkbox settings from this control's
' current-user registry section, and prepares the list. The folder box is guarded by its Enter,
' SelectionChanged and Validating handlers, which keep the last accepted path in m_HldDirPath,
' revert to it on bad input and add accepted paths to a recent list. Toolbar clicks run the scan
' (SetListViewWithDetails, which checks each file through AsOptInsert) and the selection commands,
' and OK or Apply write the settings back. Option Compare Text makes every = and <> string
' comparison in the class case-insensitive.
Option Compare Text

Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Forms
Imports MelviBex
Imports System.Data
Imports System.Data.OleDb
Imports TelreNex

Imports Microsoft.VisualBasic
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win

Public Class CFCtrlOptions

    ''' <summary>
    ''' File pattern for the scan; SetListViewWithDetails overwrites it with "*.dwg" on every run,
    ''' so this default is never the one used for a scan.
    ''' </summary>
    Private m_SpecFile As String = "*.*"
    Private m_DirPath As String = ""
    ''' <summary>
    ''' Last folder path accepted by validation; the folder box reverts to it when the typed text is
    ''' empty or not an existing directory.
    ''' </summary>
    Private m_HldDirPath As String = ""
    ''' <summary>
    ''' Number of matching files found by the last scan, counted before files that already have
    ''' options are filtered out.
    ''' </summary>
    Private m_NbFiles As Integer = 0
    ''' <summary>
    ''' Library root folder, read once in init; it is stripped from directories to form the lookup
    ''' keys and shortened to ".." in the displayed folder column.
    ''' </summary>
    Private m_BiblioDir As String
    Private Const REG_SECTION_CTRLOPTSYM As String = "SSINSERT\CTRLOPTIONS"

    Private CnDatas As CsDatasOleDbConnection

    'Replacement des TABLES MS ACCESS
    Private daOptInsert As DsPinsertTableAdapters.pIns_Opt_ListInsertTableAdapter = New DsPinsertTableAdapters.pIns_Opt_ListInsertTableAdapter
    ''' <summary>
    ''' Filled once in init and only read afterwards; a scan uses the snapshot taken when the
    ''' control loaded.
    ''' </summary>
    Private TblOptInsert As DsPinsert.pIns_Opt_ListInsertDataTable
    Private daReference As DsPinsertTableAdapters.pIns_Reference_ArticleTableAdapter = New DsPinsertTableAdapters.pIns_Reference_ArticleTableAdapter
    Private TblReference As DsPinsert.pIns_Reference_ArticleDataTable

    ' --------------------------------------------------------------------------------
    ' Init
    ' --------------------------------------------------------------------------------
    Public Function init() As Boolean
        ' Returns True even when the database is not valid, in which case the tables, registry
        ' values and UI are left unset. On an exception the message is shown and the function
        ' falls through, returning False.
        Try
            CnDatas = New CsDatasOleDbConnection(True)

            If (CnDatas.DataBaseIsValid) Then
                'Replacement des TABLES MS ACCESS
                TblOptInsert = daOptInsert.GetData()
                TblReference = daReference.GetData()
                m_BiblioDir = CsFileFolder.GetBiblioPath

                GetRegValues()
                InitializeUI()
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation du Contrôle des Options !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The connection is closed here once the adapters have filled the tables, so the
            ' control does not hold it open for its lifetime.
            If (CnDatas.DataBaseIsValid = True) Then
                If (CnDatas.Connection.State = ConnectionState.Open) Then
                    CnDatas.Connection.Close()
                End If
            End If
        End Try
    End Function

    ' --------------------------------------------------------------------------------
    ' CFCtrlOptions_Load
    ' --------------------------------------------------------------------------------
    Private Sub CFCtrlOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' init catches its own exceptions, so this handler's message only appears for errors
            ' raised outside init's Try.
            init()
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation du Contrôle des Options !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' --------------------------------------------------------------------------------
    ' OptFolderPathBiblio_CheckedChanged
    ' --------------------------------------------------------------------------------
    Private Sub OptFolderPathBiblio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptFolderPathBiblio.CheckedChanged
        ' The library option overrides the stored folder in the box; unchecking it shows m_DirPath
        ' again rather than what was last typed.
        If OptFolderPathBiblio.Checked = True Then
            LstFolderPath.Text = CsFileFolder.GetBiblioPath()
        Else
            LstFolderPath.Text = m_DirPath
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' Boutons de control
    ' --------------------------------------------------------------------------------
    Private Sub BtnContrôle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAppliquer.Click
        ' The Ok and Apply buttons do the same thing here: both only persist the settings.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnOk"
                SetRegValues()

            Case "BtnAppliquer"
                SetRegValues()

        End Select
    End Sub

    ' --------------------------------------------------------------------------------
    ' InitializeUI
    ' --------------------------------------------------------------------------------
    Private Sub InitializeUI()
        LvwFiles.ContextMenuStrip = ContextMenuStrip1
        LvwFiles.ShowGroups = False
    End Sub

    ' --------------------------------------------------------------------------------
    ' SetListViewWithDetails
    ' --------------------------------------------------------------------------------
    Private Function SetListViewWithDetails(ByVal FilePath As String, ByVal loadDirectories As Boolean, ByVal LoadFiles As Boolean) As Boolean
        ' Clears and refills the list with the .dwg files under FilePath that AsOptInsert reports
        ' as lacking an options row, then reports the count in the status bar. The loadDirectories
        ' and LoadFiles arguments are not read. Returns False, with the message in the status bar,
        ' when an exception occurs.
        Dim Item As UltraListViewItem
        Dim Fse As FileSystemEntry
        Dim Recurs As SearchOption
        Dim i As Integer

        Console.WriteLine("SetListViewWithDetails")
        Try
            With LvwFiles
                ' BeginUpdate suppresses repainting while items are cleared and added; the Finally
                ' block always ends the update and restores the cursor, even on error.
                .BeginUpdate()
                Me.Cursor = Cursors.WaitCursor
                .Items.Clear()

                m_SpecFile = "*.dwg"

                If OptIncludeSdir.Checked = True Then
                    Recurs = SearchOption.AllDirectories
                Else
                    Recurs = SearchOption.TopDirectoryOnly
                End If

                StatusBar.Panels("Status").Text = "Parcourt les FolderPaths..."
                ' GetFiles throws on an empty, missing or inaccessible path. The Catch below
                ' shows the error in the status bar and the function returns False. A
                ' three-letter pattern such as "*.dwg" also matches longer extensions that begin
                ' with .dwg.
                Dim filesarray() As String = System.IO.Directory.GetFiles(FilePath, m_SpecFile, Recurs)
                m_NbFiles = filesarray.Length

                If (filesarray.Length > 0) Then
                    ' Sized for every found file; j counts the files actually kept.
                    Dim treeviewitemarray(filesarray.Length - 1) As UltraListViewItem
                    Dim j As Integer = 0

                    StatusBar.Panels("Status").Text = "Liste les Symboles sans les options d'insertion..."
                    StatusBar.Refresh()

                    For i = 0 To filesarray.Length - 1
                        Fse = New FileSystemEntry(FileSystemEntryType.File, filesarray(i))
                        If AsOptInsert(Fse) = False Then
                            ' Has one more element than there are sub-item columns (a VB array
                            ' bound is the upper index). Indices 0 to 2 are filled below, so at
                            ' least two sub-item columns are assumed.
                            Dim listViewSubItemArray(LvwFiles.SubItemColumns.Count) As UltraListViewSubItem

                            For k As Integer = 0 To listViewSubItemArray.Length - 1
                                listViewSubItemArray(k) = New UltraListViewSubItem
                            Next k

                            Dim F As New System.IO.FileInfo(filesarray(i))
                            listViewSubItemArray(2).Value = F.Name
                            listViewSubItemArray(0).Value = FileSystemUtilities.FileSizeFromFileInfo(F)
                            listViewSubItemArray(1).Value = F.LastWriteTime.ToString("d.MM.yyyy h:mm")

                            ' Item text is the file's directory with the library root shown as
                            ' "..": with root C:\Lib, a file in C:\Lib\Pipes shows as "..\Pipes".
                            ' This Replace is String.Replace and is case-sensitive, unlike the one
                            ' in AsOptInsert.
                            Item = New UltraListViewItem(Fse.Directory.Replace(m_BiblioDir, ".."), listViewSubItemArray)
                            Item.Tag = F
                            Me.SetAppearance(Item)

                            treeviewitemarray(j) = Item
                            j += 1
                        End If
                    Next i
                    ' Trims the array to the j kept items. When every file already has options, j
                    ' is 0, ReDim to -1 gives an empty array, and AddRange adds nothing.
                    ReDim Preserve treeviewitemarray(j - 1)
                    .Items.AddRange(treeviewitemarray)
                End If
            End With

            ' Counts the items now in the list, so this is the number of files without options,
            ' not m_NbFiles.
            If LvwFiles.Items.Count = 0 Then
                StatusBar.Panels("Status").Text = "Aucun Objet sans options d'insertion"
            Else
                StatusBar.Panels("Status").Text = LvwFiles.Items.Count.ToString & " Objet(s) sans options d'insertion"
            End If

            Return True

        Catch ex As Exception
            StatusBar.Panels("Status").Text = "Erreur : " & ex.Message
            Return False
        Finally
            Me.Cursor = Cursors.Default
            LvwFiles.EndUpdate()
        End Try
    End Function

    ' --------------------------------------------------------------------------------
    ' AsOptInsert
    ' --------------------------------------------------------------------------------
    Private Function AsOptInsert(ByVal Fse As FileSystemEntry) As Boolean
        ' Returns True when TblOptInsert holds a row keyed by the file's directory relative to the
        ' library root, plus a trailing backslash, and the file name. With root C:\Lib and file
        ' C:\Lib\Pipes\A.dwg, the key is ("\Pipes\", "A.dwg"). When the table is empty the result
        ' is the default False.
        Dim i As Integer = 0

        If (TblOptInsert.Count > 0) Then
            i = 0
            Dim valuesin(1) As Object
            ' The library prefix is removed without regard to case.
            Dim dir As String = Replace(Fse.Directory, m_BiblioDir, "", 1, -1, CompareMethod.Text)
            For i = 0 To TblOptInsert.Count - 1
                valuesin(0) = dir & "\"
                valuesin(1) = Fse.Name
                ' Rows.Contains with an object array looks rows up by the table's primary key, so
                ' the key is expected to be these two columns in this order. Every pass of the
                ' loop evaluates the same key.
                AsOptInsert = TblOptInsert.Rows.Contains(valuesin)
            Next
        End If
    End Function

    ' --------------------------------------------------------------------------------
    ' SetAppearance
    ' --------------------------------------------------------------------------------
    Private Sub SetAppearance(ByVal item As UltraListViewItem)
        ' Every listed item gets the same "CheckNo" image, since only files lacking options are
        ' listed.
        item.Appearance.Image = ImageList1.Images("CheckNo")
    End Sub

    ' --------------------------------------------------------------------------------
    ' SetOptInsert
    ' --------------------------------------------------------------------------------
    Private Sub SetOptInsert()
        ' Opens the insertion-options dialog modally, seeded with the stored InsToLayer value
        ' (default True). The value is written back only when the dialog closes with OK; the
        ' dialog is disposed either way.
        Dim OptInsert As New CFOptInsert
        OptInsert.Text = "Options d'insertion de Symboles"
        OptInsert.ListFile = False
        OptInsert.FolderPath = ""
        OptInsert.InsToLayer = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, REG_SECTION_CTRLOPTSYM, "InsToLayer", True)
        OptInsert.ShowDialog()
        If OptInsert.DialogResult = DialogResult.OK Then
            CsRegistre.SetRegBOOL(RegRootKey.CURRENT_USER, REG_SECTION_CTRLOPTSYM, "InsToLayer", OptInsert.InsToLayer, False)
        End If
        OptInsert.Dispose()
        OptInsert = Nothing
    End Sub

    ' --------------------------------------------------------------------------------
    ' SetRegValues
    ' --------------------------------------------------------------------------------
    Private Sub SetRegValues()
        ' An empty path is replaced by the application path before saving, so DirPath is never
        ' written empty from here.
        If m_DirPath = "" Then m_DirPath = CsFileFolder.GetAppPath
        CsRegistre.SetRegSZ(RegRootKey.CURRENT_USER, REG_SECTION_CTRLOPTSYM, "DirPath", m_DirPath, False)
        CsRegistre.SetRegBOOL(RegRootKey.CURRENT_USER, REG_SECTION_CTRLOPTSYM, "DirBiblio", OptFolderPathBiblio.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.CURRENT_USER, REG_SECTION_CTRLOPTSYM, "IncludeSdir", OptIncludeSdir.Checked, False)
    End Sub

    ' --------------------------------------------------------------------------------
    ' GetRegValues
    ' --------------------------------------------------------------------------------
    Private Sub GetRegValues()
        ' The checkboxes are set before GetRegDirPath runs, because its fallback depends on
        ' OptFolderPathBiblio.Checked. Defaults are DirBiblio False and IncludeSdir True.
        OptFolderPathBiblio.Checked = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, REG_SECTION_CTRLOPTSYM, "DirBiblio", False)
        OptIncludeSdir.Checked = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, REG_SECTION_CTRLOPTSYM, "IncludeSdir", True)

        GetRegDirPath()
        If OptFolderPathBiblio.Checked = True Then
            LstFolderPath.Text = CsFileFolder.GetBiblioPath()
        Else
            LstFolderPath.Text = m_DirPath
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' GetRegDirPath
    ' --------------------------------------------------------------------------------
    Private Sub GetRegDirPath()
        ' Resolves the stored folder. If the stored folder does not exist, it falls back to the
        ' application path, but only when the library option is checked and that path exists;
        ' every other case leaves m_DirPath empty.
        m_DirPath = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, REG_SECTION_CTRLOPTSYM, "DirPath", "", False)
        If Directory.Exists(m_DirPath) = False Then
            If (OptFolderPathBiblio.Checked = True) Then
                m_DirPath = CsFileFolder.GetAppPath()
                If Directory.Exists(m_DirPath) = False Then
                    m_DirPath = ""
                End If

            Else
                m_DirPath = ""
            End If
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' InitLstFolderPath
    ' --------------------------------------------------------------------------------
    Private Sub InitLstFolderPath()
        ' Reloads the stored folder, then runs the same validation the box would run on losing
        ' focus and records the path in the recent list. The cancel flag set by validation is
        ' ignored here.
        GetRegDirPath()
        LstFolderPath.Text = m_DirPath
        Dim e As CancelEventArgs = New CancelEventArgs()
        LstFolderPath_Validating(LstFolderPath, e)
        SetRecent()

    End Sub

    ' --------------------------------------------------------------------------------
    ' SetRecent
    ' --------------------------------------------------------------------------------
    Private Sub SetRecent()
        ' Nothing is recorded for an empty path, and the dropdown is then left unchanged.
        If m_DirPath = "" Then Exit Sub

        ' Stores the path in the RECENT subkey, then rebuilds the dropdown from the stored list,
        ' so the items always mirror the registry.
        CsRegistre.SetRegRecent(REG_SECTION_CTRLOPTSYM & "\RECENT", m_DirPath, 20)
        LstFolderPath.Items.Clear()
        Dim Rec As ArrayList = CsRegistre.GetRegRecent(REG_SECTION_CTRLOPTSYM & "\RECENT")
        If (Rec.Count > 0) Then
            Dim i As Integer
            For i = 0 To Rec.Count - 1
                LstFolderPath.Items.Add(Rec(i))
            Next i
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' BtnFolderPathClick
    ' --------------------------------------------------------------------------------
    Private Sub BtnFolderPathClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderPath.Click

        Dim RootPath As String
        Dim Cancelled As Boolean

        ' The browse dialog starts at the application path when the library option is checked,
        ' otherwise at the resolved stored folder. That folder may be empty when it no longer
        ' exists.
        If (OptFolderPathBiblio.Checked = True) Then
            RootPath = CsFileFolder.GetAppPath
        Else
            GetRegDirPath()
            RootPath = m_DirPath
        End If

        Dim Message As String = "Recherche de dossier SELREVEL"
        Dim FolderPath As String = String.Empty

        FolderPath = CsFileFolder.FindPath(Cancelled, Message, RootPath)
        ' A confirmed choice is shown, kept in m_DirPath and saved at once. m_HldDirPath is not
        ' updated, so the next validation sees the new text as changed and adds it to the recent
        ' list.
        If (Cancelled = False) Then
            LstFolderPath.Text = FolderPath
            m_DirPath = FolderPath
            SetRegValues()
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' LstFolderPath_Enter
    ' --------------------------------------------------------------------------------
    Private Sub LstFolderPath_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFolderPath.Enter
        ' Takes a snapshot of the box on entry. This becomes the value validation restores if the
        ' user leaves the box with an invalid path.
        m_DirPath = LstFolderPath.Text
        m_HldDirPath = m_DirPath
    End Sub

    ' --------------------------------------------------------------------------------
    ' LstFolderPath_SelectionChanged
    ' --------------------------------------------------------------------------------
    Private Sub LstFolderPath_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFolderPath.SelectionChanged
        ' Runs the same checks as leaving the box. The cancel flag goes to a throwaway argument,
        ' so only the text revert has an effect.
        Dim Ex As CancelEventArgs = New CancelEventArgs()
        LstFolderPath_Validating(LstFolderPath, Ex)
    End Sub

    ' --------------------------------------------------------------------------------
    ' LstFolderPath_Validating
    ' --------------------------------------------------------------------------------
    Private Sub LstFolderPath_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles LstFolderPath.Validating
        ' Empty text is rejected and reverted. Text equal to the held path, ignoring case, is left
        ' alone. A different path is accepted only if the directory exists; it then becomes the
        ' held path and is added to the recent list. Otherwise cancelling keeps focus in the box
        ' and the text reverts.
        If LstFolderPath.Text <> "" Then
            If LstFolderPath.Text.ToLower() <> m_HldDirPath.ToLower Then
                If (Directory.Exists(LstFolderPath.Text) = True) Then
                    m_DirPath = LstFolderPath.Text
                    m_HldDirPath = m_DirPath
                    SetRecent()
                Else
                    e.Cancel = True
                    LstFolderPath.Text = m_HldDirPath
                End If
            End If

        Else
            e.Cancel = True
            LstFolderPath.Text = m_HldDirPath
        End If

        ' Moves focus to the list and selects its first item while list events are disabled, so
        ' ItemSelectionChanged does not run for this programmatic selection.
        If LvwFiles.Items.Count > 0 Then
            LvwFiles.EventManager.AllEventsEnabled = False
            LvwFiles.Select()
            LvwFiles.SelectedItems.Clear()
            LvwFiles.SelectedItems.Add(LvwFiles.Items(0))
            LvwFiles.Items(0).Activate()
            LvwFiles.EventManager.AllEventsEnabled = True
        End If

    End Sub

    ' --------------------------------------------------------------------------------
    ' InitializeToolbarsManager1
    ' --------------------------------------------------------------------------------
    Private Sub InitializeToolbarsManager1()
        ' Gives the main toolbar a vertical gradient ending in WhiteSmoke.
        Dim tb As UltraWinToolbars.UltraToolbar
        tb = ToolBar.Toolbars("MainToolBar")
        tb.Settings.Appearance.BackColor2 = Color.WhiteSmoke
        tb.Settings.Appearance.BackGradientStyle = GradientStyle.Vertical
    End Sub


    ' --------------------------------------------------------------------------------
    ' UltraTool_Click
    ' --------------------------------------------------------------------------------
    Private Sub UltraTool_Click(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles ToolBar.ToolClick
        Dim i As Integer = 0
        ' Only button tools are handled; clicks on any other kind of tool are ignored.
        If TypeOf CType(sender, UltraWinToolbars.UltraToolbarsManager).ActiveTool Is Infragistics.Win.UltraWinToolbars.ButtonTool Then
            Dim tool As Infragistics.Win.UltraWinToolbars.ButtonTool = CType(e.Tool, Infragistics.Win.UltraWinToolbars.ButtonTool)

            Select Case tool.Key
                Case "CtrlOptions"
                    ' Scans the path currently in the box, which may be text the user typed but
                    ' that has not been validated yet.
                    SetListViewWithDetails(LstFolderPath.Text, False, True)

                Case "SelNothing"
                    ' Events are disabled around programmatic selection changes so
                    ' ItemSelectionChanged does not fire for each one. As a result, the SetOptions
                    ' tool's enabled state is not refreshed by these commands.
                    LvwFiles.EventManager.AllEventsEnabled = False
                    LvwFiles.SelectedItems.Clear()
                    LvwFiles.EventManager.AllEventsEnabled = True

                    If (LvwFiles.Items.Count > 0) Then
                        LvwFiles.Items(0).Activate()
                    End If

                Case "SelAll"
                    If (LvwFiles.Items.Count > 0) Then
                        ' BeginUpdate avoids repainting once per added item when the whole list is
                        ' selected.
                        LvwFiles.BeginUpdate()
                        LvwFiles.EventManager.AllEventsEnabled = False
                        LvwFiles.SelectedItems.Clear()
                        For i = 0 To LvwFiles.Items.Count - 1
                            LvwFiles.SelectedItems.Add(LvwFiles.Items(i))
                        Next i
                        LvwFiles.EventManager.AllEventsEnabled = True
                        LvwFiles.EndUpdate()
                        LvwFiles.Items(0).Activate()
                    End If


                Case "SelInverse"
                    If (LvwFiles.Items.Count > 0) Then
                        LvwFiles.EventManager.AllEventsEnabled = False

                        ' Toggles each item's selection in one pass; the first item is then
                        ' activated to give the list a focus item.
                        For i = 0 To LvwFiles.Items.Count - 1
                            If LvwFiles.Items(i).IsSelected = True Then
                                LvwFiles.SelectedItems.Remove(LvwFiles.Items(i))
                            Else
                                LvwFiles.SelectedItems.Add(LvwFiles.Items(i))
                            End If
                        Next i

                        LvwFiles.EventManager.AllEventsEnabled = True
                        LvwFiles.Items(0).Activate()
                    End If

                Case "SetOptions"
                    SetOptInsert()
            End Select
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' OpenDataOleDb
    ' --------------------------------------------------------------------------------
    Private Function OpenDataOleDb(ByVal OleDbName As String, ByRef Cn As OleDbConnection) As Boolean
        ' Opens a Jet 4.0 OLE DB connection to the named file as user Admin with an empty
        ' password, and returns it through Cn. The caller then owns it and must close it. Returns
        ' False after a message when the name is empty, the file does not exist or opening raises
        ' an OleDbException; any other exception propagates.
        Dim sConnex As String
        If (OleDbName <> "") Then
            If (File.Exists(OleDbName) = True) Then
                sConnex = "Provider=Microsoft.Jet.OleDb.4.0;" & _
                  "Password=;" & _
                  "User ID=Admin;Data Source=" & OleDbName
                Cn = New OleDbConnection(sConnex)
                Try
                    Cn.Open()
                Catch EX As OleDbException
                    MessageBox.Show("Erreur d'ouverture d'une base de donnée !." & vbCrLf & vbCrLf & OleDbName & vbCrLf & vbCrLf & EX.Message, "Base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End Try
                Return True
            Else
                MessageBox.Show("le Fichier " & OleDbName & " n'existe pas !.", "Fichier Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Else
            MessageBox.Show("le Nom du Fichier Data ne peut pas être Vide !.", "Fichier Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function


    ''' <summary>
    ''' Enables the SetOptions tool only while at least one file is selected.
    ''' </summary>
    Private Sub LvwFiles_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LvwFiles.ItemSelectionChanged
        If e.SelectedItems.Count > 0 Then
            ToolBar.Tools("SetOptions").SharedProps.Enabled = True
        Else
            ToolBar.Tools("SetOptions").SharedProps.Enabled = False
        End If
    End Sub

End Class
