' Holds the state of the preferences window: install and support folders, data subfolders,
' database details, language and unit choices, and the commands that save, reset, close or cancel.
' The constructor reads the licence type and registry values in a fixed order. GetRegValues then
' fills the paths and calls SetDatasParameters, which picks the subfolders and, for Pro or USB
' licences, builds the OLE DB connection string. Data-annotation attributes on the path properties
' check folder existence, and CanApply and CanClose stay False while the base class reports an
' Error. After construction, switching LocalPath reruns SetDatasParameters from the
' PropertyChanged handler.
Option Compare Text

Imports System
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Windows
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Windows.Input
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging

Imports MelviBex
Imports TelreNex

Imports System.Resources

Namespace MVVM
''' <summary>
''' NotifyPropertyChanged, the PropertyChanged event handled at the end of the class and the Error
''' string used by CanApply and CanClose are not declared here, so they come from ViewBase.
''' </summary>
Public Class ViewModel : Inherits ViewBase(Of ViewModel)
    Public Property Title As String
    Public Property IsDebug As Visibility = Visibility.Hidden
    ''' <summary>
    ''' The close command saves first when this is True. Only a successful save or reset sets it
    ''' back to False.
    ''' </summary>
    Public Property DataChanged As Boolean
    ''' <summary>
    ''' Set as the constructor's last step, so the PropertyChanged handler ignores every
    ''' notification raised while the constructor is still running.
    ''' </summary>
    Public Property IsInitialized As Boolean

#Region "   Path"
    Private m_SupportPath As String
    Private m_SupportReseau As String
    Private m_SupportLocal As String
    Private m_LocalPath As Boolean
    Private m_BiblioPath As String

    Private m_DirData As String
    Private m_DirBibliotheque As String
    Private m_DirPercement As String
    Private m_DirCatalogues As String

    Private m_InstallLocation As String
    Private m_AppName As String
    Private m_AppVerName As String
    Private m_AppPath As String

    ''' <summary>
    ''' Uses the per-user key when its full path exists, else the machine key. The PropertyChanged
    ''' handler recomputes it on each LocalPath change.
    ''' </summary>
    Private m_RootKey As RegRootKey
    Private m_InsUnits As Integer
    Private m_ExistRegUser As Boolean

    ''' <summary>
    ''' Assigned only in the Pro and USB branch of SetDatasParameters, and stays Nothing for every
    ''' other licence.
    ''' </summary>
    Private m_DatasServer As CsAcDatasOleDbServer
    Private m_InfoDataBase As String
    Private m_DataBaseFolder As String
    Private m_DataBaseOledbProvider As String
    Private m_DataBaseVersion As String

    Private m_TypeLicence As TypeLicence
    Private m_EnabledValidation As Boolean

#End Region

    Public Sub New()
        MyBase.New()

        Status = "..."
        ' Must be read first, because both the Select below and SetDatasParameters branch on
        ' TypeLicence.
        TypeLicence = CsRegistre.GetTypeLicence()

        ' The root key has to be set before LocalPath is read, because that read goes through
        ' RootKey.
        m_ExistRegUser = CsRegistre.ExistFullKey(RegRootKey.RK_CURRENT_SSAPP, "SOFTWARE\SELRILIN\SELREVEL NET\SSAPPLICATION")
        If m_ExistRegUser Then
            m_RootKey = RegRootKey.RK_CURRENT_SSAPP
        Else
            m_RootKey = RegRootKey.RK_CURRENT_MACHINE
        End If

        ' Setting LocalPath here raises a change notification, but the handler exits early because
        ' IsInitialized is still False.
        LocalPath = CsRegistre.GetRegBOOL(RootKey, "SSAPPLICATION", "CkLocal", True)

        ' Folder values set in this Select can be replaced by GetRegValues through
        ' SetDatasParameters. For LT, the ".." values survive only when LocalPath is False and no
        ' per-user key exists.
        Select Case TypeLicence

            Case TypeLicence.LT            ' LT
                DirData = ".."
                DirBibliotheque = ".."
                DirPercement = ".."
                DirCatalogues = ".."

            Case TypeLicence.ED            ' Education
            Case TypeLicence.Pro, TypeLicence.USB            ' Professionnel - Services, Protegee par verrou USB
                BiblioPath = CsFileFolder.GetBiblioPath()

            Case TypeLicence.Demo           ' Demonstration
            Case TypeLicence.Dwg            ' DwgCleanTools
                ' Runs before GetRegValues, so InstallLocation is still unset when DirData is
                ' computed here. SetDatasParameters may later overwrite all four folders.
                GetDwgCleanToolsSubFolders()

            Case TypeLicence.Flo            ' Flow
            Case TypeLicence.Cloud          ' Cloud
        End Select

        ' Set before GetRegValues so the licence cases in SetDatasParameters can override it:
        ' False for Dwg, Not LocalPath for Pro and USB.
        EnabledValidation = True
        GetRegValues()

        ' Runs after GetRegValues, so SelectedIndexLanguage and SelectedIndexUnits already hold
        ' their registry values when these collections are built.
        InitLanguage()
        InitUnits()
        InitRelayCommand()
        IsInitialized = True
    End Sub
#Region "   Gestion des Paths   "

    ''' <summary>
    ''' GetRegValues writes the field directly, so loading this value raises no change notification.
    ''' </summary>
    Public Property SupportPath As String
        Get
            Return m_SupportPath
        End Get
        Set(value As String)
            m_SupportPath = value
            NotifyPropertyChanged("SupportPath")
        End Set
    End Property

    ''' <summary>
    ''' Serves as the base for "..\" folders in ExistSubPath when LocalPath is True.
    ''' </summary>
    <Required(ErrorMessage:="Support Réseau : est obligatoire"), ExistPath(ErrorMessage:="Support Réseau : Le dossier n'existe pas !.")>
    Public Property SupportReseau As String
        Get
            Return m_SupportReseau
        End Get
        Set(value As String)
            m_SupportReseau = value
            NotifyPropertyChanged("SupportReseau")
        End Set
    End Property

    ''' <summary>
    ''' Serves as the base for "..\" folders in ExistSubPath when LocalPath is False.
    ''' SetDataOleDbConnectionString uses it when LocalPath is True.
    ''' </summary>
    <Required(ErrorMessage:="Support Local : est obligatoire"), ExistPath(ErrorMessage:="Support Local : Le dossier n'existe pas !.")>
    Public Property SupportLocal As String
        Get
            Return m_SupportLocal
        End Get
        Set(value As String)
            m_SupportLocal = value
            NotifyPropertyChanged("SupportLocal")
        End Set
    End Property

    ''' <summary>
    ''' Chooses which registry key SetDatasParameters reads the folders from. It also picks the root
    ''' folder used by ExistSubPath and SetDataOleDbConnectionString.
    ''' </summary>
    Public Property LocalPath As Boolean
        Get
            Return m_LocalPath
        End Get
        Set(value As Boolean)
            m_LocalPath = value
            NotifyPropertyChanged("LocalPath")
        End Set
    End Property

    Public Property BiblioPath As String
        Get
            Return m_BiblioPath
        End Get
        Set(value As String)
            m_BiblioPath = value
            NotifyPropertyChanged("BiblioPath")
        End Set
    End Property

    ''' <summary>
    ''' Also gives the database folder that SetDatasParameters passes to
    ''' SetDataOleDbConnectionString.
    ''' </summary>
    <Required(ErrorMessage:="Datas : est obligatoire"), ExistSubPath(ErrorMessage:="Datas : Le dossier n'existe pas !.")>
    Public Property DirData As String
        Get
            Return m_DirData
        End Get
        Set(value As String)
            m_DirData = value
            NotifyPropertyChanged("DirData")
        End Set
    End Property

    <Required(ErrorMessage:="Bibliothèque : est obligatoire"), ExistSubPath(ErrorMessage:="Bibliothèque : Le dossier n'existe pas !.")>
    Public Property DirBibliotheque As String
        Get
            Return m_DirBibliotheque
        End Get
        Set(value As String)
            m_DirBibliotheque = value
            NotifyPropertyChanged("DirBibliotheque")
        End Set
    End Property

    <Required(ErrorMessage:="Percement : est obligatoire"), ExistSubPath(ErrorMessage:="Percement : Le dossier n'existe pas !.")>
    Public Property DirPercement As String
        Get
            Return m_DirPercement
        End Get
        Set(value As String)
            m_DirPercement = value
            NotifyPropertyChanged("DirPercement")
        End Set
    End Property

    <Required(ErrorMessage:="Catalogues  : est obligatoire"), ExistSubPath(ErrorMessage:="Catalogues  : Le dossier n'existe pas !.")>
    Public Property DirCatalogues As String
        Get
            Return m_DirCatalogues
        End Get
        Set(value As String)
            m_DirCatalogues = value
            NotifyPropertyChanged("DirCatalogues")
        End Set
    End Property

    ''' <summary>
    ''' This and the read-only properties below are filled only by the constructor through
    ''' GetRegValues, and they raise no notifications.
    ''' </summary>
    Public ReadOnly Property InstallLocation As String
        Get
            Return m_InstallLocation
        End Get
    End Property

    Public ReadOnly Property AppName As String
        Get
            Return m_AppName
        End Get
    End Property

    Public ReadOnly Property AppVerName As String
        Get
            Return m_AppVerName
        End Get
    End Property

    Public ReadOnly Property AppPath As String
        Get
            Return m_AppPath
        End Get
    End Property

    Public ReadOnly Property RootKey As RegRootKey
        Get
            Return m_RootKey
        End Get
    End Property

    Public ReadOnly Property InsUnits As Integer
        Get
            Return m_InsUnits
        End Get
    End Property

    Public ReadOnly Property ExistRegUser As Boolean
        Get
            Return m_ExistRegUser
        End Get
    End Property

    Public ReadOnly Property DatasServer As CsAcDatasOleDbServer
        Get
            Return m_DatasServer
        End Get
    End Property

    Public Property InfoDataBase As String
        Get
            Return m_InfoDataBase
        End Get
        Set(value As String)
            m_InfoDataBase = value
            NotifyPropertyChanged("InfoDataBase")
        End Set
    End Property

    Public Property DataBaseFolder As String
        Get
            Return m_DataBaseFolder
        End Get
        Set(value As String)
            m_DataBaseFolder = value
            NotifyPropertyChanged("DataBaseFolder")
        End Set
    End Property

    Public Property DataBaseOledbProvider As String
        Get
            Return m_DataBaseOledbProvider
        End Get
        Set(value As String)
            m_DataBaseOledbProvider = value
            NotifyPropertyChanged("DataBaseOledbProvider")
        End Set
    End Property

    Public Property DataBaseVersion As String
        Get
            Return m_DataBaseVersion
        End Get
        Set(value As String)
            m_DataBaseVersion = value
            NotifyPropertyChanged("DataBaseVersion")
        End Set
    End Property

    Public Property TypeLicence As TypeLicence
        Get
            Return m_TypeLicence
        End Get
        Set(value As TypeLicence)
            m_TypeLicence = value
            NotifyPropertyChanged("TypeLicence")
        End Set
    End Property

    Public Property EnabledValidation As Boolean
        Get
            Return m_EnabledValidation
        End Get
        Set(value As Boolean)
            m_EnabledValidation = value
            NotifyPropertyChanged("EnabledValidation")
        End Set
    End Property

    Private Sub GetRegValues()

        ' Both names are always read from the machine key whatever RootKey is, with the same
        ' default text.
        m_AppName = CsRegistre.GetRegSZ(RegRootKey.RK_CURRENT_MACHINE, "SSAPPLICATION", "AppName", "SELREVEL", False)
        m_AppVerName = CsRegistre.GetRegSZ(RegRootKey.RK_CURRENT_MACHINE, "SSAPPLICATION", "AppVerName", "SELREVEL", False)
        m_InstallLocation = CsFileFolder.GetInstallLocation(m_AppName)
        ' When the lookup by AppName finds nothing, a second lookup uses AppVerName.
        If Me.InstallLocation = String.Empty Then m_InstallLocation = CsFileFolder.GetInstallLocation(m_AppVerName)
        m_AppPath = CsFileFolder.GetAppPath()

        m_SupportPath = CsFileFolder.GetCurrentSupportPath()
        ' When an install location was found, AppPath equals it after this, up to case, since
        ' Option Compare Text makes the comparison case-insensitive; else AppPath keeps GetAppPath.
        If Me.InstallLocation <> String.Empty AndAlso Me.InstallLocation <> m_AppPath Then m_AppPath = Me.InstallLocation

        ' Both support folders default to SupportPath, so m_SupportPath must already be set above.
        SupportLocal = CsRegistre.GetRegSZ(Me.RootKey, "SSAPPLICATION", "AppSupportLocal", Me.SupportPath, False)
        SupportReseau = CsRegistre.GetRegSZ(Me.RootKey, "SSAPPLICATION", "AppSupportReseau", Me.SupportPath, False)

        ' Read before InitLanguage builds LanguageCollection. The default 0 selects the first
        ' item.
        SelectedIndexLanguage = CsRegistre.GetRegDWORD(RootKey, "SSAPPLICATION", "IdLanguage", 0, False)

        ' The default 4 is position 4 in UnitsCollection, which is "Millimètres".
        m_InsUnits = CsRegistre.GetRegDWORD(RootKey, "SSAPPLICATION", "DefInsUnits", 4, False)
        Me.SelectedIndexUnits = Me.InsUnits

        ' Must come last, because it needs InstallLocation, RootKey and the support folders loaded
        ' above.
        SetDatasParameters()

    End Sub

    Public Sub SetDatasParameters()

        If (LocalPath) Then
            ' The registry value, or the default "..\Data" when it is absent, goes through
            ' SubsPathToPrefix with InstallLocation and "..". The three folders below are handled
            ' the same way.
            DirData = CsFileFolder.SubsPathToPrefix(CsRegistre.GetRegSZ(RegRootKey.RK_CURRENT_MACHINE, "SSAPPLICATION", "DataDir", "..\Data", False), InstallLocation, "..")

            DirBibliotheque = CsFileFolder.SubsPathToPrefix(CsRegistre.GetRegSZ(RegRootKey.RK_CURRENT_MACHINE, "SSAPPLICATION", "BiblioDir", "..\Bibliothèque", False), InstallLocation, "..")
            DirPercement = CsFileFolder.SubsPathToPrefix(CsRegistre.GetRegSZ(RegRootKey.RK_CURRENT_MACHINE, "SSAPPLICATION", "PercementDir", "..\Bibliothèque\Percement", False), InstallLocation, "..")
            DirCatalogues = CsFileFolder.SubsPathToPrefix(CsRegistre.GetRegSZ(RegRootKey.RK_CURRENT_MACHINE, "SSAPPLICATION", "CatalogueDir", "..\Catalogues\2025", False), InstallLocation, "..")

        End If

        ' Reached only when LocalPath is False and a per-user key exists; m_RootKey is then the
        ' per-user key. When LocalPath is False and no per-user key exists, neither block runs and
        ' the four folders keep their earlier values.
        If (Me.ExistRegUser AndAlso Not Me.LocalPath) Then
            DirData = CsFileFolder.SubsPathToPrefix(CsRegistre.GetRegSZ(Me.m_RootKey, "SSAPPLICATION", "DataDir", "..\Data", False), InstallLocation, "..")

            DirBibliotheque = CsFileFolder.SubsPathToPrefix(CsRegistre.GetRegSZ(Me.m_RootKey, "SSAPPLICATION", "BiblioDir", "..\Bibliothèque", False), InstallLocation, "..")
            DirPercement = CsFileFolder.SubsPathToPrefix(CsRegistre.GetRegSZ(Me.m_RootKey, "SSAPPLICATION", "PercementDir", "..\Bibliothèque\Percement", False), InstallLocation, "..")
            DirCatalogues = CsFileFolder.SubsPathToPrefix(CsRegistre.GetRegSZ(Me.m_RootKey, "SSAPPLICATION", "CatalogueDir", "..\Catalogues\2025", False), InstallLocation, "..")
        End If

        ' LT, ED, Demo, Flo, Cloud and any other licence change nothing here, so Title, the
        ' database fields and EnabledValidation keep whatever they held before.
        Select Case Me.TypeLicence

            Case TypeLicence.LT, TypeLicence.ED, TypeLicence.Demo

            Case TypeLicence.Pro, TypeLicence.USB

                Me.Title = "Préférences SELREVEL NET"

                ' Uses one shared server instance, whose connection string is replaced each time
                ' this runs.
                m_DatasServer = CsAcDatasOleDbServer.SharedAcDatasServer
                ' Returns an empty string and shows an error box when the database file is
                ' missing. Each LocalPath switch reruns this, so the box can appear again.
                m_DatasServer.Connection.ConnectionString = SetDataOleDbConnectionString(DirData, "SELREVEL.accdb")

                ' An empty connection string is shown as a placeholder text instead.
                Me.InfoDataBase = If(m_DatasServer.Connection.ConnectionString = String.Empty, "Aucune information !...", m_DatasServer.Connection.ConnectionString)

                Me.DataBaseFolder = If(m_DatasServer.Connection.DataSource = String.Empty, "Aucune information !...", m_DatasServer.Connection.DataSource)
                Me.DataBaseOledbProvider = CsRegistre.GetRegSZ(RootKey, "SSAPPLICATION", "OleDbProvider", "Aucune information !...", False)
                Me.DataBaseVersion = CsRegistre.GetRegSZ(RootKey, "SSAPPLICATION", "VersionDataBase", "Aucune information !...", False)

                ' Validation is turned on only in network mode (LocalPath False).
                EnabledValidation = Not LocalPath

            Case TypeLicence.Dwg

                Me.Title = "Préférences DwgCleanTools"

                Me.InfoDataBase = "Aucune information !..."

                Me.DataBaseFolder = "Aucune information !..."
                Me.DataBaseOledbProvider = "Aucune information !..."
                Me.DataBaseVersion = "Aucune information !..."

                ' Validation stays off for Dwg, whichever LocalPath is set.
                EnabledValidation = False

            Case TypeLicence.Flo

            Case TypeLicence.Cloud

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Returns an OLE DB connection string for DataBaseName inside DataBasePath, or an empty string
    ''' after an error box when the file is missing. DataBasePath must not be Nothing. A path
    ''' starting with ".." is resolved against SupportLocal when LocalPath is True, else
    ''' SupportReseau. Example: "..\Data" and "SELREVEL.accdb" give the resolved Data folder plus
    ''' \SELREVEL.accdb.
    ''' </summary>
    Public Function SetDataOleDbConnectionString(DataBasePath As String, DataBaseName As String) As String
        ' Retourne le resultat
        Dim Result = String.Empty

        ' Only the folder part goes through SubsPrefixToPath; DataBaseName is appended afterwards.
        If DataBasePath.StartsWith("..") Then
            DataBasePath = CsFileFolder.SubsPrefixToPath(DataBasePath, If(Me.LocalPath, Me.SupportLocal, Me.SupportReseau), "..")
        End If

        Dim DirectoryPath = Path.Combine(DataBasePath, DataBaseName)

        ' Vérifie si la base de donnée existe
        If IO.File.Exists(DirectoryPath) Then

            ' Targets the ACE 12.0 OLE DB provider with user Admin and an empty password; Data
            ' Source is the full file path.
            Result = "Provider=Microsoft.ACE.OLEDB.12.0;Password=;User ID=Admin;Data Source=" + DirectoryPath

        Else
            System.Windows.Forms.MessageBox.Show("La base de donnée " + DirectoryPath + " n'existe pas !.", "Base de donnée", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Called from the constructor after m_RootKey is set. DirData is read from that key, while the
    ''' other three folders become ".".
    ''' </summary>
    Public Sub GetDwgCleanToolsSubFolders()

        ' Ne defini que le Dir Data
        DirData = CsFileFolder.SubsPathToPrefix(CsRegistre.GetRegSZ(m_RootKey, "SSAPPLICATION", "DataDir", "..\Data", False), InstallLocation, "..")

        ' Pour DwgCleanTools les sous dossiers sont par defaut a l'endroit de l'application 
        DirBibliotheque = ".."
        DirPercement = ".."
        DirCatalogues = ".."

    End Sub

    ''' <summary>
    ''' Returns True only when the user answers Yes. Button2 (No) is the default button, so pressing
    ''' Enter declines.
    ''' </summary>
    Private Shared Function ApplyValuesMessage() As Boolean
        ' Créer la boîte de message
        Dim result As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show("Voulez-vous vraiment sauvegarder les valeurs ?", "Sauvegarde les Préférences", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning, System.Windows.Forms.MessageBoxDefaultButton.Button2)

        ' Vérifie la réponse
        If result = System.Windows.Forms.DialogResult.Yes Then
            ' traitement pour sauvegarder les valeurs
            Return True
        Else
            Return False
        End If

    End Function

#End Region

#Region "   Trieedres"

#End Region

#Region "   Unites"


#End Region

#Region "   Language    "

    ''' <summary>
    ''' An index into LanguageCollection, where each item's Index equals its position, from 0 to 4.
    ''' </summary>
    Private m_SelectedIndexLanguage As Integer
    Public Property SelectedIndexLanguage As Integer
        Get
            Return m_SelectedIndexLanguage
        End Get
        Set(value As Integer)
            m_SelectedIndexLanguage = value
            NotifyPropertyChanged("SelectedIndexLanguage")
        End Set
    End Property

    Private m_SelectedLanguage As LanguageItem
    Public Property SelectedLanguage As LanguageItem
        Get
            Return m_SelectedLanguage
        End Get
        Set(value As LanguageItem)
            m_SelectedLanguage = value
            NotifyPropertyChanged("SelectedLanguage")
        End Set
    End Property

    Private m_Lang As String
    Public Property Lang As String
        Get
            Return m_Lang
        End Get
        Set(value As String)
            m_Lang = value
            NotifyPropertyChanged("Lang")
        End Set
    End Property

    Public Property LanguageCollection As ObservableCollection(Of LanguageItem)

    Private Sub InitLanguage()


        LanguageCollection = New ObservableCollection(Of LanguageItem)

        ' An empty Lang matches the first item, whose culture string is also empty.
        Lang = ""

        Dim imgFr As New BitmapImage(New Uri("Images/fr-CH.png", UriKind.RelativeOrAbsolute))
        Dim imgCh As New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/ch.png"))
        Dim imgUs As New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/us.png"))
        Dim imgDe As New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/de.png"))
        Dim imgEs As New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/es.png"))
        Dim imgIt As New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/it.png"))

        With LanguageCollection
            ' Items are added in Index order, so a stored IdLanguage value n selects the item at
            ' position n.
            .Add(New LanguageItem() With {.Image = imgCh, .Name = "Français (Suisse)", .Lang = "", .Index = 0})
            .Add(New LanguageItem() With {.Image = imgUs, .Name = "English", .Lang = "en-US", .Index = 1})
            .Add(New LanguageItem() With {.Image = imgDe, .Name = "Deutsch", .Lang = "de-DE", .Index = 2})
            .Add(New LanguageItem() With {.Image = imgEs, .Name = "Español", .Lang = "es-ES", .Index = 3})
            .Add(New LanguageItem() With {.Image = imgIt, .Name = "Italien", .Lang = "it-IT", .Index = 4})
        End With

    End Sub

#End Region

#Region "   Units   "

    Private m_SelectedIndexUnits As Integer
    Public Property SelectedIndexUnits As Integer
        Get
            Return m_SelectedIndexUnits
        End Get
        Set(value As Integer)
            m_SelectedIndexUnits = value
            NotifyPropertyChanged("SelectedIndexUnits")
        End Set
    End Property

    Private m_SelectedUnits As UnitsItem
    Public Property SelectedUnits As UnitsItem
        Get
            Return m_SelectedUnits
        End Get
        Set(value As UnitsItem)
            m_SelectedUnits = value
            NotifyPropertyChanged("SelectedUnits")
        End Set
    End Property
    Public Property UnitsCollection As ObservableCollection(Of UnitsItem)

    ''' <summary>
    ''' All seven items share one BitmapImage, and each Index equals its position. Example: the
    ''' stored default 4 selects "Millimètres".
    ''' </summary>
    Private Sub InitUnits()

        UnitsCollection = New ObservableCollection(Of UnitsItem)

        Dim imgUnits As New BitmapImage(New Uri("Images/Units.png", UriKind.RelativeOrAbsolute))

        With UnitsCollection
            .Add(New UnitsItem() With {.Image = imgUnits, .Name = "Sans Unité", .Index = 0})
            .Add(New UnitsItem() With {.Image = imgUnits, .Name = "Pouces", .Index = 1})
            .Add(New UnitsItem() With {.Image = imgUnits, .Name = "Pieds", .Index = 2})
            .Add(New UnitsItem() With {.Image = imgUnits, .Name = "Miles", .Index = 3})
            .Add(New UnitsItem() With {.Image = imgUnits, .Name = "Millimètres", .Index = 4})
            .Add(New UnitsItem() With {.Image = imgUnits, .Name = "Centimètres", .Index = 5})
            .Add(New UnitsItem() With {.Image = imgUnits, .Name = "Mètres", .Index = 6})
        End With

    End Sub

#End Region

#Region "   Commands    "
    ''' <summary>
    ''' Starts as "...". The commands write an exception's message here, or reset it to "..." when a
    ''' save or reset returns False.
    ''' </summary>
    Private m_Status As String
    Public Property Status As String
        Get
            Return m_Status
        End Get
        Set(value As String)
            m_Status = value
            NotifyPropertyChanged("Status")
        End Set
    End Property

    Private Sub InitRelayCommand()

        m_ApplyCmd = New RelayCommand(
            Sub(Parameter)
                ' Any exception ends the command, shows its message in Status and leaves DataChanged as it was.
                Try

                    ' The user confirms before anything is written. Answering No leaves Status and
                    ' DataChanged untouched.
                    If Not ApplyValuesMessage() Then Exit Sub

                    If ApplyService.SaveToRegistre(Me) Then
                        DataChanged = False
                    Else
                        Status = "..."
                    End If
                Catch ex As Exception
                    Status = ex.Message
                End Try
            End Sub,
            AddressOf CanApply)

        m_DefaultCmd = New RelayCommand(
            Sub(Parameter)
                Try
                    ' Unlike Apply, no confirmation is asked before the reset.
                    If ApplyService.SetDefault(Me) Then

                        DataChanged = False
                    Else
                        Status = "..."
                    End If
                Catch ex As Exception
                    Status = ex.Message
                End Try

            End Sub,
            AddressOf CanDefault)

        m_CloseCmd = New RelayCommand(
            Sub(Parameter)
                Try
                    ' The save's result is ignored, so the window closes even when SaveToRegistre
                    ' returns False.
                    If DataChanged Then ApplyService.SaveToRegistre(Me)

                    ' The command parameter must be the Window. Any other type throws
                    ' InvalidCastException, which is caught: the window stays open and the message
                    ' goes to Status.
                    CType(Parameter, Window).Close()
                Catch ex As Exception
                    Status = ex.Message
                End Try

            End Sub,
            AddressOf CanClose)

        m_CancelCmd = New RelayCommand(
            Sub(Parameter)
                Try
                    ' Closes without saving. Any exception here is dropped, with nothing written
                    ' to Status.
                    CType(Parameter, Window).Close()
                Catch ex As Exception

                End Try
            End Sub,
            AddressOf CanCancel)

    End Sub

    Private m_MsgApply As String = String.Empty
    Public Property MsgApply As String
        Get
            Return m_MsgApply
        End Get
        Set(value As String)
            m_MsgApply = value
            NotifyPropertyChanged("MsgApply")
        End Set
    End Property
    Private m_ApplyCmd As ICommand = Nothing


    Public ReadOnly Property ApplyCommand As ICommand
        Get
            Return m_ApplyCmd
        End Get
    End Property
    ''' <summary>
    ''' Requires a command parameter and an empty Error. Example: a folder failing ExistSubPath
    ''' makes Error non-empty, which disables Apply.
    ''' </summary>
    Public Overloads Function CanApply(Parameter As Object) As Boolean
        Return Parameter IsNot Nothing AndAlso Me.Error = String.Empty
    End Function


    Private m_MsgDefault As String = String.Empty
    Public Property MsgDefault As String
        Get
            Return m_MsgDefault
        End Get
        Set(value As String)
            m_MsgDefault = value
            NotifyPropertyChanged("MsgDefault")
        End Set
    End Property

    Private m_DefaultCmd As ICommand = Nothing


    Public ReadOnly Property DefaultCommand As ICommand
        Get
            Return m_DefaultCmd
        End Get
    End Property
    ''' <summary>
    ''' Always enabled, even while validation errors exist.
    ''' </summary>
    Public Shared Function CanDefault(Parameter As Object) As Boolean
        Return True
    End Function


    Private m_CloseCmd As ICommand = Nothing

    Public ReadOnly Property CloseCommand As ICommand
        Get
            Return m_CloseCmd
        End Get
    End Property
    ''' <summary>
    ''' Follows the same rule as CanApply, so Close is disabled while any validation error exists,
    ''' but Cancel stays available.
    ''' </summary>
    Public Overloads Function CanClose(Parameter As Object) As Boolean
        Return Parameter IsNot Nothing AndAlso Me.Error = String.Empty
    End Function


    Private m_CancelCmd As ICommand = Nothing

    Public ReadOnly Property CancelCommand As ICommand
        Get
            Return m_CancelCmd
        End Get
    End Property
    Public Shared Function CanCancel(Parameter As Object) As Boolean
        Return True
    End Function

#End Region

#Region "   PropertyChanged"

    Private Sub ViewModel_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles Me.PropertyChanged
        ' Skips notifications raised by the constructor, which sets LocalPath and the folders
        ' before the collections and commands exist.
        If Not IsInitialized Then Exit Sub

        If e.PropertyName = "LocalPath" Then
            ' The per-user key is checked again on each switch rather than reusing the cached
            ' value. m_ExistRegUser is not refreshed, though, so the per-user branch of
            ' SetDatasParameters still follows the constructor's check.
            If CsRegistre.ExistFullKey(RegRootKey.RK_CURRENT_SSAPP, "SOFTWARE\SELRILIN\SELREVEL NET\SSAPPLICATION") Then
                m_RootKey = RegRootKey.RK_CURRENT_SSAPP
            Else
                m_RootKey = RegRootKey.RK_CURRENT_MACHINE
            End If

            ' Reloads the folders from the key chosen by the new LocalPath. For Pro and USB it
            ' also rebuilds the connection string and sets EnabledValidation again.
            SetDatasParameters()
        End If

    End Sub

#End Region
End Class
End Namespace
