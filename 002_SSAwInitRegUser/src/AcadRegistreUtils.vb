' Finds the CAD program's installed releases under HKEY_LOCAL_MACHINE, keeps those the current
' user also has keys for, and edits that user's registry so the add-in loads and its folders
' appear in the trusted and support path values. The constructor turns the install keys listed in
' InstallSettings.ini (read from the application folder) into m_LoadControl. InitAcadSELREVEL then
' walks every profile under those keys and writes back each profile's TRUSTEDPATHS and ACAD values
' merged with the path lists from the same INI file. SetTrustedPaths and SetSupportPaths later
' repeat that merge for only the current profile of each key, while ActiveRegistreAcApp and
' DeleteRegistreAcApp create or remove add-in loader keys under Applications. Most registry errors
' are caught and shown in a message box, after which the method returns its default value.
Option Compare Text
Imports Microsoft.Win32
Imports MelviBex
Imports Microsoft.Win32.Registry
Imports System.IO
''' <summary>
''' Prepares the CAD program for the add-in for the current user. Constructing it already writes to
''' HKEY_CURRENT_USER, because InitAcadSELREVEL merges the configured trusted and support paths into
''' every profile of every install key.
''' </summary>
Public Class AcadRegistreUtils

    ''' <summary>
    ''' Version subkey names under the CAD program's main key in HKEY_LOCAL_MACHINE. Stays Nothing
    ''' when that main key is absent, because GetRegVersionAc then never assigns its ByRef argument.
    ''' </summary>
    Private m_RegVersionAc() As String
    ''' <summary>
    ''' Install key paths, relative to the root, that exist under both HKEY_LOCAL_MACHINE and
    ''' HKEY_CURRENT_USER. Filled only when AsVersions is True; otherwise it stays the empty list
    ''' created in InitAcadSELREVEL.
    ''' </summary>
    Private m_RegACAD As List(Of String)
    ''' <summary>
    ''' Filled by GetRegProductName from m_RegACAD, one entry per install key found in
    ''' HKEY_LOCAL_MACHINE.
    ''' </summary>
    Private m_RegProductName As List(Of String)

    ''' <summary>
    ''' This field, the two below and m_InstallKeys are set only by GetInitLoadControl, and only
    ''' when the INI file exists. After construction with FromIniFile False they remain Nothing.
    ''' </summary>
    Private m_AppVersion As String
    Private m_AppVersionName As String
    Private m_TypeInstall As String

    ''' <summary>
    ''' Comes from the InstallKeys value of the InstallVersion section, split on commas. Each entry
    ''' becomes one ItemAppLoader, in INI order, and a duplicated entry gives a duplicated loader.
    ''' </summary>
    Private m_InstallKeys As List(Of String)

    ''' <summary>
    ''' True whenever GetRegVersionAc finished without an exception, including when the main key
    ''' does not exist. It is False only after an error box.
    ''' </summary>
    Private m_AsVersions As Boolean
    Private m_ItemLoadControl As ItemAppLoader

    ''' <summary>
    ''' Install keys handled by the constructor and by SetTrustedPaths and SetSupportPaths. It is
    ''' empty when the class is built with FromIniFile False or when the INI file is missing.
    ''' </summary>
    Private m_LoadControl As List(Of ItemAppLoader)

    ''' <summary>
    ''' One entry per profile that has a Variables key. Each entry holds the deduplicated value as
    ''' read, before the merge, because the list overload of SetAcadTrustedPath merges into a local
    ''' copy.
    ''' </summary>
    Private m_TrustedPaths As List(Of ItemTrustedPaths)
    ''' <summary>
    ''' One entry per profile that has a General key, holding the deduplicated ACAD value as read
    ''' before the merge.
    ''' </summary>
    Private m_SupportPaths As List(Of ItemSupportPaths)

    Private m_AcadTrustedPath() As String = {"C:\Program Files\SELREVEL",
                                             "D:\SELREVEL AcNet\bin\Debug\x64",
                                             "K:\Autocad\SELREVEL",
                                             "\\192.168.119.230\data-briroren\DATA\006 Technique\Autocad\SELREVEL"}

    ''' <summary>
    ''' Replaced by every GetAcadTrustedPaths call, so after construction it holds the entries of
    ''' the last profile read. It is Nothing if no profile was read.
    ''' </summary>
    Private m_TrustedPathsArray() As String
    ''' <summary>
    ''' Replaced by every GetAcadSupportPaths call in the same way, so it reflects only the last
    ''' profile read.
    ''' </summary>
    Private m_SupportPathsArray() As String

    ''' <summary>
    ''' With FromIniFile False the load-control list is empty, so no profile is touched.
    ''' InitAcadSELREVEL still reads InstallSettings.ini for the path lists, so a missing file still
    ''' shows its error boxes.
    ''' </summary>
    Sub New(FromIniFile As Boolean)

        ' GetInitLoadControl is called with Message False, so no box is shown per install key. As
        ' a side effect it fills AppVersion, AppVersionName, TypeInstall and InstallKeys.
        If FromIniFile Then
            m_LoadControl = GetInitLoadControl(False)
        Else
            m_LoadControl = New List(Of ItemAppLoader)
        End If

        ' Must run after m_LoadControl is assigned, because both profile loops iterate it.
        InitAcadSELREVEL()

    End Sub

    ''' <summary>
    ''' Makes two passes over the same install keys, first for trusted paths and then for support
    ''' paths. Each pass gathers every profile of each key, not only the current one, and then makes
    ''' a single call to the list overload, so the INI file is read once per pass.
    ''' </summary>
    Private Sub InitAcadSELREVEL()

        'Get Acad Versions
        m_RegACAD = New List(Of String)
        m_RegProductName = New List(Of String)

        ' If this lookup throws, AsVersions is False and RegACAD and RegProductName stay the empty
        ' lists created just above.
        m_AsVersions = GetRegVersionAc(m_RegVersionAc)
        If m_AsVersions Then
            ' GetRegACAD repeats the version lookup with its own array instead of using
            ' m_RegVersionAc, so it works even when that field stays Nothing.
            m_RegACAD = GetRegACAD()
            m_RegProductName = GetRegProductName(m_RegACAD)
        End If

        m_TrustedPaths = New List(Of ItemTrustedPaths)
        For Each ItemLoader As ItemAppLoader In m_LoadControl

            'Get Actives Profiles
            Dim strActiveProfiles() As String = GetProfiles(ItemLoader, True)
            If strActiveProfiles.Length > 0 Then
                For Each ActiveProfile As String In strActiveProfiles
                    Dim ActiveAcadTrustedPaths As ItemTrustedPaths = GetAcadTrustedPaths(ActiveProfile)
                    ' Nothing means the profile has no Variables key. Such a profile gets no
                    ' TRUSTEDPATHS write.
                    If ActiveAcadTrustedPaths IsNot Nothing Then
                        m_TrustedPaths.Add(ActiveAcadTrustedPaths)
                    End If
                Next
            End If

        Next

        'Set Acad Trusted Path dans les classes
        SetAcadTrustedPath(GetInitTrustedPaths, m_TrustedPaths)

        m_SupportPaths = New List(Of ItemSupportPaths)
        For Each ItemLoader As ItemAppLoader In m_LoadControl

            'Get Actives Profiles
            Dim strActiveProfiles() As String = GetProfiles(ItemLoader, True)
            If strActiveProfiles.Length > 0 Then
                For Each ActiveProfile As String In strActiveProfiles
                    ' Reads the ACAD value under the profile's General key. A profile without that
                    ' key yields Nothing and is skipped.
                    Dim ActiveAcadSupportPaths As ItemSupportPaths = GetAcadSupportPaths(ActiveProfile)
                    If ActiveAcadSupportPaths IsNot Nothing Then
                        m_SupportPaths.Add(ActiveAcadSupportPaths)
                    End If
                Next
            End If

        Next

        'Set Acad Support Path dans les classes
        SetAcadSupportPath(GetInitSupportPaths, m_SupportPaths)

    End Sub

    Public ReadOnly Property RegVersionAc As String()
        Get
            Return m_RegVersionAc
        End Get
    End Property

    Public ReadOnly Property RegACAD As List(Of String)
        Get
            Return m_RegACAD
        End Get
    End Property

    Public ReadOnly Property RegProductName As List(Of String)
        Get
            Return m_RegProductName
        End Get
    End Property

    Public ReadOnly Property AsVersions As Boolean
        Get
            Return m_AsVersions
        End Get
    End Property

    Property ItemLoadControl As ItemAppLoader
        Set(value As ItemAppLoader)
            m_ItemLoadControl = value
        End Set
        Get

            Return m_ItemLoadControl
        End Get
    End Property

    ''' <summary>
    ''' Replacing the list after construction does not re-run InitAcadSELREVEL. It only affects later
    ''' calls to SetTrustedPaths, SetSupportPaths and similar methods. The list must not be Nothing,
    ''' because those methods read Count.
    ''' </summary>
    Property LoadControl As List(Of ItemAppLoader)
        Set(value As List(Of ItemAppLoader))
            m_LoadControl = value
        End Set
        Get
            Return m_LoadControl
        End Get
    End Property

    Public ReadOnly Property AppVersion As String
        Get
            Return m_AppVersion
        End Get
    End Property

    Public ReadOnly Property AppVersionName As String
        Get
            Return m_AppVersionName
        End Get
    End Property

    Public ReadOnly Property TypeInstall As String
        Get
            Return m_TypeInstall
        End Get
    End Property

    Public ReadOnly Property InstallKeys As List(Of String)
        Get
            Return m_InstallKeys
        End Get
    End Property

    Public ReadOnly Property TrustedPathsArray As String()
        Get
            Return m_TrustedPathsArray
        End Get
    End Property

    Public ReadOnly Property SupportPathsArray As String()
        Get
            Return m_SupportPathsArray
        End Get
    End Property

#Region "Définition des clé de registres à manipuler"

    ''' <summary>
    ''' When the INI file is missing, this shows an error box and returns an empty list, and the
    ''' version fields and m_InstallKeys keep their earlier values. Otherwise each install key
    ''' becomes a loader with LoaderCtrls 2 and Supported True. With Message True, each key is also
    ''' announced in its own box.
    ''' </summary>
    Private Function GetInitLoadControl(Message As Boolean) As List(Of ItemAppLoader)

        GetInitLoadControl = New List(Of ItemAppLoader)

        Dim strinifile As String = Path.Combine(CsFileFolder.GetAppPath, "InstallSettings.ini")

        If File.Exists(strinifile) Then

            Dim IniFile As New CsIniFile(strinifile)
            m_AppVersion = IniFile.GetString("SELREVEL.INI", "AppVersion", "")
            m_AppVersionName = IniFile.GetString("SELREVEL.INI", "AppVerName", "")
            m_TypeInstall = IniFile.GetString("SELREVEL.INI", "TypeInstall", "")
            m_InstallKeys = StringExtension.StringToList(IniFile.GetString("InstallVersion", "InstallKeys", ""), ",")

            ' Reads through the InstallKeys property, which returns the m_InstallKeys value
            ' assigned just above.
            For i = 0 To InstallKeys.Count - 1
                Dim item As New ItemAppLoader
                item.FullRegKey = InstallKeys.Item(i)
                item.LoaderCtrls = 2
                item.Supported = True
                GetInitLoadControl.Add(item)
                If Message Then MessageBox.Show(vbNewLine & "Install sur : " & InstallKeys.Item(i), "Install SELREVEL", MessageBoxButtons.OK)
            Next

        Else
            MessageBox.Show("Erreur lors de l'initialisation de SELREVEL !." & vbNewLine & vbNewLine & "Le Fichier INI : " & strinifile & " n'existe pas !.", "Initialisation de SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Function

    ''' <summary>
    ''' Splits the Paths value of the TRUSTEDPATHS section on ';' and copies the entries unchanged,
    ''' without trimming or deduplicating. A repeated entry is still appended only once, because
    ''' ContainsPath finds the first copy during the merge. A missing file gives an empty list, so
    ''' the merge then only rewrites existing values.
    ''' </summary>
    Private Function GetInitTrustedPaths() As List(Of String)

        GetInitTrustedPaths = New List(Of String)

        Dim strinifile As String = Path.Combine(CsFileFolder.GetAppPath, "InstallSettings.ini")

        If File.Exists(strinifile) Then

            Dim IniFile As New CsIniFile(strinifile)
            Dim Paths As List(Of String) = StringExtension.StringToList(IniFile.GetString("TRUSTEDPATHS", "Paths", ""), ";")

            For i = 0 To Paths.Count - 1
                GetInitTrustedPaths.Add(Paths.Item(i))
            Next

        Else
            MessageBox.Show("Erreur lors de l'initialisation de SELREVEL !." & vbNewLine & vbNewLine & "Le Fichier INI : " & strinifile & " n'existe pas !.", "Initialisation de SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Function

    ''' <summary>
    ''' Same as GetInitTrustedPaths, but for the SUPPORTPATHS section. Its entries are merged into
    ''' each profile's ACAD value. Every call reads the file again.
    ''' </summary>
    Private Function GetInitSupportPaths() As List(Of String)

        GetInitSupportPaths = New List(Of String)

        Dim strinifile As String = Path.Combine(CsFileFolder.GetAppPath, "InstallSettings.ini")
        If File.Exists(strinifile) Then

            Dim IniFile As New CsIniFile(strinifile)
            Dim Paths As List(Of String) = StringExtension.StringToList(IniFile.GetString("SUPPORTPATHS", "Paths", ""), ";")

            For i = 0 To Paths.Count - 1
                GetInitSupportPaths.Add(Paths.Item(i))
            Next

        Else
            MessageBox.Show("Erreur lors de l'initialisation de SELREVEL !." & vbNewLine & vbNewLine & "Le Fichier INI : " & strinifile & " n'existe pas !.", "Initialisation de SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Function

    ''' <summary>
    ''' Builds paths of the form &lt;main key&gt;\&lt;version&gt;\&lt;install subkey&gt; from
    ''' HKEY_LOCAL_MACHINE. It keeps only those whose same relative path also exists under
    ''' HKEY_CURRENT_USER, so an install for which the current user has no key is left out. An
    ''' exception ends the scan with the keys found so far.
    ''' </summary>
    Public Function GetRegACAD() As List(Of String)

        GetRegACAD = New List(Of String)
        ' Starts as an empty array so that the Length test is valid when GetRegVersionAc leaves it
        ' unassigned because the main key is missing.
        Dim storegverac() As String = New String() {}

        If GetRegVersionAc(storegverac) Then
            If storegverac.Length > 0 Then
                Try
                    For j = 0 To storegverac.Length - 1
                        Dim sKey As String = CsRegistre.RegKeyCombine("SOFTWARE\Autodesk\AutoCAD", storegverac(j))
                        Dim usrRegAcad As RegistryKey = Registry.LocalMachine.OpenSubKey(sKey, False)
                        ' Opened read-only. A version key that cannot be opened is skipped without
                        ' an error.
                        If usrRegAcad IsNot Nothing Then
                            Dim storegversubkey() As String = usrRegAcad.GetSubKeyNames
                            For i = 0 To storegversubkey.Length - 1
                                ' Keeps only subkeys whose name starts with "ACAD" (any case: Mono's
                                ' registry gives key names in lower case) and contains a
                                ' colon after the first character. Any other subkey of the version
                                ' key is ignored.
                                If storegversubkey(i).StartsWith("ACAD", StringComparison.OrdinalIgnoreCase) And storegversubkey(i).IndexOf(":") > 0 Then
                                    Dim sfullkey As String = CsRegistre.RegKeyCombine(sKey, storegversubkey(i))
                                    If CsRegistre.ExistFullKey(RegRootKey.HKEY_CURRENT_USER, sfullkey) Then
                                        GetRegACAD.Add(sfullkey)
                                    End If
                                End If
                            Next i
                            usrRegAcad.Close()
                        End If
                    Next j
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "GetRegACAD", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If

    End Function


    ''' <summary>
    ''' Returns True whenever no exception occurs, including when the main key is absent; sResult is
    ''' then left as the caller passed it. On an exception it shows the message and returns False.
    ''' The Finally block closes the key on every path.
    ''' </summary>
    Public Function GetRegVersionAc(ByRef sResult() As String) As Boolean

        Dim rMainKeyName As String = "SOFTWARE\Autodesk\AutoCAD"

        Dim rKeyReadAc As RegistryKey = Nothing
        Try
            If CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, rMainKeyName) Then
                rKeyReadAc = Registry.LocalMachine.OpenSubKey("SOFTWARE\Autodesk\AutoCAD")
                If rKeyReadAc IsNot Nothing Then
                    sResult = rKeyReadAc.GetSubKeyNames
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "GetRegVersionAc", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If rKeyReadAc IsNot Nothing Then
                rKeyReadAc.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reads ProductName from HKEY_LOCAL_MACHINE for each key. An empty name is added as "", so the
    ''' result stays index-aligned with RegACAD (the form reads both lists with the same index).
    ''' </summary>
    Public Function GetRegProductName(ByVal RegACAD As List(Of String)) As List(Of String)

        GetRegProductName = New List(Of String)

        ' A key missing from HKEY_LOCAL_MACHINE adds no entry. An exception ends the loop, leaving
        ' only the names read before it.
        If RegACAD.Count > 0 Then
            Dim sProductName As String
            Try
                For j = 0 To RegACAD.Count - 1
                    If CsRegistre.ExistFullKey(RegRootKey.HKEY_LOCAL_MACHINE, RegACAD.Item(j)) Then
                        sProductName = CsRegistre.GetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, RegACAD.Item(j), "ProductName", True)
                        If sProductName <> String.Empty Then
                            GetRegProductName.Add(sProductName)
                        Else
                            GetRegProductName.Add(String.Empty)
                        End If
                    End If
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, "GetRegVersionAc", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Function


#End Region

#Region "Suppression de clés de registres"


    ''' <summary>
    ''' SolvoZo is removed only when DeleteAcAppInit is True. The other listed add-in keys are
    ''' always removed under every matching Applications key.
    ''' </summary>
    Public Function DeleteRegistreAcApp(ByVal DeleteAcAppInit As Boolean, Optional ByVal InfosMessagesShow As Boolean = False) As Boolean

        Dim sSubKeyArray As List(Of String)
        Dim iDeletedKeysCount As Integer

        ' Works from GetRegACAD rather than m_LoadControl, so it covers every install that exists
        ' for the current user in both hives.
        Dim RegistreACAd As List(Of String) = GetRegACAD()
        If RegistreACAd.Count > 0 Then
            For i = 0 To RegistreACAd.Count - 1

                ' Add-in loader keys are subkeys of <install key>\Applications under
                ' HKEY_CURRENT_USER.
                Dim RegistreAppName As String = CsRegistre.RegKeyCombine(RegistreACAd.Item(i), "Applications")
                If CsRegistre.ExistFullKey(RegRootKey.HKEY_CURRENT_USER, RegistreAppName) Then

                    sSubKeyArray = CsRegistre.GetSubkeyNames(RegRootKey.HKEY_CURRENT_USER, RegistreAppName)

                    ' An Applications key with no subkeys is skipped, so nothing under it is
                    ' deleted.
                    If sSubKeyArray.Count > 0 Then
                        Try
                            For j = 0 To sSubKeyArray.Count - 1

                                ' Reset for each pass, so each shown total counts only the
                                ' deletions made in that pass.
                                iDeletedKeysCount = 0
                                Dim IsDeleted As Boolean

                                'DeleteKey
                                If DeleteLoadApp(RegRootKey.HKEY_CURRENT_USER, RegistreAppName, "SolvoZo", DeleteAcAppInit, IsDeleted) Then
                                    If IsDeleted Then
                                        iDeletedKeysCount += 1
                                    End If
                                End If
                                'DeleteKey
                                If DeleteLoadApp(RegRootKey.HKEY_CURRENT_USER, RegistreAppName, "BRIRORENAcChassis", True, IsDeleted) Then
                                    If IsDeleted Then
                                        iDeletedKeysCount += 1
                                    End If
                                End If
                                'DeleteKey
                                If DeleteLoadApp(RegRootKey.HKEY_CURRENT_USER, RegistreAppName, "SSAcApp", True, IsDeleted) Then
                                    If IsDeleted Then
                                        iDeletedKeysCount += 1
                                    End If
                                End If
                                'DeleteKey
                                If DeleteLoadApp(RegRootKey.HKEY_CURRENT_USER, RegistreAppName, "SSAcChRad", True, IsDeleted) Then
                                    If IsDeleted Then
                                        iDeletedKeysCount += 1
                                    End If
                                End If
                                'DeleteKey
                                If DeleteLoadApp(RegRootKey.HKEY_CURRENT_USER, RegistreAppName, "SSAcChSol", True, IsDeleted) Then
                                    If IsDeleted Then
                                        iDeletedKeysCount += 1
                                    End If
                                End If
                                'DeleteKey
                                If DeleteLoadApp(RegRootKey.HKEY_CURRENT_USER, RegistreAppName, "TellaLia", True, IsDeleted) Then
                                    If IsDeleted Then
                                        iDeletedKeysCount += 1
                                    End If
                                End If
                                'DeleteKey
                                If DeleteLoadApp(RegRootKey.HKEY_CURRENT_USER, RegistreAppName, "SSAcTools", True, IsDeleted) Then
                                    If IsDeleted Then
                                        iDeletedKeysCount += 1
                                    End If
                                End If
                                'DeleteKey
                                If DeleteLoadApp(RegRootKey.HKEY_CURRENT_USER, RegistreAppName, "SylaVo", True, IsDeleted) Then
                                    If IsDeleted Then
                                        iDeletedKeysCount += 1
                                    End If
                                End If
                                If InfosMessagesShow Then
                                    MessageBox.Show(RegistreAppName & vbNewLine & vbNewLine &
                                                    " Deleted Value Count : " & iDeletedKeysCount.ToString, "Keys Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If

                            Next j

                        Catch ex As Exception
                            ' The Try encloses the whole pass loop. An error stops the remaining
                            ' names for this Applications key, but the outer loop still moves on
                            ' to the next install key.
                            MessageBox.Show("Une Erreur c'est produite lors de la suppression de clés !." & vbNewLine &
                                            vbNewLine & "HKEY_CURRENT_USER FullKey : " & RegistreAppName, "DeleteRegistreAcApp", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End Try
                    End If

                End If

            Next
        End If

    End Function

    ''' <summary>
    ''' Returns True only when the key existed, DeleteKey was True and the deletion succeeded, and
    ''' KeyDeleted is then True as well. A missing key, DeleteKey False or a failed deletion returns
    ''' False with KeyDeleted False. Boxes appear only when InfosMessagesShow is True.
    ''' </summary>
    Private Function DeleteLoadApp(ByVal RootKey As RegRootKey, ByVal SubKeys As String, ByVal KeyName As String, ByVal DeleteKey As Boolean,
                                   ByRef KeyDeleted As Boolean, Optional ByVal InfosMessagesShow As Boolean = False) As Boolean

        KeyDeleted = False

        Dim sFullKey As String = CsRegistre.RegKeyCombine(SubKeys, KeyName)
        If CsRegistre.ExistFullKey(RootKey, sFullKey) Then
            If DeleteKey Then
                ' Deletes by parent key and child name, the same two parts used to build sFullKey.
                DeleteLoadApp = CsRegistre.DeleteRegSubKey(RootKey, SubKeys, KeyName)
                If DeleteLoadApp Then
                    If InfosMessagesShow Then
                        MessageBox.Show(sFullKey, "FullKey Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    KeyDeleted = True
                End If
            Else
                If InfosMessagesShow Then
                    MessageBox.Show(sFullKey, "FullKey Not Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If

    End Function

#End Region

#Region "Loader"

    ''' <summary>
    ''' Activer Désactiver Appinit Dans le registre
    ''' </summary>
    Public Function ActiveRegistreAcApp(ByVal LoadControl As List(Of ItemAppLoader), Optional ByVal InfosMessagesShow As Boolean = False) As Boolean

        Dim iDeletedKeysCount As Integer

        ' Works on the list passed in, not on m_LoadControl. For each Supported loader whose
        ' Applications key already exists under HKEY_CURRENT_USER, it creates or refreshes the
        ' SolvoZo loader key with that loader's LoaderCtrls. An install without an Applications
        ' key is left untouched.
        If LoadControl.Count > 0 Then

            For i = 0 To LoadControl.Count - 1

                Dim RegistreAppName As String = CsRegistre.RegKeyCombine(LoadControl(i).FullRegKey, "Applications")
                If CsRegistre.ExistFullKey(RegRootKey.HKEY_CURRENT_USER, RegistreAppName) Then
                    Try
                        'SetKey
                        If LoadControl(i).Supported Then
                            SetLoadApp(RegRootKey.HKEY_CURRENT_USER, RegistreAppName, "SolvoZo", LoadControl(i).LoaderCtrls, True)
                            If InfosMessagesShow Then
                                MessageBox.Show(RegistreAppName & vbNewLine & vbNewLine &
                                                " Deleted Count : " & iDeletedKeysCount.ToString, "Keys Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If

                    Catch ex As Exception
                        ' An error is reported for the current install key only, and the loop
                        ' carries on with the next loader.
                        MessageBox.Show("Une Erreur c'est produite lors de l'Activation/Désactivation !." & vbNewLine &
                                        vbNewLine & "HKEY_CURRENT_USER FullKey : " & RegistreAppName, "ActiveRegistreAcApp", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try
                End If

            Next

        End If

    End Function

    ''' <summary>
    ''' Creates KeyName under SubKeys when it is absent and CreateKey is True, then writes four
    ''' values into it. Returns True only when the key already existed or was just created.
    ''' Otherwise it returns False and writes nothing.
    ''' </summary>
    Private Function SetLoadApp(ByVal RootKey As RegRootKey, ByVal SubKeys As String, ByVal KeyName As String, ByVal LOADCTRLS As Integer, ByVal CreateKey As Boolean,
                                Optional ByVal InfosMessagesShow As Boolean = False) As Boolean

        Dim SetKeyState As Boolean

        Dim sFullKey As String = CsRegistre.RegKeyCombine(SubKeys, KeyName)

        If Not CsRegistre.ExistFullKey(RootKey, sFullKey) Then
            If CreateKey Then
                SetKeyState = CsRegistre.CreateRegKey(RootKey, SubKeys, KeyName)
                If SetKeyState Then
                    If InfosMessagesShow Then
                        MessageBox.Show(sFullKey, "FullKey Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                If InfosMessagesShow Then
                    MessageBox.Show(sFullKey, "FullKey Not Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            ' An existing key is reused as is, and the values below overwrite whatever it held.
            SetKeyState = True
        End If

        If SetKeyState Then
            ' The values go to HKEY_CURRENT_USER whatever RootKey is. LOADER is the full path of
            ' SolvoZo24r3.dll in the folder returned by CsFileFolder.GetAppPath, so the loader
            ' follows wherever this program runs from.
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, sFullKey, "DESCRIPTION", "SELREVEL Application", True)
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, sFullKey, "LOADER", Path.Combine(CsFileFolder.GetAppPath, "SolvoZo24r3.dll"), True)
            ' LOADCTRLS is the caller's value; loaders built from the INI file pass 2. MANAGED is
            ' always written as 1.
            CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, sFullKey, "LOADCTRLS", LOADCTRLS, True)
            CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, sFullKey, "MANAGED", 1, True)
            Return True
        End If


    End Function

    ''' <summary>
    ''' Returns the LOADCTRLS DWORD of &lt;FullKey&gt;\Applications\SolvoZo, or -1 when that value
    ''' does not exist. -1 is also the default handed to GetRegDWORD. ExistLoadCtrls is only ever
    ''' set to True, so the caller must set it to False before calling.
    ''' </summary>
    Public Function IsActivate(ByVal FullKey As String, ByRef ExistLoadCtrls As Boolean) As Integer
        IsActivate = -1
        ' Path.Combine joins with "\", which matches the registry separator, so this gives
        ' "<FullKey>\Applications\SolvoZo".
        Dim sFullKey As String = Path.Combine(FullKey, "Applications", "SolvoZo")
        If CsRegistre.ExistValue(RegRootKey.HKEY_CURRENT_USER, sFullKey, "LOADCTRLS", True) Then
            ExistLoadCtrls = True
            IsActivate = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, sFullKey, "LOADCTRLS", -1, True)
        End If
    End Function

#End Region

#Region "Gestion des Emplacement approuvés"

    ''' <summary>
    ''' Returns Nothing when the profile has no Variables key. Otherwise it reads TRUSTEDPATHS,
    ''' drops entries that repeat regardless of case, and returns the rejoined value with the key
    ''' path. Example: C:\A;c:\a;D:\B keeps C:\A and D:\B. If opening fails or an exception occurs,
    ''' a blank ItemTrustedPaths with no key path is returned.
    ''' </summary>
    Private Function GetAcadTrustedPaths(sProfileKeyName As String) As ItemTrustedPaths

        GetAcadTrustedPaths = New ItemTrustedPaths
        Dim delimiterChars() As Char = ";".ToCharArray

        Try
            Dim FullKeyName As String = CsRegistre.RegKeyCombine(sProfileKeyName, "Variables")
            If CsRegistre.ExistFullKey(RegRootKey.HKEY_CURRENT_USER, FullKeyName) Then
                Dim key As RegistryKey = CurrentUser.OpenSubKey(FullKeyName, False)
                If key IsNot Nothing Then
                    ' String.Empty is the default for an absent value, so Split always receives a
                    ' string. An empty value splits to one empty entry and rejoins as empty.
                    Dim TrustedPaths As String = key.GetValue("TRUSTEDPATHS", String.Empty)
                    key.Close()
                    m_TrustedPathsArray = RemoveDuplicates(TrustedPaths.Split(delimiterChars), True)
                    TrustedPaths = String.Join(";", m_TrustedPathsArray.ToArray)
                    GetAcadTrustedPaths = New ItemTrustedPaths
                    GetAcadTrustedPaths.FullRegKey = FullKeyName
                    GetAcadTrustedPaths.Paths = TrustedPaths
                End If
            Else
                GetAcadTrustedPaths = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'obtention des emplacements approuvés !." & vbNewLine & vbNewLine &
                            ex.Message, "GetAcadTrustedPaths", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' For each profile, merges into a local copy and writes that copy back. Returns True if at
    ''' least one write reported success, and False for an empty profile list. An exception shows a
    ''' box and skips the profiles not yet written.
    ''' </summary>
    Private Function SetAcadTrustedPath(ListTrustedPath As List(Of String), TrustedPaths As List(Of ItemTrustedPaths)) As Boolean

        If TrustedPaths.Count > 0 Then
            Try

                For i = 0 To TrustedPaths.Count - 1

                    Dim _TrustedPaths As String = TrustedPaths(i).Paths
                    Dim FullKeyName As String = TrustedPaths(i).FullRegKey

                    For j = 0 To ListTrustedPath.Count - 1
                        ' Each ";"-separated entry is compared whole, ignoring case. Example:
                        ' with the value "A;B" and the list {"B","C"}, the value written is
                        ' "A;B;C".
                        If Not ContainsPath(_TrustedPaths, ListTrustedPath(j)) Then
                            ' Avoids a leading separator. An empty value plus X gives X, while A
                            ' plus X gives A;X.
                            If _TrustedPaths = String.Empty Then
                                _TrustedPaths += ListTrustedPath(j)
                            Else
                                _TrustedPaths += ";" & ListTrustedPath(j)
                            End If
                        End If
                    Next

                    ' Written even when no entry was added, which also stores the deduplicated
                    ' form produced by GetAcadTrustedPaths.
                    If CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, FullKeyName, "TRUSTEDPATHS", _TrustedPaths, True) Then
                        SetAcadTrustedPath = True
                    End If

                Next
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'enregistrement des emplacements approuvés !." & vbNewLine & vbNewLine &
                                ex.Message, "SetTrustedPaths", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Same merge for a single profile, but it appends to TrustedPaths.Paths itself, so the
    ''' caller's item holds the merged value afterwards. Nothing is ignored and returns False.
    ''' </summary>
    Private Function SetAcadTrustedPath(ListTrustedPath As List(Of String), TrustedPaths As ItemTrustedPaths) As Boolean

        If TrustedPaths IsNot Nothing Then
            Try

                For j = 0 To ListTrustedPath.Count - 1
                    If Not ContainsPath(TrustedPaths.Paths, ListTrustedPath(j)) Then
                        If TrustedPaths.Paths = String.Empty Then
                            TrustedPaths.Paths += ListTrustedPath(j)
                        Else
                            TrustedPaths.Paths += ";" & ListTrustedPath(j)
                        End If
                    End If
                Next

                If CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, TrustedPaths.FullRegKey, "TRUSTEDPATHS", TrustedPaths.Paths, True) Then
                    SetAcadTrustedPath = True
                End If

            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'enregistrement des emplacements approuvés !." & vbNewLine & vbNewLine &
                              ex.Message, "SetTrustedPaths", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Unlike the constructor, this touches only the current profile of each Supported loader. It
    ''' reads the INI file again for each loader.
    ''' </summary>
    Public Function SetTrustedPaths() As Boolean

        If m_LoadControl.Count > 0 Then

            For Each _loadControl As ItemAppLoader In m_LoadControl
                If _loadControl.Supported Then

                    'Obtient le profil Par Defaut AcadSELREVEL !
                    Dim strProfileName As String = GetCurrentProfile(_loadControl.FullRegKey)
                    ' The path is <install key>\Profiles\<current profile>. A profile without a
                    ' Variables key yields Nothing, which SetAcadTrustedPath ignores.
                    Dim AcadTrustedPaths As ItemTrustedPaths = GetAcadTrustedPaths(CsRegistre.RegKeyCombine(_loadControl.FullRegKey, "Profiles", strProfileName))

                    'Ajoute Les Paths
                    SetAcadTrustedPath(GetInitTrustedPaths, AcadTrustedPaths)

                End If
            Next

        End If

    End Function

#End Region

#Region "Gestion des Dossiers Support"

    ''' <summary>
    ''' Mirrors GetAcadTrustedPaths, but reads the ACAD value under the profile's General key and
    ''' replaces m_SupportPathsArray. It returns Nothing when General is missing and a blank item
    ''' when opening fails or an exception occurs.
    ''' </summary>
    Private Function GetAcadSupportPaths(sProfileKeyName As String) As ItemSupportPaths
        GetAcadSupportPaths = New ItemSupportPaths
        Dim delimiterChars() As Char = ";".ToCharArray

        Try
            Dim FullKeyName As String = CsRegistre.RegKeyCombine(sProfileKeyName, "General")
            If CsRegistre.ExistFullKey(RegRootKey.HKEY_CURRENT_USER, FullKeyName) Then
                Dim key As RegistryKey = CurrentUser.OpenSubKey(FullKeyName, False)
                If key IsNot Nothing Then
                    Dim SupportPaths As String = key.GetValue("ACAD", String.Empty)
                    key.Close()
                    m_SupportPathsArray = RemoveDuplicates(SupportPaths.Split(delimiterChars), True)
                    SupportPaths = String.Join(";", m_SupportPathsArray.ToArray)
                    GetAcadSupportPaths = New ItemSupportPaths
                    GetAcadSupportPaths.FullRegKey = FullKeyName
                    GetAcadSupportPaths.Paths = SupportPaths
                End If
            Else
                GetAcadSupportPaths = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'obtention des dossiers support !." & vbNewLine & vbNewLine &
                            ex.Message, "GetAcadSupportPaths", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Appends to SupportPaths.Paths in place. The same whole-entry, case-insensitive test decides
    ''' whether an entry is already present.
    ''' </summary>
    Private Function SetAcadSupportPath(ListSupportPath As List(Of String), SupportPaths As ItemSupportPaths) As Boolean

        If SupportPaths IsNot Nothing Then
            Try

                For j = 0 To ListSupportPath.Count - 1
                    If Not ContainsPath(SupportPaths.Paths, ListSupportPath(j)) Then
                        If SupportPaths.Paths = String.Empty Then
                            SupportPaths.Paths += ListSupportPath(j)
                        Else
                            SupportPaths.Paths += ";" & ListSupportPath(j)
                        End If
                    End If
                Next

                If CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, SupportPaths.FullRegKey, "ACAD", SupportPaths.Paths, True) Then
                    SetAcadSupportPath = True
                End If

            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'enregistrement des dossiers support !." & vbNewLine & vbNewLine &
                              ex.Message, "SetSupportPaths", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Mirrors the trusted-path list overload. It merges a local copy per profile, writes each copy
    ''' to ACAD, and returns True if any write succeeded.
    ''' </summary>
    Private Function SetAcadSupportPath(ListSupportPath As List(Of String), SupportPaths As List(Of ItemSupportPaths)) As Boolean

        If SupportPaths.Count > 0 Then
            Try

                For i = 0 To SupportPaths.Count - 1

                    Dim _SupportPaths As String = SupportPaths(i).Paths
                    Dim FullKeyName As String = SupportPaths(i).FullRegKey

                    For j = 0 To ListSupportPath.Count - 1
                        If Not ContainsPath(_SupportPaths, ListSupportPath(j)) Then
                            If _SupportPaths = String.Empty Then
                                _SupportPaths += ListSupportPath(j)
                            Else
                                _SupportPaths += ";" & ListSupportPath(j)
                            End If
                        End If
                    Next

                    If CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, FullKeyName, "ACAD", _SupportPaths, True) Then
                        SetAcadSupportPath = True
                    End If

                Next
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'enregistrement des dossiers support !." & vbNewLine & vbNewLine &
                              ex.Message, "SetSupportPaths", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Mirrors SetTrustedPaths for the ACAD value, touching only the current profile of each
    ''' Supported loader.
    ''' </summary>
    Public Function SetSupportPaths() As Boolean

        If m_LoadControl.Count > 0 Then

            For Each _loadControl As ItemAppLoader In m_LoadControl
                If _loadControl.Supported Then

                    'Obtient le profil Par Defaut AcadSELREVEL !
                    Dim strProfileName As String = GetCurrentProfile(_loadControl.FullRegKey)
                    ' A profile without a General key yields Nothing, so no write happens for that
                    ' loader.
                    Dim AcadSupportPaths As ItemSupportPaths = GetAcadSupportPaths(CsRegistre.RegKeyCombine(_loadControl.FullRegKey, "Profiles", strProfileName))

                    'Ajoute Les Paths
                    SetAcadSupportPath(GetInitSupportPaths, AcadSupportPaths)

                End If
            Next

        End If

    End Function

#End Region

    ''' <summary>
    ''' Returns an empty array when &lt;install key&gt;\Profiles is missing or cannot be opened.
    ''' Path.Combine joins with '\', which matches the registry separator. With FullKey False only
    ''' the bare profile names are returned.
    ''' </summary>
    Private Function GetProfiles(ItemLoader As ItemAppLoader, FullKey As Boolean) As String()

        GetProfiles = New String() {}
        Dim delimiterChars() As Char = ";".ToCharArray

        Dim ProfilesKey As String = Path.Combine(ItemLoader.FullRegKey, "Profiles")

        If CsRegistre.ExistFullKey(RegRootKey.HKEY_CURRENT_USER, ProfilesKey) Then
            ' The single-argument OpenSubKey opens the key read-only, which is enough because only
            ' subkey names are listed.
            Dim key As RegistryKey = CurrentUser.OpenSubKey(ProfilesKey)
            If key IsNot Nothing Then
                Dim Profiles() As String = key.GetSubKeyNames()
                key.Close()
                If FullKey Then
                    For i = 0 To Profiles.Length - 1
                        Profiles(i) = ProfilesKey & "\" & Profiles(i)
                    Next
                End If
                GetProfiles = Profiles
            End If
        End If

    End Function

    ''' <summary>
    ''' Get Acad Current Profiles
    ''' </summary>
    Private Function GetCurrentProfile(AcadKey As String) As String
        Dim FullKey As String = CsRegistre.RegKeyCombine(AcadKey, "Profiles")
        GetCurrentProfile = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, FullKey, "", True)
    End Function

    ''' <summary>
    ''' Compares whole ';'-separated entries ignoring case, with no trimming or separator
    ''' normalisation. With Paths C:\A;D:\B, the item d:\b returns True, while D:\B\ and D:\ return
    ''' False.
    ''' </summary>
    Private Function ContainsPath(Paths As String, Item As String) As Boolean
        For Each Entry As String In Paths.Split(";"c)
            If String.Equals(Entry, Item, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' With IgnoreCase True, the first spelling of each entry is kept, so {C:\A, c:\a, D:\B} gives
    ''' C:\A and D:\B. Empty entries from ;; or a trailing ; collapse into one empty entry but are
    ''' not removed. With IgnoreCase False, only exact repeats are dropped.
    ''' </summary>
    Function RemoveDuplicates(ByVal sArray() As String, ByVal IgnoreCase As Boolean) As String()

        ' Return result.
        RemoveDuplicates = New String() {}

        ' Test array length.
        Dim length As Integer = sArray.Length
        ' String.Split always returns at least one element, so calls from this class never take
        ' this exit.
        If length = 0 Then
            Exit Function
        End If

        If IgnoreCase Then

            Dim valuesDict As New Dictionary(Of String, String)()
            For Each value In sArray
                ' The lower-cased text is the key, so entries that differ only in case share a
                ' slot. The value stored is the first original spelling.
                Dim key As String = value.ToLower()
                If Not valuesDict.ContainsKey(key) Then
                    valuesDict.Add(key, value)
                End If
            Next

            RemoveDuplicates = valuesDict.Values.ToArray

        Else
            ' HashSet uses the default case-sensitive string comparer, so C:\A and c:\a are both
            ' kept.
            Dim values As New HashSet(Of String)()
            For Each value In sArray
                If Not values.Contains(value) Then
                    values.Add(value)
                End If
            Next

            RemoveDuplicates = values.ToArray

        End If

    End Function

#Region "Test Fonctions"

    Private Function DeleteDuplicates(ByVal SupportPaths() As String) As List(Of List(Of String))

        Dim newLists As New List(Of List(Of String)) From
        {
            New List(Of String) From {"Row 1", "Row 2", "Row 3", "Row 2", "Row 3"},
            New List(Of String) From {"Row 21", "Row 22", "Row 23", "Row 22", "Row 23"},
            New List(Of String) From {"Row 1", "Row 2", "Row 3", "Row 2", "Row 3"}
        }

        Dim Test As List(Of String) = SupportPaths.ToList()

        Dim Unique3 = (From sublist In Test
                        Select sublist.Distinct().ToList()).ToList()

        Dim uniqueLists = newLists.Distinct(New ListEqualityComparer(Of String)()).ToList()

        Dim uniqueLists2 = (From sublist In uniqueLists
                            Select sublist.Distinct().ToList()).ToList()

        Dim distinctLists = newLists.Distinct(New ListEqualityComparer(Of String)()).ToList()

        Dim uniqueListsTrimmed = (From sublist In distinctLists
                                  Select sublist.Distinct().ToList()).ToList()

        Return uniqueLists
    End Function

#End Region

End Class
