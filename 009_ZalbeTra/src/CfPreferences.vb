' Edits the application's folder, unit and menu preferences: it reads them from the registry and
' writes them back under CurrentUser. Load picks the registry root and fills the lists, then reads
' the stored values into both the member fields and the controls. Shown marks the form as loaded
' and copies each edited control's value into its Tag as a baseline. AsChanged compares the
' controls against those Tags to enable the apply button, and the OK and apply buttons save
' through SetRegValues after a confirmation. Option Compare Text makes every string comparison
' here case-insensitive, including the button-name dispatch and the Tag checks.
Option Compare Text
Imports System.IO
Imports System.ComponentModel
Imports Infragistics.Win.Misc
Imports MelviBex
Imports MelviBex.CsRegistre
Imports MelviBex.CsFileFolder

Public Class CFPreferences

    ''' <summary>
    ''' Stays False until Shown runs, and AsChanged returns False while it is False, so no control's
    ''' Tag is read during Load, when the Tags are still unset.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    Private m_FormShowMode As frmShowMode
    ''' <summary>
    ''' Root used for reading settings only; SetRegValues always writes under CurrentUser, whatever
    ''' this holds.
    ''' </summary>
    Private m_RootKey As RegRootKey
    Private DisabledEvents As Boolean = True
    ''' <summary>
    ''' Relative prefix for the subfolders; the registry defaults used in GetFullSubFolders and
    ''' GetDwgCleanToolsSubFolders start with the same "..".
    ''' </summary>
    Private Const FD_PREFIXNAME As String = ".."
    Private Const REG_SECTION_TARIF As String = "SSListTarif"
    Private m_CurLanguage As SSLanguage = SSLanguage.None
    Private m_Language As SSLanguage = SSLanguage.None
    ''' <summary>
    ''' Starting unit: InitLgList selects it first, then GetRegValues replaces it with the stored
    ''' DefInsUnits value, or keeps Milimeter when none is stored.
    ''' </summary>
    Private m_InsUnits As SSInsUnits = SSInsUnits.Milimeter
    Private m_AppPath As String
    Private m_BiblioPath As String
    Private m_InstallLocation As String
    Private m_SupportOptionLocal As Boolean
    Private m_SupportPathLocal As String
    Private m_SupportPathReseau As String
    ''' <summary>
    ''' Shown applies this to the Folders tab, so a value set through ShowAppDir before the form
    ''' appears is kept through Load.
    ''' </summary>
    Private m_ShowAppDir As Boolean = True
    Private m_DirDatas As String
    Private m_DirBibliothèque As String
    Private m_DirPercement As String
    Private m_DirCatalogues As String
    Private m_TypeLicence As TypeLicence

    Public Event LanguageChange(sender As Object, ByVal IdLanguage As SSLanguage)

    Private Sub CFMainOptions_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            DisabledEvents = True
            m_TypeLicence = CsRegistre.GetTypeLicence()
            ' Reads default to LocalMachine and switch to CurrentUser only when ExistRegAppPaths
            ' returns True for CurrentUser and both listed support-path names, so per-user
            ' settings take precedence over machine ones.
            m_RootKey = RegRootKey.LocalMachine

            Dim RequiredRegistre As New List(Of String)
            RequiredRegistre.Add("AppSupportLocal")
            RequiredRegistre.Add("AppSupportReseau")
            If ExistRegAppPaths(RegRootKey.CurrentUser, RequiredRegistre) Then m_RootKey = RegRootKey.CurrentUser

            ' InitLgList must run before GetRegValues, which sets LstInsUnits.SelectedIndex and
            ' therefore needs the unit items already in the list.
            InitLgList()
            GetRegValues()
            InitGroupBoxApparence()

            If m_TypeLicence = TypeLicence.DwgCleanTools Then
                Me.Text = " Préférences DwgCleanTools"
            Else
                Me.Text = " Préférences SELREVEL"
                Me.BackColor = Drawing.Color.LightGray
            End If

            Me.Text = " Préférences SELREVEL"
            Me.BackColor = Drawing.Color.LightGray

        Catch ex As Exception
            ' A failure shows its message, and the form still opens with whatever values were read
            ' before the exception.
            MessageBox.Show(ex.Message, "Init", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub CFMainOptions_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Try
            Me.TabMain.Tabs("Folders").Enabled = Me.m_ShowAppDir
            ' The baseline is taken only once the form is shown, so every value placed in the
            ' controls during Load counts as unchanged; m_FormLoaded is set first so that
            ' AsChanged starts comparing.
            m_FormLoaded = True
            Me.DisabledEvents = False
            SetTagValues()
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation des préférences !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Property FormShowMode() As frmShowMode
        Get
            Return m_FormShowMode
        End Get
        Set(value As frmShowMode)
            m_FormShowMode = value
        End Set
    End Property

    Public Property ShowAppDir() As Boolean
        Get
            ' The getter refreshes the field from the tab, so it reports the tab's real state even
            ' if the tab was changed directly.
            Me.m_ShowAppDir = Me.TabMain.Tabs("Folders").Enabled
            Return m_ShowAppDir
        End Get
        Set(ByVal value As Boolean)
            m_ShowAppDir = value
            Me.TabMain.Tabs("Folders").Enabled = m_ShowAppDir
        End Set
    End Property

    Public Property InsUnits() As SSInsUnits
        Get
            Return m_InsUnits
        End Get
        Set(ByVal value As SSInsUnits)
            ' Values outside None..Meter are stored as None; for example, a value one above Meter
            ' gives None rather than an error.
            If value >= SSInsUnits.None And value <= SSInsUnits.Meter Then
                m_InsUnits = value
            Else
                m_InsUnits = SSInsUnits.None
            End If
        End Set
    End Property
    Public ReadOnly Property LoadMenu() As Boolean
        Get
            Return Me.OptLoadMnu.Checked
        End Get
    End Property

    Public ReadOnly Property AppSupportLocalCheched() As Boolean
        Get
            Return CkLocal.Checked
        End Get
    End Property
    Public ReadOnly Property AppSupportReseau() As String
        Get
            Return m_SupportPathReseau
        End Get
    End Property
    Public ReadOnly Property AppSupportLocal() As String
        Get
            Return m_SupportPathLocal
        End Get
    End Property

    ''' <summary>
    ''' One handler for the four dialog buttons, dispatched on the control name; Cancel closes
    ''' without writing anything.
    ''' </summary>
    Private Sub BtnEvents(sender As Object, e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click, BtnAppliquer.Click, BtnDefault.Click
        Dim Btn As UltraButton = CType(sender, UltraButton)
        Select Case Btn.Name
            Case "BtnAnnuler"
                Me.Close()
            Case "BtnOk"
                ' OK saves only when something differs from the baseline and the user confirms;
                ' SetUserRegValues runs and the form closes in every case.
                If AsChanged() Then
                    If ApplyValuesMessage() Then
                        SetRegValues()
                    End If
                End If
                SetUserRegValues()
                Me.Close()
            Case "BtnAppliquer"
                ' Apply asks for confirmation even when nothing changed; after saving,
                ' SetTagValues moves the baseline so that AsChanged returns False until the next
                ' edit.
                If ApplyValuesMessage() Then
                    SetRegValues()
                    SetTagValues()
                End If
                ' The button is disabled even when the user declines; only a later AsChanged check
                ' enables it again.
                Btn.Enabled = False
            Case "BtnDefault"
                SetDefaut()
        End Select
    End Sub
    Private Sub SetDefaut()
        ' Resets only the controls on the selected tab, by tab index (0 folders, 1 language, 2
        ' units), and writes nothing to the registry; OK or apply does that.
        Select Case Me.TabMain.SelectedTab.Index
            Case 0 ' folders
                ChpDirLocal.Text = GetAppPath()
                ChpDirReseau.Text = GetAppPath()
                ' Setting CkLocal fires its handler when the state actually changes, which enables
                ' the local path box and refreshes the apply button.
                CkLocal.Checked = True
                ChpDirDatas.Text = ".." & "\Data"
                ChpDirPercement.Text = ".." & "\Bibliothèque" & "\Percement"
                ChpDirBibliothèque.Text = ".." & "\Bibliothèque"
                ChpDirCatalogues.Text = ".." & "\Catalogues\2025"
            Case 1 ' Langue
                LstLangue.SelectedIndex = 0
            Case 2 ' Units
                ' Index 4 is the Millimètres entry in the order InitLgList adds the units.
                LstInsUnits.SelectedIndex = 4
        End Select
    End Sub
    ''' <summary>
    ''' Records the baseline in each control's Tag for AsChanged. CkReseau is recorded but never
    ''' compared, because its handlers keep it opposite to CkLocal. The language list and OptLoadMnu
    ''' get no baseline.
    ''' </summary>
    Private Sub SetTagValues()
        CkReseau.Tag = CkReseau.Checked
        CkLocal.Tag = CkLocal.Checked
        ChpDirLocal.Tag = ChpDirLocal.Text
        ChpDirReseau.Tag = ChpDirReseau.Text
        ChpDirDatas.Tag = ChpDirDatas.Text
        ChpDirBibliothèque.Tag = ChpDirBibliothèque.Text
        ChpDirPercement.Tag = ChpDirPercement.Text
        ChpDirCatalogues.Tag = ChpDirCatalogues.Text
        LstInsUnits.Tag = LstInsUnits.SelectedIndex
        Console.WriteLine("SetTagValues")
    End Sub

    ''' <summary>
    ''' Browse handler for the six folder buttons: it focuses the matching text box, opens FindPath
    ''' and, unless the dialog is cancelled, puts the chosen path into that box.
    ''' </summary>
    Private Sub BtnDirClick(sender As Object, e As System.EventArgs) Handles BtnDirCatalogues.Click, BtnDirPercement.Click, BtnDirBibliothèque.Click, BtnDirDatas.Click, BtnDirReseau.Click, BtnDirLocal.Click
        Dim Btn As UltraButton = CType(sender, UltraButton)
        Dim bCancel As Boolean
        Select Case Btn.Name
            Case "BtnDirLocal"
                ChpDirLocal.Select()
            Case "BtnDirReseau"
                ChpDirReseau.Select()
            Case "BtnDirDatas"
                ChpDirDatas.Select()
            Case "BtnDirBibliothèque"
                ChpDirBibliothèque.Select()
            Case "BtnDirPercement"
                ChpDirPercement.Select()
            Case "BtnDirCatalogues"
                ChpDirCatalogues.Select()
        End Select

        Dim BasePath As String = "C:\"
        Dim DialogTitle As String = "Recherche de Dossiers SELREVEL"
        Dim DialogResult As String = String.Empty

        ' When this option is checked, the four subfolder buttons start browsing at GetAppPath;
        ' the two support-path buttons, and every button when the option is off, start at C:\.
        If OptDossierSELREVEL.Checked Then
            Select Case Btn.Name
                Case "BtnDirDatas", "BtnDirBibliothèque", "BtnDirPercement", "BtnDirCatalogues"
                    BasePath = GetAppPath()
                Case Else
                    BasePath = "C:\"
            End Select
        End If

        ' bCancel starts False; the chosen path is applied only if it is still False after
        ' FindPath returns.
        DialogResult = FindPath(bCancel, DialogTitle, BasePath)

        If Not (bCancel) Then

            Select Case Btn.Name
                Case "BtnDirLocal"
                    ChpDirLocal.Text = DialogResult
                Case "BtnDirReseau"
                    ChpDirReseau.Text = DialogResult
                Case "BtnDirDatas"
                    ChpDirDatas.Text = DialogResult
                Case "BtnDirBibliothèque"
                    ChpDirBibliothèque.Text = DialogResult
                Case "BtnDirPercement"
                    ChpDirPercement.Text = DialogResult
                Case "BtnDirCatalogues"
                    ChpDirCatalogues.Text = DialogResult
            End Select
            ' Copies every folder box, CkLocal and both lists into the member fields, not only the
            ' box that was just browsed.
            SetPropertiesValue()
        End If
        BtnAppliquer.Enabled = AsChanged()
    End Sub
    Private Sub SetPropertiesValue()
        Me.m_SupportOptionLocal = Me.CkLocal.Checked
        Me.m_SupportPathLocal = Me.ChpDirLocal.Text
        Me.m_SupportPathReseau = Me.ChpDirReseau.Text
        Me.m_DirDatas = Me.ChpDirDatas.Text
        Me.m_DirBibliothèque = Me.ChpDirBibliothèque.Text
        Me.m_DirPercement = Me.ChpDirPercement.Text
        Me.m_DirCatalogues = Me.ChpDirCatalogues.Text
        ' With the single entry InitLgList adds, this always gives SSLanguage.None.
        Me.m_Language = CType(CInt(Me.LstLangue.SelectedItem.DataValue), SSLanguage)
        ' The unit is cast directly from the list position, so SelectedIndex and the enum value
        ' are treated as interchangeable.
        Me.m_InsUnits = CType(Me.LstInsUnits.SelectedIndex, SSInsUnits)
    End Sub

    ''' <summary>
    ''' CkLocal and CkReseau are kept opposite: each handler sets the other box to the reverse
    ''' state, then enables the path box and browse button for the chosen source and disables the
    ''' other pair.
    ''' </summary>
    Private Sub CkLocal_CheckedChanged(sender As Object, e As System.EventArgs) Handles CkLocal.CheckedChanged
        Me.CkReseau.Checked = (Not (Me.CkLocal.Checked))
        Me.m_SupportOptionLocal = Me.CkLocal.Checked
        Me.ChpDirReseau.Enabled = (Not (Me.CkLocal.Checked))
        Me.BtnDirReseau.Enabled = (Not (Me.CkLocal.Checked))
        Me.ChpDirLocal.Enabled = (Me.CkLocal.Checked)
        Me.BtnDirLocal.Enabled = (Me.CkLocal.Checked)
        BtnAppliquer.Enabled = AsChanged()
    End Sub
    Private Sub CkReseau_CheckedChanged(sender As Object, e As System.EventArgs) Handles CkReseau.CheckedChanged
        Me.CkLocal.Checked = (Not (Me.CkReseau.Checked))
        Me.m_SupportOptionLocal = Me.CkLocal.Checked
        Me.ChpDirLocal.Enabled = (Not (Me.CkReseau.Checked))
        Me.BtnDirLocal.Enabled = (Not (Me.CkReseau.Checked))
        Me.ChpDirReseau.Enabled = (Me.CkReseau.Checked)
        Me.BtnDirReseau.Enabled = (Me.CkReseau.Checked)
        BtnAppliquer.Enabled = AsChanged()
    End Sub

    Private Sub GetRegValues()
        ' Both names are read from LocalMachine whatever m_RootKey holds; the install location is
        ' looked up by AppName first, then by AppVerName if the first lookup returns empty.
        Dim AppName As String = GetRegSZ(RegRootKey.LocalMachine, "SSAPPLICATION", "AppName", "SELREVEL", False)
        Dim AppVerName As String = GetRegSZ(RegRootKey.LocalMachine, "SSAPPLICATION", "AppVerName", "SELREVEL", False)

        m_InstallLocation = GetInstallLocation(AppName)
        If m_InstallLocation = String.Empty Then m_InstallLocation = GetInstallLocation(AppVerName)

        m_AppPath = GetAppPath()
        ' The install location, when found, wins over GetAppPath whenever they differ. If neither
        ' lookup found one, m_AppPath keeps the GetAppPath value.
        If Not m_InstallLocation = String.Empty AndAlso Not m_InstallLocation = m_AppPath Then m_AppPath = m_InstallLocation

        ' A missing CkLocal value means the local option, and a missing support path defaults to
        ' m_AppPath, as resolved above.
        m_SupportOptionLocal = GetRegBOOL(m_RootKey, "SSAPPLICATION", "CkLocal", True)
        m_SupportPathLocal = GetRegSZ(m_RootKey, "SSAPPLICATION", "AppSupportLocal", m_AppPath, False)
        m_SupportPathReseau = GetRegSZ(m_RootKey, "SSAPPLICATION", "AppSupportReseau", m_AppPath, False)

        Me.CkLocal.Checked = m_SupportOptionLocal
        Me.CkReseau.Checked = Not (m_SupportOptionLocal)

        ' The stored unit goes straight into SelectedIndex without the range check in the InsUnits
        ' setter.
        Me.m_InsUnits = CType(GetRegDWORD(Me.m_RootKey, "SSAPPLICATION", "DefInsUnits", SSInsUnits.Milimeter, False), SSInsUnits)
        Me.LstInsUnits.SelectedIndex = CInt(Me.m_InsUnits)
        Me.ChpDirLocal.Text = Me.m_SupportPathLocal
        Me.ChpDirReseau.Text = Me.m_SupportPathReseau

        ' The folder shown comes from the live connection of the shared OLE DB server; the
        ' connection string, provider and version are registry text. Each field falls back to the
        ' "Aucune information" message.
        Dim oDataBase As TelreNex.CsAcDatasOleDbServer = TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer
        Me.ChpInfoDataBase.Text = GetRegSZ(m_RootKey, "SSAPPLICATION", "OleDbDataConnectionString", "Aucune information !...", False)
        ChpDataBaseFolder.Text = If(oDataBase.Connection.DataSource = String.Empty, "Aucune information !...", oDataBase.Connection.DataSource)
        ChpDataBaseOledbProvider.Text = GetRegSZ(m_RootKey, "SSAPPLICATION", "OleDbProvider", "Aucune information !...", False)
        ChpDataBaseVersion.Text = GetRegSZ(m_RootKey, "SSAPPLICATION", "VersionDataBase", "Aucune information !...", False)

        ' Full and network licences read all four subfolders and resolve the library path; the
        ' licence handled by GetDwgCleanToolsSubFolders reads only the data folder. Any other
        ' licence leaves the folder boxes empty.
        Select Case m_TypeLicence
            Case TypeLicence.FullSoft, TypeLicence.ServerNetwork
                GetFullSubFolders()
                m_BiblioPath = GetBiblioPath()
            Case TypeLicence.DwgCleanTools
                GetDwgCleanToolsSubFolders()
        End Select

        Me.OptLoadMnu.Checked = GetRegBOOL(m_RootKey, "SSAPPLICATION", "MenuLoad", True)

    End Sub

    ''' <summary>
    ''' Saves the controls under CurrentUser, but only if AsChanged still sees a difference from the
    ''' Tag baseline. SetTagValues must therefore be called after this method, never before, or
    ''' nothing is written.
    ''' </summary>
    Private Sub SetRegValues()
        Me.m_Language = CType(CInt(Me.LstLangue.SelectedItem.DataValue), SSLanguage)
        Me.m_InsUnits = CType(Me.LstInsUnits.SelectedIndex, SSInsUnits)
        Dim oReg As RegRootKey = RegRootKey.CurrentUser
        Me.m_SupportPathLocal = Me.ChpDirLocal.Text
        Me.m_SupportPathReseau = Me.ChpDirReseau.Text
        If AsChanged() Then
            SetRegSZ(oReg, "SSAPPLICATION", "AppPath", Me.m_AppPath, False)
            SetRegSZ(oReg, "SSAPPLICATION", "AppSupportReseau", Me.m_AppPath, False)
            SetRegSZ(oReg, "SSAPPLICATION", "InstallLocation", Me.m_InstallLocation, False)
            ' m_SupportOptionLocal is not read again here; the CkLocal and CkReseau handlers keep
            ' it current.
            SetRegBOOL(oReg, "SSAPPLICATION", "CkLocal", Me.m_SupportOptionLocal, False)
            SetRegSZ(oReg, "SSAPPLICATION", "AppSupportLocal", Me.ChpDirLocal.Text, False)
            SetRegSZ(oReg, "SSAPPLICATION", "AppSupportReseau", Me.ChpDirReseau.Text, False)
            SetRegSZ(oReg, "SSAPPLICATION", "DataDir", Me.ChpDirDatas.Text, False)
            SetRegSZ(oReg, "SSAPPLICATION", "BiblioDir", Me.ChpDirBibliothèque.Text, False)
            SetRegSZ(oReg, "SSAPPLICATION", "PercementDir", Me.ChpDirPercement.Text, False)
            SetRegSZ(oReg, "SSAPPLICATION", "CatalogueDir", Me.ChpDirCatalogues.Text, False)
            SetRegDWORD(oReg, "SSAPPLICATION", "DefInsUnits", CInt(Me.m_InsUnits), False)
            SetRegDWORD(oReg, "SSAPPLICATION", "IdLanguage", CInt(Me.m_Language), False)
            SetRegBOOL(oReg, "SSAPPLICATION", "MenuLoad", Me.OptLoadMnu.Checked, False)
            ' The database name, provider and version are fixed values, written again on every
            ' save.
            SetRegSZ(oReg, "SSAPPLICATION", "OledbDataBaseName", "SELREVEL.accdb", False)
            SetRegSZ(oReg, "SSAPPLICATION", "OledbProvider", "Microsoft.ACE.OLEDB.12.0", False)
            SetRegSZ(oReg, "SSAPPLICATION", "VersionDataBase", "2025.00.00", False)

            Dim DbOledbConnection As String = String.Empty
            ' The database path is built from the member fields, not the text boxes. For example,
            ' m_SupportPathLocal "C:\SELREVEL" gives Data Source=C:\SELREVEL\Data\SELREVEL.accdb.
            If Me.m_SupportOptionLocal Then
                DbOledbConnection = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=" & Path.Combine(Me.m_SupportPathLocal, "Data", "SELREVEL.accdb")
            Else
                DbOledbConnection = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=" & Path.Combine(Me.m_SupportPathReseau, "Data", "SELREVEL.accdb")
            End If

            SetRegSZ(oReg, "SSAPPLICATION", "OleDbDataConnectionString", DbOledbConnection, False)
            Me.ChpInfoDataBase.Text = DbOledbConnection
        End If
    End Sub

    ''' <summary>
    ''' Runs on every OK, even when nothing changed. It touches the CurrentUser key only if that key
    ''' already exists: it resets VersionDataBase only when the value is present, and removes
    ''' AppVersion only when it is present.
    ''' </summary>
    Private Sub SetUserRegValues()
        If ExistFullKey(RegRootKey.CurrentUser, "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION") Then
            If ExistValue(RegRootKey.CurrentUser, "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION", "VersionDataBase", True) Then SetRegSZ(RegRootKey.CurrentUser, "SSAPPLICATION", "VersionDataBase", "2025.00.00", False)

            ' version obsolètes version clef SELREVEL sous version HKCU -----------------------------------------------------------------------------------------------------------------------------------------------------------
            If ExistValue(RegRootKey.CurrentUser, "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION", "AppVersion", True) Then DeleteRegValue(RegRootKey.CurrentUser, "SSAPPLICATION", "AppVersion")
            ' / version obsolètes version clef SELREVEL sous version HKCU -----------------------------------------------------------------------------------------------------------------------------------------------------------
        End If
    End Sub

    Private Sub GetFullSubFolders()
        ' Each stored path, or its ".."-relative default, is passed through SubsPathToPrefix with
        ' m_InstallLocation before display. m_InstallLocation is empty when neither install lookup
        ' found a location.
        Me.m_DirDatas = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "DataDir", ".." & "\Data", False), Me.m_InstallLocation, FD_PREFIXNAME)
        Me.m_DirBibliothèque = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "BiblioDir", ".." & "\Bibliothèque", False), Me.m_InstallLocation, FD_PREFIXNAME)
        Me.m_DirPercement = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "PercementDir", ".." & "\Bibliothèque" & "\Percement", False), Me.m_InstallLocation, FD_PREFIXNAME)
        Me.m_DirCatalogues = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "CatalogueDir", ".." & "\Catalogues\2025", False), Me.m_InstallLocation, FD_PREFIXNAME)
        Me.ChpDirDatas.Text = Me.m_DirDatas
        Me.ChpDirBibliothèque.Text = Me.m_DirBibliothèque
        Me.ChpDirPercement.Text = Me.m_DirPercement
        Me.ChpDirCatalogues.Text = Me.m_DirCatalogues
    End Sub
    ''' <summary>
    ''' Only the data folder comes from the registry. The other three are fixed relative paths whose
    ''' boxes and buttons are disabled, so they match their Tags and never trigger AsChanged.
    ''' </summary>
    Private Sub GetDwgCleanToolsSubFolders()
        Me.m_DirDatas = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "DataDir", ".." & "\Data", False), Me.m_InstallLocation, FD_PREFIXNAME)
        Me.m_DirBibliothèque = ".." & "\Bibliothèque"
        Me.m_DirPercement = ".." & "\Bibliothèque" & "\Percement"
        Me.m_DirCatalogues = ".." & "\Catalogues\2025"
        Me.ChpDirDatas.Text = Me.m_DirDatas
        Me.ChpDirBibliothèque.Text = Me.m_DirBibliothèque
        Me.ChpDirPercement.Text = Me.m_DirPercement
        Me.ChpDirCatalogues.Text = Me.m_DirCatalogues
        Me.ChpDirBibliothèque.Enabled = False
        Me.ChpDirPercement.Enabled = False
        Me.ChpDirCatalogues.Enabled = False
        Me.BtnDirBibliothèque.Enabled = False
        Me.BtnDirPercement.Enabled = False
        Me.BtnDirCatalogues.Enabled = False
    End Sub

    ''' <summary>
    ''' Full and network licences toggle only the four text boxes and leave the browse buttons as
    ''' they are; the other licence always disables the three fixed folders and their buttons,
    ''' whatever Enabled says.
    ''' </summary>
    Private Sub SetChpFolderEnabled(Enabled As Boolean)
        Select Case m_TypeLicence
            Case TypeLicence.FullSoft, TypeLicence.ServerNetwork
                Me.ChpDirDatas.Enabled = Enabled
                Me.ChpDirBibliothèque.Enabled = Enabled
                Me.ChpDirPercement.Enabled = Enabled
                Me.ChpDirCatalogues.Enabled = Enabled
            Case TypeLicence.DwgCleanTools
                Me.ChpDirBibliothèque.Enabled = False
                Me.ChpDirPercement.Enabled = False
                Me.ChpDirCatalogues.Enabled = False
                Me.BtnDirBibliothèque.Enabled = False
                Me.BtnDirPercement.Enabled = False
                Me.BtnDirCatalogues.Enabled = False
        End Select

    End Sub

    Private Sub LstEchelle_SelectionChanged(sender As Object, e As System.EventArgs)
        ' Ignores selections made before Shown, so that filling the list during Load cannot
        ' overwrite m_InsUnits.
        If Not (Me.m_FormLoaded) Then Return
        Me.m_InsUnits = CType(Me.LstInsUnits.SelectedIndex, SSInsUnits)
    End Sub
    ''' <summary>
    ''' Styles every UltraGroupBox on the form, at any nesting depth: top-level controls are checked
    ''' here and their children are walked recursively.
    ''' </summary>
    Private Sub InitGroupBoxApparence()
        For Each oControl As Control In Me.Controls
            If (TypeOf oControl Is UltraGroupBox) Then SetGroupBoxApparence(oControl)
            If (oControl.HasChildren) Then FindChildrenControls(oControl)
        Next
    End Sub
    ''' <summary>
    ''' Depth-first walk: a group box is styled and its children are searched too, so group boxes
    ''' nested inside group boxes are styled as well.
    ''' </summary>
    Private Sub FindChildrenControls(ByVal oControl As Control)
        For Each oChild As Control In oControl.Controls
            If (TypeOf oChild Is UltraGroupBox) Then SetGroupBoxApparence(oChild)
            If (oChild.HasChildren) Then FindChildrenControls(oChild)
        Next
    End Sub
    Private Sub SetGroupBoxApparence(ByVal oControl As Control)
        Dim BxTitre As UltraGroupBox = CType(oControl, UltraGroupBox)
        With BxTitre.HeaderAppearance
            .BackColor = Color.FromArgb(64, 64, 64)
            .BackColor2 = Color.Gray
            .BackGradientStyle = CType(35, Infragistics.Win.GradientStyle)
            .ForeColor = Color.White
        End With
        ' The header has a dark gradient with white text, and the content area is a light grey.
        BxTitre.ContentAreaAppearance.BackColor = Color.FromArgb(224, 224, 224)
    End Sub

    Private Sub InitLgList()
        ' The language list holds one disabled entry, so the user cannot choose a language and
        ' saving always stores SSLanguage.None.
        With LstLangue
            .Items.Clear()
            .Items.Add(CInt(SSLanguage.None), "Not Language")
            .SelectedIndex = 0
            .Enabled = False

        End With
        With LstInsUnits
            .Items.Clear()
            .Items.Add(CInt(SSInsUnits.None), "Sans Unité")
            .Items.Add(CInt(SSInsUnits.Inches), "Pouces")
            .Items.Add(CInt(SSInsUnits.Feet), "Pieds")
            .Items.Add(CInt(SSInsUnits.Miles), "Miles")
            .Items.Add(CInt(SSInsUnits.Milimeter), "Millimètres")
            .Items.Add(CInt(SSInsUnits.Centimeter), "Centimètres")
            .Items.Add(CInt(SSInsUnits.Meter), "Mètres")
            ' Each unit item's DataValue is its enum value, and the selection uses the enum value
            ' as an index, so the items must stay in enum order.
            .SelectedIndex = CInt(Me.m_InsUnits)
        End With
    End Sub
    ''' <summary>
    ''' Returns the last index whose DataValue equals m_Language, or 0 when no item matches.
    ''' </summary>
    Private Function GetLgIndex() As Integer
        Dim iIndex As Integer
        For i As Integer = 0 To Me.LstLangue.Items.Count - 1
            If CInt(Me.LstLangue.Items(i).DataValue) = Me.m_Language Then
                iIndex = i
            End If
        Next
        Return iIndex
    End Function
    ''' <summary>
    ''' Returns True at the first control that differs from its baseline. The language list and
    ''' OptLoadMnu are not compared, so toggling the menu option on its own neither enables apply
    ''' nor lets OK or apply save it.
    ''' </summary>
    Private Function AsChanged() As Boolean
        If m_FormLoaded Then
            If CInt(LstInsUnits.Tag) <> LstInsUnits.SelectedIndex Then
                Return True
            End If
            If CBool(CkLocal.Tag) <> CkLocal.Checked Then
                Return True
            End If
            ' These string checks follow Option Compare Text: for example, changing "C:\Data" to
            ' "c:\data" counts as no change.
            If ChpDirLocal.Tag.ToString <> ChpDirLocal.Text Then
                Return True
            End If
            If ChpDirReseau.Tag.ToString <> ChpDirReseau.Text Then
                Return True
            End If
            If ChpDirDatas.Tag.ToString <> ChpDirDatas.Text Then
                Return True
            End If
            If ChpDirBibliothèque.Tag.ToString <> ChpDirBibliothèque.Text Then
                Return True
            End If
            If ChpDirPercement.Tag.ToString <> ChpDirPercement.Text Then
                Return True
            End If
            If ChpDirCatalogues.Tag.ToString <> ChpDirCatalogues.Text Then
                Return True
            End If
        End If
        Return False
    End Function
    Private Function ApplyValuesMessage() As Boolean
        ' The default button is No, so pressing Enter declines and nothing is saved.
        Return (MessageBox.Show("Voulez-vous vraiment appliquer les nouvelles valeurs ?", "Changement de valeurs dans les Préfences", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes)
    End Function

    Private Sub ChpDirReseau_Validated(sender As Object, e As System.EventArgs) Handles ChpDirReseau.Validated, ChpDirCatalogues.Validated, ChpDirBibliothèque.Validated, ChpDirDatas.Validated, ChpDirLocal.Validated, ChpDirPercement.Validated
        ' The apply button is only re-checked when a folder box loses focus; typing alone does not
        ' update it.
        BtnAppliquer.Enabled = AsChanged()
    End Sub
    Private Sub LstInsUnits_SelectionChanged(sender As Object, e As System.EventArgs) Handles LstInsUnits.SelectionChanged
        ' Selections made before Shown leave the button disabled, because AsChanged returns False
        ' until the form is loaded.
        BtnAppliquer.Enabled = AsChanged()
    End Sub

End Class
