Option Compare Text

Imports System.IO

''' --
''' --    Chemins de l'application: dossier de l'application, dossier support (local ou réseau
''' --    suivant CkLocal), dossiers Data/Bibliothèque/Percement/Catalogues lus dans la section
''' --    SSAPPLICATION du registre. Les valeurs relatives commencent par le préfixe ".." qui
''' --    désigne le dossier support courant.
''' --
Public Class CsFileFolder

    Public Const PATH_PREFIX As String = ".."
    Private Const DIR_SEP As Char = "\"c

    Private Shared Function IsDirSep(c As Char) As Boolean
        Return c = "\"c OrElse c = "/"c
    End Function

#Region "Séparateurs"
    Public Shared Function AddDirSep(ByVal sPath As String) As String
        If String.IsNullOrEmpty(sPath) Then Return sPath
        If IsDirSep(sPath(sPath.Length - 1)) Then Return sPath
        Return sPath & DIR_SEP
    End Function

    Public Shared Function RemoveDirSep(ByVal sPath As String) As String
        If String.IsNullOrEmpty(sPath) Then Return sPath
        Return sPath.TrimEnd("\"c, "/"c)
    End Function

    Public Shared Function RemoveEndDirSep(ByVal sPath As String) As String
        Return RemoveDirSep(sPath)
    End Function

    Public Shared Function AddStartDirSep(ByVal sPath As String) As String
        If sPath Is Nothing Then sPath = String.Empty
        If sPath.Length > 0 AndAlso IsDirSep(sPath(0)) Then Return sPath
        Return DIR_SEP & sPath
    End Function

    Public Shared Function RemoveStartDirSep(ByVal sPath As String) As String
        If String.IsNullOrEmpty(sPath) Then Return sPath
        Return sPath.TrimStart("\"c, "/"c)
    End Function

    ''' <summary>Remplace les séparateurs "/" (chemins venant d'AutoCAD) par celui du système.</summary>
    Public Shared Function ConvertPath(ByVal sPath As String) As String
        If String.IsNullOrEmpty(sPath) Then Return sPath
        Return sPath.Replace(Path.AltDirectorySeparatorChar, Path.DirectorySeparatorChar)
    End Function
#End Region

#Region "Préfixes"
    ''' <summary>
    ''' Remplace le préfixe en tête de sPath par sBasePath: "..\Data" avec "C:\Sup" donne "C:\Sup\Data".
    ''' Un chemin sans le préfixe est rendu tel quel.
    ''' </summary>
    Public Shared Function SubsPrefixToPath(ByVal sPath As String, ByVal sBasePath As String, ByVal sPrefix As String) As String
        If String.IsNullOrEmpty(sPath) OrElse String.IsNullOrEmpty(sPrefix) Then Return sPath
        If Not sPath.StartsWith(sPrefix, StringComparison.OrdinalIgnoreCase) Then Return sPath
        Dim Rest As String = sPath.Substring(sPrefix.Length)
        If Rest.Length > 0 AndAlso Not IsDirSep(Rest(0)) Then Return sPath
        Return RemoveDirSep(sBasePath) & Rest
    End Function

    ''' <summary>
    ''' Inverse de SubsPrefixToPath: un chemin situé sous sBasePath est rendu avec le préfixe à la
    ''' place de sBasePath ("C:\Sup\Data" avec "C:\Sup" donne "..\Data"); tout autre chemin est rendu tel quel.
    ''' </summary>
    Public Shared Function SubsPathToPrefix(ByVal sPath As String, ByVal sBasePath As String, ByVal sPrefix As String) As String
        If String.IsNullOrEmpty(sPath) OrElse String.IsNullOrEmpty(sBasePath) Then Return sPath
        Dim Base As String = RemoveDirSep(sBasePath)
        If Base = String.Empty Then Return sPath
        If sPath.Equals(Base, StringComparison.OrdinalIgnoreCase) Then Return sPrefix
        If sPath.StartsWith(Base, StringComparison.OrdinalIgnoreCase) AndAlso IsDirSep(sPath(Base.Length)) Then
            Return sPrefix & sPath.Substring(Base.Length)
        End If
        Return sPath
    End Function

    Public Shared Function SubsPrefixToFile(ByVal sFile As String, ByVal sBasePath As String, ByVal sPrefix As String) As String
        Return SubsPrefixToPath(sFile, sBasePath, sPrefix)
    End Function

    Public Shared Function SubsFileToPrefix(ByVal sFile As String, ByVal sBasePath As String, ByVal sPrefix As String) As String
        Return SubsPathToPrefix(sFile, sBasePath, sPrefix)
    End Function

    ''' <summary>Chemin d'un dossier de la bibliothèque rendu relatif à celle-ci ("..\Pompes").</summary>
    Public Shared Function FormatBiblioFolderPath(ByVal sFolderPath As String) As String
        Return SubsPathToPrefix(sFolderPath, GetBiblioPath(), PATH_PREFIX)
    End Function

    ''' <summary>Dossier relatif à la bibliothèque ("..\Pompes") rendu en chemin complet.</summary>
    Public Shared Function SubsPathBiblio(ByVal sFolderPath As String) As String
        Return SubsPrefixToPath(sFolderPath, GetBiblioPath(), PATH_PREFIX)
    End Function

    ''' <summary>Fichier relatif à la bibliothèque ("..\Pompes\P1.dwg") rendu en chemin complet.</summary>
    Public Shared Function SubsFullPathFileBiblio(ByVal sFilePath As String) As String
        Return SubsPrefixToPath(sFilePath, GetBiblioPath(), PATH_PREFIX)
    End Function
#End Region

#Region "Dossiers de l'application"
    ''' <summary>Dossier des modules de l'application (celui de cette bibliothèque), sans séparateur final.</summary>
    Public Shared Function GetAppPath() As String
        Return Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    Private Shared Function GetAppRegSZ(sValueName As String, sDefault As String) As String
        Return CsRegistre.GetRegSZ(CsRegistre.GetRootKeyApplication(sValueName), CsRegistre.REG_SECTION_APPLICATION, sValueName, sDefault, False)
    End Function

    Public Shared Function GetAppSupportLocal() As String
        Return GetAppRegSZ("AppSupportLocal", GetAppPath())
    End Function

    ''' <summary>Dossier support courant: AppSupportLocal si CkLocal, sinon AppSupportReseau (défaut: dossier de l'application).</summary>
    Public Shared Function GetCurrentSupportPath() As String
        Dim RootKey As RegRootKey = CsRegistre.GetRootKeyApplication("CkLocal")
        If CsRegistre.GetRegBOOL(RootKey, CsRegistre.REG_SECTION_APPLICATION, "CkLocal", True) Then
            Return GetAppSupportLocal()
        End If
        Return GetAppRegSZ("AppSupportReseau", GetAppPath())
    End Function

    ''' <summary>Racine du dossier support (menus, blocs de support).</summary>
    Public Shared Function GetRacineSupportFolderPath() As String
        Return GetCurrentSupportPath()
    End Function

    Private Shared Function GetSupportSubPath(sValueName As String, sDefault As String) As String
        Return SubsPrefixToPath(GetAppRegSZ(sValueName, sDefault), GetCurrentSupportPath(), PATH_PREFIX)
    End Function

    Public Shared Function GetDataPath() As String
        Return GetSupportSubPath("DataDir", CsRegistre.DEF_PATH_DATA)
    End Function

    Public Shared Function GetBiblioPath() As String
        Return GetSupportSubPath("BiblioDir", CsRegistre.DEF_PATH_BIBLIO)
    End Function

    Public Shared Function GetPercementPath() As String
        Return GetSupportSubPath("PercementDir", CsRegistre.DEF_PATH_PERCEMENT)
    End Function

    Public Shared Function GetCataloguePath() As String
        Return GetSupportSubPath("CatalogueDir", CsRegistre.DEF_PATH_CATALOGUE)
    End Function

    Public Shared Function GetAppName() As String
        Return GetAppRegSZ("AppName", CsRegistre.REG_APPNAME)
    End Function

    Public Shared Function GetAppVersionName() As String
        Return GetAppRegSZ("AppVerName", CsRegistre.REG_APPNAME)
    End Function

    ''' <summary>Version de l'application (valeur AppVersion, ex. "2025.13.00"), vide si absente.</summary>
    Public Shared Function GetAppVersion() As String
        Return GetAppRegSZ(CsRegistre.REG_VALUE_APPVERSION, String.Empty)
    End Function

    ''' <summary>Une partie de la version (Major.Minor.Release), 0 si absente ou non numérique.</summary>
    Public Shared Function GetAppVersion(ByVal Part As sVersion) As Integer
        Dim Parts() As String = GetAppVersion().Split("."c)
        Dim Result As Integer
        If CInt(Part) < Parts.Length Then Integer.TryParse(Parts(CInt(Part)), Result)
        Return Result
    End Function

    ''' <summary>Version du module (assembly) de l'application.</summary>
    Public Shared Function GetAddInVersion() As String
        Return Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
    End Function

    ''' <summary>Dossier d'installation déclaré pour le programme AppName, vide si inconnu.</summary>
    Public Shared Function GetInstallLocation(ByVal AppName As String) As String
        Return CsRegistreAppInstalled.GetProgramInstalled(AppName, New List(Of String)({""}))
    End Function
#End Region

#Region "Fichiers et dossiers"
    ''' <summary>
    ''' Ouvre un sélecteur de dossier. Cancel vaut True si l'utilisateur annule; le chemin choisi
    ''' est rendu, ou sInitialPath après une annulation.
    ''' </summary>
    Public Shared Function FindPath(ByRef Cancel As Boolean, ByVal sTitle As String, ByVal sInitialPath As String) As String
        Using Fbd As New FolderBrowserDialog
            Fbd.Description = sTitle
            If Not String.IsNullOrEmpty(sInitialPath) AndAlso Directory.Exists(sInitialPath) Then Fbd.SelectedPath = sInitialPath
            If Fbd.ShowDialog() = DialogResult.OK Then
                Cancel = False
                Return Fbd.SelectedPath
            End If
        End Using
        Cancel = True
        Return sInitialPath
    End Function

    ''' <summary>True si le fichier existe et ne peut pas être ouvert en exclusif (ouvert ailleurs).</summary>
    Public Shared Function FileInUse(ByVal sFile As String) As Boolean
        If Not File.Exists(sFile) Then Return False
        Try
            Using Fs As New FileStream(sFile, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            End Using
            Return False
        Catch ex As IOException
            Return True
        Catch ex As UnauthorizedAccessException
            Return True
        End Try
    End Function

    ''' <summary>
    ''' True si le dossier est sur un des lecteurs prêts de AllDrives et que son contenu peut être lu.
    ''' </summary>
    Public Shared Function DirectoryIsauthorized(ByVal sPath As String, ByVal AllDrives() As DriveInfo) As Boolean
        If String.IsNullOrEmpty(sPath) OrElse Not Directory.Exists(sPath) Then Return False
        Dim Root As String = Path.GetPathRoot(Path.GetFullPath(sPath))
        Dim OnDrive As Boolean = False
        For Each Drive As DriveInfo In AllDrives
            If Drive.IsReady AndAlso Drive.RootDirectory.FullName.Equals(Root, StringComparison.OrdinalIgnoreCase) Then OnDrive = True
        Next
        If Not OnDrive Then Return False
        Try
            Directory.GetFileSystemEntries(sPath)
            Return True
        Catch ex As UnauthorizedAccessException
            Return False
        Catch ex As IOException
            Return False
        End Try
    End Function

    ''' <summary>Fichiers de sStartPath et de ses sous-dossiers lisibles qui répondent au filtre.</summary>
    Public Shared Function GetSubFiles(ByVal sStartPath As String, ByVal sFilter As String) As String()
        Dim Files As New List(Of String)
        Dim Pending As New Stack(Of String)
        Pending.Push(sStartPath)
        While Pending.Count > 0
            Dim Folder As String = Pending.Pop()
            Try
                Files.AddRange(Directory.GetFiles(Folder, sFilter))
                For Each SubFolder As String In Directory.GetDirectories(Folder)
                    Pending.Push(SubFolder)
                Next
            Catch ex As UnauthorizedAccessException
            Catch ex As IOException
            End Try
        End While
        Return Files.ToArray()
    End Function
#End Region

End Class
