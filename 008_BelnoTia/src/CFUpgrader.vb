' Shows a dialog for choosing drawing files (.dwg or .dwt) and upgrade options, but does no
' upgrading itself: the caller reads the result after it closes. The user picks a source folder,
' optionally includes subfolders and keeps only files last written before a date, and FindFiles
' fills m_cfiles, which is listed with folder, date, format and a preview. SetEnabled recomputes
' button states, the status text and m_FilesToUpgrade from m_cfiles or from the checked rows.
' Options move between the controls and OptionsUpgrade through SetOptions and GetOptions, and are
' stored under HKEY_CURRENT_USER "SSUPGRADER" with a most-recently-used list for each path.
' Closing with OK hands over FilesToUpgrade, and Retry hands over OpenFileName; Option Compare
' Text makes the = and <> string tests and Select Case on names case-insensitive.
Option Compare Text

Imports System.IO
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinListView
Imports MelviBex
Imports BellaRel

Public Class CFUpgrader

#Region "Enums"

    ''' <summary>
    ''' Result of one file's upgrade; AddUpdateFileItem shows Success with the CheckYes icon and
    ''' black text, and the other three with CheckNo and red status text.
    ''' </summary>
    Public Enum UpgradeStatus
        Success = 0
        FileError = 1
        AppError = 2
        CorruptModel = 3
    End Enum

    ''' <summary>
    ''' The numbers 0 to 6 match the data values added to LstBlockUnits in InitLgList and the DWORD
    ''' stored as "BlockUnit", so the three must stay in step.
    ''' </summary>
    Public Enum BlockUnits
        None = 0
        Inches = 1
        Feet = 2
        Miles = 3
        Milimeter = 4
        Centimeter = 5
        Meter = 6
    End Enum

    ''' <summary>
    ''' Action requested from the select buttons and context menu; LwSelect applies it to the
    ''' selection or to the check boxes, depending on the mode.
    ''' </summary>
    Private Enum TypeSelection
        None = 0
        All = 1
        Inverse = 2
    End Enum

#End Region '-- Enums -------------------------------------------------

#Region "Variables"

    ''' <summary>
    ''' Set only at the end of Form_Load; until then the change handlers return early, so the events
    ''' raised while SetOptions fills the controls start no search and reset no option.
    ''' </summary>
    Private m_FormLoaded As Boolean
    ''' <summary>
    ''' Cached Directory.Exists results, refreshed by GetValues and SetValues and read by SetEnabled
    ''' to enable the open-folder buttons.
    ''' </summary>
    Private m_ExistPathSourceFiles As Boolean
    Private m_ExistPathCibleFiles As Boolean
    ''' <summary>
    ''' Target path saved when CbCiblePath gets focus, so CbCiblePath_Validating can put it back
    ''' when the user refuses to create a missing folder.
    ''' </summary>
    Private m_HoldPathCible As String
    Private m_AppPath As String
    Private m_Writer As StreamWriter = Nothing
    Private m_IncludeSubFolder As Boolean
    ''' <summary>
    ''' Files found by the last search. Cleared whenever the source folder or the file type changes,
    ''' so a stale list is never offered for upgrading.
    ''' </summary>
    Private m_cfiles As New List(Of System.IO.FileInfo)
    ''' <summary>
    ''' Rebuilt by SetEnabled and again by BtnUpgradeFiles_Click: from the checked rows in check
    ''' mode, otherwise as a copy of m_cfiles. Exposed through FilesToUpgrade.
    ''' </summary>
    Private m_FilesToUpgrade As New List(Of System.IO.FileInfo)
    ''' <summary>
    ''' Set by BtnCancel only while m_UpgradeProcess is True; otherwise Cancel closes the form.
    ''' </summary>
    Private m_Cancelled As Boolean = False
    Private m_UpgradeProcess As Boolean = False
    ''' <summary>
    ''' True when the list shows upgrade results rather than search results; it picks the list
    ''' layout in SettingListView and gates TsOpenFile.
    ''' </summary>
    Private m_IsListUpgraded As Boolean
    Private m_FiltreDate As Boolean
    ''' <summary>
    ''' Mirrors BtnSelectByCheck. When True, the files to upgrade are the checked rows and the
    ''' selection buttons are enabled.
    ''' </summary>
    Private m_SelectByCheck As Boolean
    Private m_OpenFile As Boolean
    Private m_OpenFileName As String
    Private m_MruList As MruList
    ''' <summary>
    ''' Lists read from the registry by ReadMruList. WriteMruList tests these, builds the m_MruNew
    ''' lists and writes those back.
    ''' </summary>
    Private m_MruListPathSource As Dictionary(Of Integer, String)
    Private m_MruListPathCible As Dictionary(Of Integer, String)
    ''' <summary>
    ''' Most entries kept per path list; when a list is full, a new path pushes the oldest entry
    ''' out.
    ''' </summary>
    Private m_MaxMru As Integer = 8
    Private m_UpgradeError As Integer
    Private m_MruNewListPathSource As New Dictionary(Of Integer, String)
    Private m_MruNewListPathCible As New Dictionary(Of Integer, String)

    ''' <summary>
    ''' Drawing reader whose DwgFormat and Status describe the last file passed to GetDwgVersion or
    ''' GetDwgThumbnail, so each read must be followed at once by the property it needs.
    ''' </summary>
    Private Gd As New CsDwgThumbnail
    Private m_OptUpgrade As New OptionsUpgrade
    ''' <summary>
    ''' Defaults to Milimeter, the same value 4 that GetRegValues uses when no "BlockUnit" is
    ''' stored.
    ''' </summary>
    Private m_BlockUnit As BlockUnits = BlockUnits.Milimeter

#End Region '-- Window Variables ------------------------------------------------

#Region "Components"

    ''' <summary>
    ''' Builds the controls first so the handlers can reach them; the MruList uses the same
    ''' "SSUPGRADER" key as the other stored settings.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        m_MruList = New MruList("SSUPGRADER")
        m_UpgradeError = 0
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The order matters: GetRegValues loads the stored options into the controls, GetValues and
    ''' SetValues derive the path flags and colours, ReadMruList fills the path drop-downs, and
    ''' InitLgList fills the units list and selects the stored unit.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        GetRegValues()
        GetValues()
        SetValues()
        ReadMruList()
        InitLgList()

        '------------------------------------------------------------------
        '-- Flag IsListUpgraded à False ( Lwv pas passée à la Commande )
        '------------------------------------------------------------------

        m_IsListUpgraded = False
        ' Starts with an empty list in search mode, with no file chosen to open.
        SettingListView(m_IsListUpgraded, True)
        m_OpenFile = False
        m_OpenFileName = String.Empty

        ' The date picker is usable only while the date filter is on; CkDateInf_CheckedChanged
        ' keeps this in sync after loading.
        DateTimePicker.Enabled = CkDateInf.Checked

        ' Set last so that no handler acts on events raised during loading.
        m_FormLoaded = True
    End Sub

    ''' <summary>
    ''' The progress bar runs from 0 to 100 and starts empty each time the form is shown.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        With ProgressBar
            .Minimum = 0
            .Maximum = 100
            .Value = 0
        End With

        Status.Text = "..."
    End Sub

#End Region '-- Components ------------------------------------------------

#Region "Properties"

    ''' <summary>
    ''' Meaningful only when OpenFile is True, after the form closed with DialogResult.Retry from
    ''' OpenFileSelected.
    ''' </summary>
    Public ReadOnly Property OpenFileName As String
        Get
            Return m_OpenFileName
        End Get
    End Property

    Public ReadOnly Property OpenFile As Boolean
        Get
            Return m_OpenFile
        End Get
    End Property


    Public Property IncludeSubFolder As Boolean
        Set(ByVal Value As Boolean)
            m_IncludeSubFolder = Value
        End Set
        Get
            Return m_IncludeSubFolder
        End Get
    End Property

    ''' <summary>
    ''' The setter also ticks CkDateInf; once the form is loaded, that tick raises
    ''' CkDateInf_CheckedChanged, which searches again.
    ''' </summary>
    Public Property FiltreDate As Boolean
        Set(ByVal Value As Boolean)
            m_FiltreDate = Value
            CkDateInf.Checked = Value
        End Set
        Get
            Return m_FiltreDate
        End Get
    End Property

    ''' <summary>
    ''' Returns the list itself; read it after the form closes with DialogResult.OK, when
    ''' BtnUpgradeFiles_Click has just rebuilt it.
    ''' </summary>
    Public ReadOnly Property FilesToUpgrade As List(Of System.IO.FileInfo)
        Get
            Return m_FilesToUpgrade
        End Get
    End Property

    Public Property OptUpgrade As OptionsUpgrade
        Set(ByVal Value As OptionsUpgrade)
            m_OptUpgrade = Value
        End Set
        Get
            Return m_OptUpgrade
        End Get
    End Property

#End Region '-- Properties ------------------------------------------------

#Region "Functions"

    ''' <summary>
    ''' Copies every option into its control. It runs from GetRegValues before m_FormLoaded is set,
    ''' so the CheckedChanged handlers it triggers return early; only
    ''' OptCibleEqualSource_CheckedChanged still sets CbCiblePath.Enabled.
    ''' </summary>
    Private Sub SetOptions()
        Dim u As OptionsUpgrade = OptUpgrade
        With u
            CbSourcePath.Text = .PathSourceFiles
            CbCiblePath.Text = .PathCibleFiles
            OptCibleEqualSource.Checked = .CibleEqualSource
            OptIncludeSubFolder.Checked = .IncludeSubFolder
            OptOverrideFile.Checked = .OverrideFile
            OptBackupFile.Checked = .BackupFile
            OptPurgeAlls.Checked = .PurgeAll
            OptPurgeLayers.Checked = .PurgeLayers
            OptPurgeBlocks.Checked = .PurgeBlocks
            OptDeleteLayouts.Checked = .DeleteLayouts
            OptEntities.Checked = .ModEntity
            OptPolylignes.Checked = .ModPolylignes
            OptLineWidth.Checked = .ModLineWidth
            OptRefBlocks.Checked = .ModRefBlocks
            OptBlockUnit.Checked = .ModBlockUnit
            ' LstBlockUnits has no items yet at this point; InitLgList later selects the unit
            ' again by index.
            LstBlockUnits.Value = .BlockUnit

        End With
        u = Nothing
    End Sub

    ''' <summary>
    ''' Reverse of SetOptions: copies every control back into the OptUpgrade object before settings
    ''' are saved.
    ''' </summary>
    Private Sub GetOptions()
        Dim u As OptionsUpgrade = OptUpgrade
        With u
            .PathSourceFiles = CbSourcePath.Text
            .PathCibleFiles = CbCiblePath.Text
            .CibleEqualSource = OptCibleEqualSource.Checked
            .IncludeSubFolder = OptIncludeSubFolder.Checked
            .OverrideFile = OptOverrideFile.Checked
            .BackupFile = OptBackupFile.Checked
            .PurgeAll = OptPurgeAlls.Checked
            .PurgeLayers = OptPurgeLayers.Checked
            .PurgeBlocks = OptPurgeBlocks.Checked
            .DeleteLayouts = OptDeleteLayouts.Checked
            .ModEntity = OptEntities.Checked
            .ModPolylignes = OptPolylignes.Checked
            .ModLineWidth = OptLineWidth.Checked
            .ModRefBlocks = OptRefBlocks.Checked
            .ModBlockUnit = OptBlockUnit.Checked
            ' The list value is the data value given in InitLgList, so it converts straight to
            ' BlockUnits; for example "Mètres" has value 6 and gives Meter.
            .BlockUnit = CType(CInt(LstBlockUnits.Value), BlockUnits)
        End With
    End Sub

    ''' <summary>
    ''' Saves the window size and every option under HKEY_CURRENT_USER "SSUPGRADER". The paths and
    ''' the first four flags are read from the controls; the purge and modification flags and the
    ''' block unit are read from u.
    ''' </summary>
    Private Sub SetRegValues()

        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "Width", Me.Width, False)

        Dim u As OptionsUpgrade = OptUpgrade
        GetOptions()

        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", CbSourcePath.Text, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathCibleFiles", CbCiblePath.Text, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "CibleEqualSource", OptCibleEqualSource.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "IncludeSubFolder", OptIncludeSubFolder.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "OverrideFile", OptOverrideFile.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "BackupFile", OptBackupFile.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PurgeLayers", u.PurgeLayers, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PurgeBlocks", u.PurgeBlocks, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "DeleteLayouts", u.DeleteLayouts, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModEntity", u.ModEntity, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModPolylignes", u.ModPolylignes, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModLineWidth", u.ModLineWidth, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModRefBlocks", u.ModRefBlocks, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PurgeAll", u.PurgeAll, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModBlockUnit", u.ModBlockUnit, False)
        ' The enum is stored as its number, which GetRegValues casts back to BlockUnits.
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "BlockUnit", CInt(u.BlockUnit), False)
        u = Nothing
    End Sub

    ''' <summary>
    ''' Restores the window size (500 by 400 by default) and the options, falling back to the user's
    ''' Documents folder for both paths and to the shown defaults for each flag.
    ''' </summary>
    Private Sub GetRegValues()

        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "Height", 500, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "Width", 400, False)

        Dim sp As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim u As OptionsUpgrade = OptUpgrade

        u.PathSourceFiles = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathSourceFiles", sp, False)
        u.PathCibleFiles = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PathCibleFiles", sp, False)
        u.CibleEqualSource = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "CibleEqualSource", True)
        u.IncludeSubFolder = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "IncludeSubFolder", True)
        u.OverrideFile = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "OverrideFile", True)
        u.BackupFile = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "BackupFile", False)
        u.PurgeAll = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PurgeAll", False)
        u.PurgeLayers = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PurgeLayers", True)
        u.PurgeBlocks = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "PurgeBlocks", True)
        u.DeleteLayouts = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "DeleteLayouts", True)
        u.ModEntity = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModEntity", True)
        u.ModPolylignes = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModPolylignes", True)
        u.ModLineWidth = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModLineWidth", True)
        u.ModRefBlocks = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModRefBlocks", True)
        u.ModBlockUnit = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "ModBlockUnit", True)
        ' The default 4 is Milimeter in BlockUnits.
        u.BlockUnit = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", "BlockUnit", 4, False), BlockUnits)

        SetOptions()

        ' The file type is not stored, so every start searches for .dwg files.
        RbDWG.Checked = True
        RbDWT.Checked = False

        SetValues()
    End Sub

    ''' <summary>
    ''' Resets the status text, refreshes the existence flags and colours the path boxes: the source
    ''' box turns red when its folder is missing, but the target box turns red only when it is
    ''' empty, since a missing target can be created in CbCiblePath_Validating.
    ''' </summary>
    Private Sub SetValues()

        Status.Text = "..."
        m_ExistPathSourceFiles = Directory.Exists(CbSourcePath.Text)
        m_ExistPathCibleFiles = Directory.Exists(CbCiblePath.Text)

        If m_ExistPathSourceFiles Then
            Me.CbSourcePath.BackColor = System.Drawing.SystemColors.Window
        Else
            Me.CbSourcePath.BackColor = Color.FromArgb(255, 128, 128)
        End If

        If CbCiblePath.Text <> String.Empty Then
            Me.CbCiblePath.BackColor = System.Drawing.SystemColors.Window
        Else
            Me.CbCiblePath.BackColor = Color.FromArgb(255, 128, 128)
        End If

        SetEnabled()
    End Sub

    ''' <summary>
    ''' Always returns True; its real work is refreshing the two existence flags and
    ''' m_IncludeSubFolder from the controls.
    ''' </summary>
    Private Function GetValues() As Boolean

        GetValues = True
        m_ExistPathSourceFiles = Directory.Exists(CbSourcePath.Text)
        m_ExistPathCibleFiles = Directory.Exists(CbCiblePath.Text)
        m_IncludeSubFolder = OptIncludeSubFolder.Checked

    End Function

    ''' <summary>
    ''' Central refresh, called after almost every change. It sets button states and the status
    ''' count, rebuilds m_FilesToUpgrade for the current mode, and keeps the target path in step
    ''' with OptCibleEqualSource.
    ''' </summary>
    Private Sub SetEnabled()

        If m_FormLoaded Then
            ' Both branches below set BtnUpgradeFiles.Enabled again, so the value that stays is
            ' their count test.
            BtnUpgradeFiles.Enabled = (m_ExistPathSourceFiles And CbCiblePath.Text <> String.Empty And CbSourcePath.Text <> CbCiblePath.Text) And m_cfiles.Count > 0
        End If

        BtnOpenPathSource.Enabled = m_ExistPathSourceFiles
        BtnOpenPathCible.Enabled = m_ExistPathCibleFiles

        BtnSelectNone.Enabled = m_SelectByCheck
        BtnSelectAll.Enabled = m_SelectByCheck
        BtnSelectInverse.Enabled = m_SelectByCheck

        BtnSelectByCheck.Enabled = (m_cfiles.Count > 0 And Not m_UpgradeProcess)

        ' Check mode counts checked rows: for example 3 checked rows give "3 Fichiers seront mis à
        ' niveau..." and enable the upgrade button.
        If m_SelectByCheck Then
            Select Case LvwFiles.CheckedItems.Count
                Case 0
                    Status.Text = "Aucun Fichier sera mis à niveau..."
                Case 1
                    Status.Text = "1 Fichier sera mis à niveau..."
                Case Is > 1
                    Status.Text = LvwFiles.CheckedItems.Count.ToString & " Fichiers seront mis à niveau..."
            End Select

            BtnUpgradeFiles.Enabled = LvwFiles.CheckedItems.Count > 0
            ToolTip1.SetToolTip(BtnUpgradeFiles, "Mettre à niveau les fichiers sélectionnés...")

            ' In check mode the files are the checked rows.
            m_FilesToUpgrade.Clear()
            For Each lvwItem As UltraListViewItem In LvwFiles.CheckedItems
                ' Each row's Tag holds the FileInfo set in AddFindFileItem.
                m_FilesToUpgrade.Add(CType(lvwItem.Tag, System.IO.FileInfo))
            Next
        Else
            Select Case m_cfiles.Count
                Case 0
                    Status.Text = "Aucun Fichier sera mis à niveau..."
                Case 1
                    Status.Text = "1 Fichier sera mis à niveau..."
                Case Is > 1
                    Status.Text = m_cfiles.Count.ToString & " Fichiers seront mis à niveau..."
            End Select

            BtnUpgradeFiles.Enabled = m_cfiles.Count > 0
            ToolTip1.SetToolTip(BtnUpgradeFiles, "Mettre à niveau les fichiers de la liste...")
            ' A new list copied from m_cfiles, so clearing m_cfiles later does not empty the list
            ' to upgrade.
            m_FilesToUpgrade = New List(Of System.IO.FileInfo)(m_cfiles)
        End If

        TsSelectNone.Enabled = BtnSelectNone.Enabled
        TsSelectAll.Enabled = BtnSelectAll.Enabled
        TsSelectInverse.Enabled = BtnSelectInverse.Enabled
        ' Opening a file requires exactly one selected row and a list of upgrade results.
        TsOpenFile.Enabled = LvwFiles.SelectedItems.Count = 1 And m_IsListUpgraded
        CbCiblePath.Enabled = Not OptCibleEqualSource.Checked

        ' With the same-folder option the target mirrors the source; otherwise a target that does
        ' not exist falls back to the last loaded or saved PathCibleFiles.
        If OptCibleEqualSource.Checked = True Then
            CbCiblePath.Text = CbSourcePath.Text
        Else
            If Not Directory.Exists(CbCiblePath.Text) Then CbCiblePath.Text = m_OptUpgrade.PathCibleFiles
        End If
    End Sub

    ''' <summary>
    ''' One MruList object serves both lists; MruListName chooses which registry list the next Read,
    ''' Clear or Write call uses, so it must be set before each group of calls.
    ''' </summary>
    Private Sub ReadMruList()
        m_MruList.MruListName = "MruListPathSource"
        m_MruListPathSource = m_MruList.ReadMruList(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER")
        ' Read a second time: m_MruListPathSource is the list tested in WriteMruList, and
        ' m_MruNewListPathSource is the one it adds to and writes back.
        m_MruNewListPathSource = m_MruList.ReadMruList(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER")
        For Each kvp As KeyValuePair(Of Integer, String) In m_MruListPathSource
            ' Skips paths already in the drop-down, so calling this again from WriteMruList adds
            ' no duplicates; the test ignores case under Option Compare Text.
            If Not ExistMruItem(CbSourcePath.Items, kvp.Value) Then
                CbSourcePath.Items.Add(kvp.Value)
            End If
        Next

        m_MruList.MruListName = "MruListPathCible"
        m_MruListPathCible = m_MruList.ReadMruList(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER")
        m_MruNewListPathCible = m_MruList.ReadMruList(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER")
        For Each kvp As KeyValuePair(Of Integer, String) In m_MruListPathCible
            If Not ExistMruItem(CbCiblePath.Items, kvp.Value) Then
                CbCiblePath.Items.Add(kvp.Value)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Compares each item's data value as text with FindValue and returns at the first match.
    ''' </summary>
    Private Function ExistMruItem(Items As ValueListItemsCollection, FindValue As String) As Boolean
        For Each item As ValueListItem In Items
            If item.DataValue.ToString = FindValue Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Adds the current source and target paths to their lists. It rereads both lists first so the
    ''' new lists start from what is stored, then clears and rewrites each list under its own name.
    ''' </summary>
    Private Sub WriteMruList()

        ReadMruList()

        '-- Source --------------------------------------

        Try
            With m_MruListPathSource
                Select Case True
                    ' An empty list takes the path at key 0.
                    Case .Count = 0
                        m_MruNewListPathSource.Add(0, Me.CbSourcePath.Text)
                        CbSourcePath.Items.Add(CbSourcePath.Text)

                    ' With 1 to 7 entries, a new path is added at key Count; for example entries
                    ' at keys 0 to 2 put the new path at key 3. A path already present changes
                    ' nothing.
                    Case .Count > 0 And .Count < m_MaxMru
                        If Not .ContainsValue(Me.CbSourcePath.Text) Then
                            m_MruNewListPathSource.Add(.Count, Me.CbSourcePath.Text)
                            CbSourcePath.Items.Add(CbSourcePath.Text)
                        End If

                    ' A full list with a new path is rebuilt: the new path goes to key 0, old keys
                    ' 0 to 6 move to 1 to 7, and old key 7 is dropped. A full list that already
                    ' holds the path matches no case and is written back unchanged.
                    Case .Count = m_MaxMru AndAlso Not .ContainsValue(Me.CbSourcePath.Text)
                        m_MruNewListPathSource.Clear()
                        CbSourcePath.Items.Clear()

                        m_MruNewListPathSource.Add(0, Me.CbSourcePath.Text)
                        CbSourcePath.Items.Add(Me.CbSourcePath.Text)

                        For i As Integer = 1 To m_MaxMru - 1
                            ' Indexing by key expects keys 0 to 7; a missing key throws and lands
                            ' in the Catch, and the stored list is then not rewritten.
                            m_MruNewListPathSource.Add(i, m_MruListPathSource(i - 1))
                            CbSourcePath.Items.Add(m_MruListPathSource(i - 1))
                        Next

                End Select
            End With

            m_MruList.MruListName = "MruListPathSource"
            m_MruList.ClearMruList(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER")
            m_MruList.WriteMruList(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", m_MruNewListPathSource)

        Catch ex As Exception
            ' A failure here is reported, and the target list is still processed in the next
            ' block.
            MessageBox.Show("Erreur WriteMruList Source !." & vbCrLf & vbCrLf & ex.Message, "Upgrade", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        '-- Destination --------------------------------------

        Try
            With m_MruListPathCible
                Select Case True
                    Case .Count = 0
                        m_MruNewListPathCible.Add(0, Me.CbCiblePath.Text)
                        CbCiblePath.Items.Add(CbCiblePath.Text)

                    Case .Count > 0 And .Count < m_MaxMru
                        If Not .ContainsValue(Me.CbCiblePath.Text) Then
                            m_MruNewListPathCible.Add(.Count, Me.CbCiblePath.Text)
                            CbCiblePath.Items.Add(CbCiblePath.Text)
                        End If

                    Case .Count = m_MaxMru AndAlso Not .ContainsValue(Me.CbCiblePath.Text)
                        m_MruNewListPathCible.Clear()
                        CbCiblePath.Items.Clear()

                        m_MruNewListPathCible.Add(0, Me.CbCiblePath.Text)
                        CbCiblePath.Items.Add(Me.CbCiblePath.Text)
                        For i As Integer = 1 To m_MaxMru - 1
                            m_MruNewListPathCible.Add(i, m_MruListPathCible(i - 1))
                            CbCiblePath.Items.Add(m_MruListPathCible(i - 1))
                        Next

                End Select
            End With

            m_MruList.MruListName = "MruListPathCible"
            m_MruList.ClearMruList(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER")
            m_MruList.WriteMruList(RegRootKey.HKEY_CURRENT_USER, "SSUPGRADER", m_MruNewListPathCible)

        Catch ex As Exception
            MessageBox.Show("Erreur WriteMruList Cible !." & vbCrLf & vbCrLf & ex.Message, "Upgrade", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns whether any entry of the dictionary equals Value.
    ''' </summary>
    Private Function ExistMruValue(MruList As Dictionary(Of Integer, String), Value As String) As Boolean
        Return MruList.ContainsValue(Value)
    End Function

#End Region '-- Functions ------------------------------------------------

#Region "File search Handlers"

    ''' <summary>
    ''' Opens the folder picker at the current source folder when it exists. A new choice drops the
    ''' previous search results and resets the list to search mode with nothing to open; an empty
    ''' result means the dialog was cancelled.
    ''' </summary>
    Private Sub BtnPathSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPathSource.Click

        Dim rootF As Environment.SpecialFolder = Environment.SpecialFolder.Desktop
        Dim selPath As String = String.Empty

        If Directory.Exists(CbSourcePath.Text) Then
            selPath = CbSourcePath.Text
        End If

        Dim dir As String = GetFolder(rootF, "fichiers dwg", selPath)

        If dir <> String.Empty Then
            CbSourcePath.Text = dir
            m_cfiles.Clear()
            SetValues()

            m_IsListUpgraded = False
            SettingListView(m_IsListUpgraded, True)
            m_OpenFile = False
            m_OpenFileName = String.Empty
            SetEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Changing the target keeps the search results, since the files found depend only on the
    ''' source folder.
    ''' </summary>
    Private Sub BtnPathCible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPathCible.Click
        Dim rootF As Environment.SpecialFolder = Environment.SpecialFolder.Desktop
        Dim selPath As String = String.Empty

        If Directory.Exists(CbCiblePath.Text) Then
            selPath = CbCiblePath.Text
        End If

        Dim dir As String = GetFolder(rootF, "fichiers dwg", selPath)

        If dir <> String.Empty Then
            CbCiblePath.Text = dir
            SetValues()
        End If
    End Sub

    ''' <summary>
    ''' Saves the settings, rebuilds the files to upgrade for the current mode and asks for
    ''' confirmation. Answering No keeps the form open; Yes closes it with DialogResult.OK so the
    ''' caller can read FilesToUpgrade.
    ''' </summary>
    Private Sub BtnUpgradeFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpgradeFiles.Click

        GetValues()
        SetRegValues()

        '-- Start here with FileNames --------------------------------------------------------

        If m_SelectByCheck Then
            ' Upgrade Checked Rows in ListView
            m_FilesToUpgrade.Clear()
            For Each lvwItem As UltraListViewItem In LvwFiles.CheckedItems
                m_FilesToUpgrade.Add(CType(lvwItem.Tag, System.IO.FileInfo))
            Next
        Else
            'Upgrade all Rows in ListView
            m_FilesToUpgrade = New List(Of System.IO.FileInfo)(m_cfiles)
        End If

        '-- Si On continue --------------------------------------------------

        If MessageBox.Show("Cette fenêtre va fermer, et mettre à niveau " & m_FilesToUpgrade.Count.ToString & " Fichier(s)" & vbCrLf & vbCrLf & _
                           "Voulez-vous continuer ?.", "Mise à Niveau", MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()

    End Sub

    ''' <summary>
    ''' During an upgrade, Cancel only raises m_Cancelled and leaves the form open.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        If m_UpgradeProcess Then
            m_Cancelled = True
            Exit Sub
        End If
        Close()
    End Sub

    ''' <summary>
    ''' Saves the settings and both path lists without closing the form; only this button adds the
    ''' current paths to the lists.
    ''' </summary>
    Private Sub BtnAppliquer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAppliquer.Click
        If Not m_FormLoaded Then Exit Sub

        GetValues()
        SetRegValues()
        WriteMruList()
    End Sub

    Private Sub BtnRechercheFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRechercheFiles.Click
        ClearAndFindFiles()
    End Sub

    ''' <summary>
    ''' Runs a new search from the current source folder and refills the list. It is called again
    ''' when the subfolder option, the date filter or the date changes.
    ''' </summary>
    Private Sub ClearAndFindFiles()

        '-- Flag IsListUpgraded à False ( Lwv pas passée à la Commande )
        m_IsListUpgraded = False
        ' False: the items are cleared further down, just before the new rows are added.
        SettingListView(m_IsListUpgraded, False)

        '-- Locate all files with come criteria
        Dim AllDrives() As System.IO.DriveInfo = System.IO.DriveInfo.GetDrives()
        ' The drive list is passed down so FindFiles can check each folder with
        ' DirectoryIsauthorized.
        m_cfiles = FindFiles(CbSourcePath.Text, OptIncludeSubFolder.Checked, AllDrives)

        '-- Add Items from m_cfiles List to ListView --------------------------------------
        LvwFiles.Items.Clear()
        DwgPreview.Image = Nothing
        ' Lets the cleared list and preview repaint before the possibly long loop below.
        Application.DoEvents()
        Dim i As Integer
        If m_cfiles.Count > 0 Then

            For Each CurrFile As System.IO.FileInfo In m_cfiles
                i = i + 1
                ' i counts from 1; row colours come from the index returned by Items.Add, not from
                ' i.
                AddFindFileItem(i, CurrFile, String.Empty)
            Next

            LvwFiles.PerformAction(UltraListViewAction.SelectFocusedItem)
            LvwFiles.Refresh()

            Status.Text = m_cfiles.Count.ToString & " Fichier(s) trouvé(s)..."
        Else
            MessageBox.Show("Aucun Fichier trouvé", "Recherche des fichiers dwg", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Status.Text = "Aucun Fichier trouvé..."
        End If

        SetEnabled()

    End Sub

    ''' <summary>
    ''' Returns the files in path that match the type chosen by RbDWG or RbDWT and, when Recursive,
    ''' those of every subfolder, each subfolder through a call to itself. A folder that fails
    ''' DirectoryIsauthorized adds nothing.
    ''' </summary>
    Private Function FindFiles(ByVal path As String, ByVal Recursive As Boolean, ByVal AllDrives() As System.IO.DriveInfo) As List(Of System.IO.FileInfo)

        Dim formats As String = "*.dwg"
        If RbDWT.Checked Then formats = "*.dwt"

        Dim tc As Integer
        Dim dirInfo As New System.IO.DirectoryInfo(path)
        Dim myFiles As New List(Of System.IO.FileInfo)

        If Not CsFileFolder.DirectoryIsauthorized(dirInfo.FullName, AllDrives) Then Return myFiles

        tc += 1
        Try
            For Each myFile As String In GetFiles(dirInfo.FullName, formats, SearchOption.TopDirectoryOnly)
                Dim fInfo As New System.IO.FileInfo(myFile)
                If CkDateInf.Checked Then
                    ' The date filter keeps only files last written strictly before the picked
                    ' date and time.
                    If fInfo.LastWriteTime < DateTimePicker.Value Then myFiles.Add(fInfo)
                Else
                    myFiles.Add(fInfo)
                End If
            Next
            If Recursive Then
                For Each di As System.IO.DirectoryInfo In dirInfo.GetDirectories()
                    myFiles.AddRange(FindFiles(di.FullName, Recursive, AllDrives))
                Next di
            End If
        Catch ex As UnauthorizedAccessException
            Console.WriteLine(dirInfo.FullName)
        End Try
        Return myFiles

    End Function

    ''' <summary>
    ''' Filters may hold several patterns separated by "|", for example "*.dwg|*.dwt", and the
    ''' matches of each pattern are joined in order; FindFiles passes a single pattern.
    ''' </summary>
    Private Function GetFiles(ByVal sourceFolder As String, ByVal Filters As String, ByVal searchOption As System.IO.SearchOption) As String()
        Return Filters.Split("|"c).SelectMany(Function(Filter) System.IO.Directory.GetFiles(sourceFolder, Filter, searchOption)).ToArray()
    End Function

#End Region '-- Files search Handlers ------------------------------------------------

#Region "Files list Handlers"

    ''' <summary>
    ''' One handler serves the three select buttons, dispatching on the button name; SetEnabled then
    ''' updates the count and the files to upgrade.
    ''' </summary>
    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectNone.Click, BtnSelectAll.Click, BtnSelectInverse.Click
        Dim bt As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

        Select Case bt.Name
            Case "BtnSelectNone"
                Me.LwSelect(TypeSelection.None)

            Case "BtnSelectAll"
                Me.LwSelect(TypeSelection.All)

            Case "BtnSelectInverse"
                Me.LwSelect(TypeSelection.Inverse)

        End Select
        SetEnabled()
    End Sub

    ''' <summary>
    ''' Raised by both radio buttons on each switch. It clears the results without searching again,
    ''' so the user must run a new search for the other type.
    ''' </summary>
    Private Sub CkTypes_CheckedChanged(sender As Object, e As EventArgs) Handles RbDWT.CheckedChanged, RbDWG.CheckedChanged

        If m_FormLoaded Then
            m_cfiles.Clear()
            LvwFiles.Items.Clear()
            DwgPreview.Image = Nothing
            SetEnabled()
        End If

    End Sub

    ''' <summary>
    ''' Only OptIncludeSubFolder acts here; it searches again with or without subfolders.
    ''' </summary>
    Private Sub Opt_CheckedChanged(sender As Object, e As EventArgs) Handles OptIncludeSubFolder.CheckedChanged, _
        OptOverrideFile.CheckedChanged, OptBackupFile.CheckedChanged

        Dim chk As CheckBox = DirectCast(sender, CheckBox)

        If Not m_FormLoaded Then
            Exit Sub
        End If

        Select Case chk.Name
            Case "OptIncludeSubFolder"
                m_IncludeSubFolder = OptIncludeSubFolder.Checked
                ClearAndFindFiles()

        End Select
    End Sub

    ''' <summary>
    ''' Checking a single purge option turns "purge all" off, the counterpart of
    ''' OptPurgeAlls_CheckedChanged.
    ''' </summary>
    Private Sub Options_CheckedChanged(sender As Object, e As EventArgs) Handles _
        OptOverrideFile.CheckedChanged, OptBackupFile.CheckedChanged, _
        OptPurgeLayers.CheckedChanged, OptPurgeBlocks.CheckedChanged, _
        OptDeleteLayouts.CheckedChanged, OptPolylignes.CheckedChanged, OptLineWidth.CheckedChanged, _
        OptEntities.CheckedChanged, OptRefBlocks.CheckedChanged

        If Not m_FormLoaded Then
            Exit Sub
        End If

        If OptPurgeLayers.Checked Or OptPurgeBlocks.Checked Then OptPurgeAlls.Checked = False
    End Sub

    ''' <summary>
    ''' Enabled is set before the loading guard so the target box is also locked while SetOptions
    ''' runs.
    ''' </summary>
    Private Sub OptCibleEqualSource_CheckedChanged(sender As Object, e As EventArgs) Handles OptCibleEqualSource.CheckedChanged

        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        CbCiblePath.Enabled = Not chk.Checked

        If Not m_FormLoaded Then
            Exit Sub
        End If

        If chk.Checked = True Then
            CbCiblePath.Text = CbSourcePath.Text
        Else
            ' Unticking restores the last loaded or saved target path rather than keeping the
            ' source folder.
            CbCiblePath.Text = m_OptUpgrade.PathCibleFiles
        End If

    End Sub

    Private Sub CbSourcePath_AfterCloseUp(sender As Object, e As EventArgs) Handles CbSourcePath.AfterCloseUp
        SetEnabled()
    End Sub

    ''' <summary>
    ''' "Purge all" unticks the layer and block purges; unticking it restores their stored values,
    ''' and if either comes back checked, Options_CheckedChanged keeps "purge all" off, so there is
    ''' no loop.
    ''' </summary>
    Private Sub OptPurgeAlls_CheckedChanged(sender As Object, e As EventArgs) Handles OptPurgeAlls.CheckedChanged

        Dim chk As CheckBox = DirectCast(sender, CheckBox)

        If Not m_FormLoaded Then Exit Sub

        If chk.Checked Then
            OptPurgeLayers.Checked = False
            OptPurgeBlocks.Checked = False

        Else
            OptPurgeLayers.Checked = m_OptUpgrade.PurgeLayers
            OptPurgeBlocks.Checked = m_OptUpgrade.PurgeBlocks
        End If

    End Sub

    Private Sub CkDateInf_CheckedChanged(sender As Object, e As EventArgs) Handles CkDateInf.CheckedChanged

        Dim chk As CheckBox = DirectCast(sender, CheckBox)

        If Not m_FormLoaded Then
            Exit Sub
        End If

        DateTimePicker.Enabled = chk.Checked
        m_FiltreDate = chk.Checked

        ClearAndFindFiles()
    End Sub

    ''' <summary>
    ''' Both Validated and CloseUp run a new search, so a date picked from the calendar can trigger
    ''' two searches.
    ''' </summary>
    Private Sub DateTimePicker_CloseUp(sender As Object, e As EventArgs) Handles DateTimePicker.Validated, DateTimePicker.CloseUp
        If Not m_FormLoaded Then
            Exit Sub
        End If
        ClearAndFindFiles()
    End Sub

    Private Sub OptBlockUnit_CheckedChanged(sender As Object, e As EventArgs) Handles OptBlockUnit.CheckedChanged

        If Not m_FormLoaded Then Exit Sub
        LstBlockUnits.Enabled = OptBlockUnit.Checked

    End Sub

    ''' <summary>
    ''' Returns an empty string when the picker reports cancelling, which callers take as no choice.
    ''' </summary>
    Private Function GetFolder(ByVal RootFolder As Environment.SpecialFolder, ByVal FolderFind As String, _
                               ByVal SelectedPath As String) As String

        Dim g_cancelled As Boolean
        Dim path As String = String.Empty

        path = MelviBex.CsFileFolder.FindPath(g_cancelled, "Recherche le dossier des " & FolderFind, SelectedPath)
        If g_cancelled Then
            Return String.Empty
        Else
            Return path
        End If

    End Function


#End Region '-- Files options Handlers ------------------------------------------------

#Region "Control Handlers"

    ''' <summary>
    ''' After the source is accepted, the old results are dropped and the list returns to an empty
    ''' search mode; a new search has to be run.
    ''' </summary>
    Private Sub CbSourcePath_Validated(sender As Object, e As EventArgs) Handles CbSourcePath.Validated

        If Not m_FormLoaded Then
            Exit Sub
        End If

        m_cfiles.Clear()
        GetValues()
        SetValues()

        '-- Flag IsListUpgraded à False ( Lwv pas passée à la Commande )
        m_IsListUpgraded = False
        SettingListView(m_IsListUpgraded, True)
        m_OpenFile = False
        m_OpenFileName = String.Empty
        SetEnabled()

    End Sub

    ''' <summary>
    ''' Keeps focus in the box until it names an existing folder, so Validated only ever sees a
    ''' valid source.
    ''' </summary>
    Private Sub CbSourcePath_Validating(sender As Object, e As CancelEventArgs) Handles CbSourcePath.Validating
        If Not Directory.Exists(CbSourcePath.Text) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub CbCiblePath_Enter(sender As Object, e As EventArgs) Handles CbCiblePath.Enter
        m_HoldPathCible = CbCiblePath.Text
    End Sub

    ''' <summary>
    ''' For a missing target, Yes creates it (an empty path just keeps focus), No restores the path
    ''' held at Enter or, if that is gone too, switches to the same-folder option, and Cancel keeps
    ''' focus.
    ''' </summary>
    Private Sub CbCiblePath_Validating(sender As Object, e As CancelEventArgs) Handles CbCiblePath.Validating
        If Not Directory.Exists(CbCiblePath.Text) Then
            Select Case MessageBox.Show("Le dossoier " & CbCiblePath.Text & " n'existe pas" & vbCrLf & vbCrLf & _
                                        "Voulez-vous le créer ?.", "Dossier cible", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    If CbCiblePath.Text = String.Empty Then e.Cancel = True Else Directory.CreateDirectory(CbCiblePath.Text)

                Case DialogResult.No
                    e.Cancel = True
                    If Directory.Exists(m_HoldPathCible) Then
                        CbCiblePath.Text = m_HoldPathCible
                    Else
                        OptCibleEqualSource.Checked = True
                    End If

                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub CbCiblePath_Validated(sender As Object, e As EventArgs) Handles CbCiblePath.Validated
        If Not m_FormLoaded Then Exit Sub
        GetValues()
        SetValues()
    End Sub

    Private Sub BtnOpenPathSource_Click(sender As Object, e As EventArgs) Handles BtnOpenPathSource.Click
        Process.Start("explorer.exe", CbSourcePath.Text)
    End Sub

    Private Sub BtnOpenPathCible_Click(sender As Object, e As EventArgs) Handles BtnOpenPathCible.Click
        Process.Start("explorer.exe", CbCiblePath.Text)
    End Sub

#End Region '-- Controls Handlers ------------------------------------------------

#Region "List View Functions"

    ''' <summary>
    ''' Upgrade results allow extended selection without check boxes; search results allow single
    ''' selection, with check boxes only in check mode. ClearList False keeps the current rows.
    ''' </summary>
    Private Sub SettingListView(ByVal IsListUpgraded As Boolean, ByVal ClearList As Boolean)
        With LvwFiles
            If ClearList Then .Items.Clear()
            If IsListUpgraded Then
                .ItemSettings.SelectionType = SelectionType.Extended
                .ViewSettingsDetails.CheckBoxStyle = CheckBoxStyle.None
            Else
                If m_SelectByCheck Then
                    .ItemSettings.SelectionType = SelectionType.Single
                    .ViewSettingsDetails.CheckBoxStyle = CheckBoxStyle.CheckBox
                Else
                    .ItemSettings.SelectionType = SelectionType.Single
                    .ViewSettingsDetails.CheckBoxStyle = CheckBoxStyle.None
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds one search result: the row shows the file name, keeps the FileInfo in Tag for later
    ''' upgrading and preview, and fills the Folder, Date and Format columns.
    ''' </summary>
    Private Sub AddFindFileItem(ByVal IndexFile As Integer, ByVal iFile As System.IO.FileInfo, ByVal Status As String)

        Dim li As New UltraListViewItem(iFile.FullName)
        Try

            Dim bmpIcon As Bitmap = FileSystemSupport.IconFromFileExtension(iFile.Extension, IconSize.SHGFI_SMALLICON)
            With li
                .Appearance.Image = bmpIcon
                .Value = iFile.Name
                .Tag = iFile
            End With

            Dim idx As Integer = Me.LvwFiles.Items.Add(li)

            ' Rows alternate by list index: even rows are white with black text, odd rows grey
            ' with blue text.
            If idx Mod 2 = 0 Then
                li.Appearance.BackColor = Color.White
                li.Appearance.ForeColor = Color.Black
            Else
                li.Appearance.BackColor = Color.FromArgb(224, 224, 224)
                li.Appearance.ForeColor = Color.Blue
            End If

            li.SubItems("Folder").Value = iFile.DirectoryName
            li.SubItems("Date").Value = iFile.LastWriteTime

            ' Get File Format
            Gd.GetDwgVersion(iFile.FullName)
            li.SubItems("Format").Value = Gd.DwgFormat

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Adds one upgrade result. The Value shows the path relative to the source, and the Key holds
    ''' the matching path in the target; for example source C:\A, target D:\B and file C:\A\x\p.dwg
    ''' give "..\x\p.dwg" and key "D:\B\x\p.dwg".
    ''' </summary>
    Private Sub AddUpdateFileItem(ByVal File As String, ByVal Status As String, ByVal UpgradeResult As UpgradeStatus)
        Dim bmpIcon As Bitmap
        Dim li As New UltraListViewItem(File)

        bmpIcon = DrawUtility.IconToBitmap(CType(IIf(UpgradeResult = UpgradeStatus.Success, My.Resources.CheckYes, My.Resources.CheckNo), Icon))

        With li
            .Appearance.Image = bmpIcon
            ' String.Replace matches case exactly, unlike the = tests under Option Compare Text,
            ' so the path must start with the source text in the same case.
            .Value = File.Replace(CbSourcePath.Text, "..")
            .Key = File.Replace(CbSourcePath.Text, CbCiblePath.Text)
        End With

        Dim idx As Integer = Me.LvwFiles.Items.Add(li)

        If idx Mod 2 = 0 Then
            li.Appearance.BackColor = Color.White
            li.Appearance.ForeColor = Color.Black
        Else
            li.Appearance.BackColor = Color.FromArgb(224, 224, 224)
            li.Appearance.ForeColor = Color.Blue
        End If

        With li.SubItems(0)
            .Value = Status
            Select Case UpgradeResult
                Case UpgradeStatus.Success
                    .Appearance.ForeColor = Color.Black
                Case UpgradeStatus.AppError
                    .Appearance.ForeColor = Color.Red
                Case UpgradeStatus.FileError
                    .Appearance.ForeColor = Color.Red
                Case UpgradeStatus.CorruptModel
                    .Appearance.ForeColor = Color.Red
            End Select
        End With
        LvwFiles.PerformAction(CType(1, UltraListViewAction))
        LvwFiles.Refresh()
    End Sub

    ''' <summary>
    ''' List events are switched off so ItemCheckStateChanged does not fire, and call SetEnabled,
    ''' once for each row; callers refresh the state afterwards.
    ''' </summary>
    Private Sub LwSelect(ByVal sType As TypeSelection)

        LvwFiles.EventManager.AllEventsEnabled = False

        ' During an upgrade the list has no check boxes, so the action works on the selection
        ' only.
        If m_UpgradeProcess Then
            Select Case sType
                Case TypeSelection.None
                    LvwFiles.SelectedItems.Clear()

                Case TypeSelection.All
                    Dim SelList() As UltraListViewItem
                    Dim CList As New List(Of UltraListViewItem)(LvwFiles.Items.Count)
                    For Each item As UltraListViewItem In LvwFiles.Items
                        CList.Add(item)
                    Next

                    SelList = CList.ToArray
                    LvwFiles.SelectedItems.AddRange(SelList)

                Case TypeSelection.Inverse
                    Dim CList As New List(Of UltraListViewItem)(LvwFiles.Items.Count)
                    For Each item As UltraListViewItem In LvwFiles.Items
                        If Not item.IsSelected Then
                            CList.Add(item)
                            LvwFiles.SelectedItems.Add(item)
                        End If
                    Next

            End Select

        Else

            Select Case sType
                Case TypeSelection.None
                    LvwFiles.SelectedItems.Clear()
                    For Each item As UltraListViewItem In LvwFiles.Items
                        item.CheckState = CheckState.Unchecked
                    Next

                Case TypeSelection.All
                    LvwFiles.SelectedItems.Clear()
                    For Each item As UltraListViewItem In LvwFiles.Items
                        item.CheckState = CheckState.Checked
                    Next

                Case TypeSelection.Inverse
                    LvwFiles.SelectedItems.Clear()
                    For Each item As UltraListViewItem In LvwFiles.Items
                        If item.CheckState = CheckState.Checked Then item.CheckState = CheckState.Unchecked Else item.CheckState = CheckState.Checked
                    Next
            End Select

            ' In check mode the selection is then rebuilt to match the checked rows.
            For Each item As UltraListViewItem In LvwFiles.Items
                If item.CheckState = CheckState.Checked Then LvwFiles.SelectedItems.Add(item)
            Next
        End If

        LvwFiles.EventManager.AllEventsEnabled = True
    End Sub

    ''' <summary>
    ''' Draws the icon on a transparent bitmap of the same size, so the areas outside the icon stay
    ''' transparent.
    ''' </summary>
    Public Function FromIconToBitmap(ByVal icon As System.Drawing.Icon) As System.Drawing.Bitmap
        Dim bm As New Bitmap(icon.Width, icon.Height)
        Using g As Graphics = Graphics.FromImage(bm)
            g.Clear(Color.Transparent)
            g.DrawIcon(icon, New Rectangle(0, 0, icon.Width, icon.Height))
        End Using
        Return bm
    End Function

    ''' <summary>
    ''' Not raised for the changes LwSelect makes, since it turns list events off while it works.
    ''' </summary>
    Private Sub lvwFiles_ItemCheckStateChanged(sender As Object, e As ItemCheckStateChangedEventArgs) Handles LvwFiles.ItemCheckStateChanged

        ' Keeps SelectedItems equal to the checked rows; SetEnabled and BtnUpgradeFiles_Click take
        ' the files from CheckedItems.
        If e.Item.CheckState = CheckState.Checked Then
            LvwFiles.SelectedItems.Add(e.Item)
        Else
            LvwFiles.SelectedItems.Remove(e.Item)
        End If

        SetEnabled()

    End Sub

    ''' <summary>
    ''' OpenFileName takes the Key of the first selected row, which for result rows is the target
    ''' path built in AddUpdateFileItem.
    ''' </summary>
    Private Sub LvwFiles_ItemSelectionChanged(sender As Object, e As ItemSelectionChangedEventArgs) Handles LvwFiles.ItemSelectionChanged
        If e.SelectedItems.Count > 0 Then
            TsOpenFile.Enabled = e.SelectedItems.Count = 1 And m_IsListUpgraded
            m_OpenFileName = e.SelectedItems(0).Key
        End If
    End Sub

    ''' <summary>
    ''' Shows the thumbnail and a status label for .dwg rows; other files, including .dwt, clear the
    ''' preview. A status outside the four cases leaves the label empty.
    ''' </summary>
    Private Sub LvwFiles_ItemActivated(sender As Object, e As ItemActivatedEventArgs) Handles LvwFiles.ItemActivated
        Dim lvw As UltraListView = CType(sender, UltraListView)
        LblPreviewStatus.Text = ""
        If e.Item Is Nothing Then Exit Sub

        If TypeOf e.Item.Tag Is System.IO.FileInfo Then
            Dim tFile As System.IO.FileInfo = CType(e.Item.Tag, System.IO.FileInfo)

            If tFile.Extension.ToLower = ".dwg" Then
                DwgPreview.BackColor = Color.White
                DwgPreview.Image = Gd.GetDwgThumbnail(tFile.FullName, False)
                Select Case Gd.Status
                    Case PreviewStatus.Dwg2Formats
                        LblPreviewStatus.Text = Gd.DwgFormat
                    Case PreviewStatus.NoPreview
                        LblPreviewStatus.Text = "No Preview"
                    Case PreviewStatus.Corrupt
                        LblPreviewStatus.Text = "Error"
                    Case PreviewStatus.NoSupported
                        LblPreviewStatus.Text = "No Supported"
                End Select
            Else
                DwgPreview.BackColor = Color.Transparent
                DwgPreview.Image = Nothing
                LblPreviewStatus.Text = ""
            End If

        End If

    End Sub

    ''' <summary>
    ''' Context menu copy of the select buttons, plus opening the single selected file.
    ''' </summary>
    Private Sub ContextMenuStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip.ItemClicked
        Select Case e.ClickedItem.Name
            Case "TsSelectAll"
                LwSelect(TypeSelection.All)

            Case "TsSelectNone"
                LwSelect(TypeSelection.None)

            Case "TsSelectInverse"
                LwSelect(TypeSelection.Inverse)

            Case "TsOpenFile"
                OpenFileSelected()
        End Select
    End Sub

    ''' <summary>
    ''' Switching check mode changes only the check boxes and selection style; the rows stay, and
    ''' SetEnabled recounts the files to upgrade.
    ''' </summary>
    Private Sub Ts_CheckedChanged(sender As Object, e As EventArgs) Handles BtnSelectByCheck.CheckedChanged
        m_SelectByCheck = BtnSelectByCheck.Checked
        '-- Flag IsListUpgraded à False ( Lwv pas passée à la Commande )
        m_IsListUpgraded = False
        SettingListView(m_IsListUpgraded, False)

        SetEnabled()
    End Sub

    ''' <summary>
    ''' Needs at least one selected row, which the TsOpenFile gating ensures. It saves the settings
    ''' and closes with DialogResult.Retry so the caller opens OpenFileName.
    ''' </summary>
    Private Sub OpenFileSelected()
        m_OpenFile = True
        m_OpenFileName = LvwFiles.SelectedItems(0).Key
        GetValues()
        SetRegValues()
        DialogResult = System.Windows.Forms.DialogResult.Retry
        Close()
    End Sub

    ''' <summary>
    ''' Opens UpgraderLog.txt from the target folder in Notepad, and does nothing if it is not
    ''' there.
    ''' </summary>
    Private Sub OpenLogFile()
        Dim lf As String = Path.Combine(CbCiblePath.Text, "UpgraderLog.txt")

        If File.Exists(lf) Then
            Process.Start("notepad.exe", lf)
        End If
    End Sub

    ''' <summary>
    ''' Gives the path boxes' editor buttons a custom tooltip on hover; the leave handler removes it
    ''' only if it is still that provider.
    ''' </summary>
    Private Sub UI_MouseEnterElement(ByVal sender As Object, ByVal e As UIElementEventArgs) Handles CbSourcePath.MouseEnterElement, _
                                                                                                    CbCiblePath.MouseEnterElement
        If TypeOf e.Element Is EditorButtonUIElement Then
            e.Element.ToolTipItem = New InsEditorButtonToolTipProvider
        End If
    End Sub

    Private Sub UI_MouseLeaveElement(ByVal sender As Object, ByVal e As UIElementEventArgs) Handles CbSourcePath.MouseLeaveElement, _
                                                                                                    CbCiblePath.MouseLeaveElement
        If TypeOf e.Element Is EditorButtonUIElement AndAlso TypeOf e.Element.ToolTipItem Is InsEditorButtonToolTipProvider Then
            e.Element.ToolTipItem = Nothing
        End If
    End Sub

#End Region '-- List View handlers ------------------------------------------------

#Region "Gestion des unités de blocs"

    ''' <summary>
    ''' Adds one item for each BlockUnits value in enum order, so the index and the data value both
    ''' equal the enum number; for example the default 4 selects "Millimètres".
    ''' </summary>
    Private Sub InitLgList()
        With Me.LstBlockUnits
            .Items.Clear()
            .Items.Add(0, "Sans Unité")
            .Items.Add(1, "Pouces")
            .Items.Add(2, "Pieds")
            .Items.Add(3, "Miles")
            .Items.Add(4, "Millimètres")
            .Items.Add(5, "Centimètres")
            .Items.Add(6, "Mètres")
            .SelectedIndex = CInt(OptUpgrade.BlockUnit)
        End With
    End Sub

#End Region '-- Gestion des unités de blocs ------------------------------------------------

End Class
