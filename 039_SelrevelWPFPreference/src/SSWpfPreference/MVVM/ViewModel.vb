' Backs a WPF preferences window. The constructor reads the licence type, fills the folder paths
' that licence needs, loads application and database settings from the registry, then builds the
' language and unit lists and the four commands. Every property setter raises a change
' notification through the base class so bound controls refresh, and the path properties carry
' data-annotation attributes whose French messages report an empty or missing folder. Apply,
' Default and Close hand the whole view model to ApplyService, while Close and Cancel shut
' whichever open window has this instance as its DataContext.
Option Compare Text
Imports Selrevel.WPF.Preference
Imports System.Collections.ObjectModel
Imports System.ComponentModel.DataAnnotations
Imports System.IO
Imports System.Linq
Imports System.Windows
Imports System.Windows.Input

Imports MelviBex
Imports MelviBex.CsLog
Imports MelviBex.CsStringFormat
Imports MelviBex.CsRegistre
Imports MelviBex.CsFileFolder

Imports TelreNex
Imports TelreNex.CsAcDatasOleDbServer
Imports TelreNex.CsStringFormat
Imports TelreNex.CsStringConverter
Imports System.Windows.Markup.XmlnsDefinitionAttribute
Imports System.Windows.Media.Imaging
Imports System.Security.Policy
Namespace Global.SSWpfPreference.MVVM
Public Class ViewModel
    Inherits ViewBase(Of ViewModel)

    Public Property Title As String
    ''' <summary>
    ''' Starts hidden, and nothing in this class changes it afterwards.
    ''' </summary>
    Public Property IsDebug As Visibility = Visibility.Hidden

    ''' <summary>
    ''' Reset to False after a successful save or reset to defaults, and checked by the Close
    ''' command to decide whether to save before closing. Nothing in this class sets it to True.
    ''' </summary>
    Public Property DataChanged As Boolean
    Public Property IsInitialized As Boolean

    ''' <summary>
    ''' Becomes False in GetRegValues for the ShareWareDwgCleanTools licence.
    ''' </summary>
    Public Property EnabledValidation As Boolean
    Public Sub New()
        ' The same "..." text is written back to Status when a save or a reset to defaults reports
        ' failure.
        Status = "..."

        ' These three values are provisional: GetRegValues, called later in this constructor,
        ' assigns LocalPath, SupportLocal and SupportReseau again from the registry.
        LocalPath = False
        SupportReseau = "\\NAS-SELRILIN\Data\Selrilin\SELREVEL\Autocad\SELREVEL"
        SupportLocal = "C:\Program Files\SELREVEL"

        ' The licence is read first because both the folder setup below and GetRegValues branch on
        ' it.
        TypeLicence = GetTypeLicence()
        Select Case TypeLicence
            ' With no licence, the four folder properties get the ".." placeholder. This is the
            ' same value GetDwgCleanToolsSubFolders uses for the folders it does not read.
            Case TypeLicence.PasDeLicence
                DirData = ".."
                DirBibliotheque = ".."
                DirPercement = ".."
                DirCatalogues = ".."
            Case TypeLicence.FullSelrevel, TypeLicence.ShareWareSelrevel
                ' Only the full and shareware cases of this licence family fill BiblioPath.
                GetFullSubFolders()
                BiblioPath = GetBiblioPath()
            Case TypeLicence.ShareWareDwgCleanTools
                GetDwgCleanToolsSubFolders()
            ' FullDwgCleanTools and FullSscam assign no folders, so the four Dir properties and
            ' BiblioPath remain Nothing.
            Case TypeLicence.FullDwgCleanTools
            Case TypeLicence.FullSscam
        End Select

        ' This must stay ahead of GetRegValues. That method can turn validation off, and setting
        ' True afterwards would undo it.
        EnabledValidation = True

        ' Besides the support folders, this seeds SelectedIndexLanguage and SelectedIndexUnits as
        ' plain integers. It runs before the language and unit lists exist.
        GetRegValues()

        InitLanguage()
        InitUnits()

        ' Until this runs, ApplyCommand, DefaultCommand, CloseCommand and CancelCommand all return
        ' Nothing.
        InitRelayCommand()

        ' Set as the last step, so it only becomes True once folders, registry values, lists and
        ' commands are all in place.
        IsInitialized = True
    End Sub


#Region "Support Réseau et Local"
    Private m_SupportReseau As String
    <Required(ErrorMessage:="Support Réseau : est obligatoire")>
    <ExistPath(ErrorMessage:="Support Réseau : Le dossier n'existe pas !.")>
    Public Property SupportReseau As String
        Get
            Return m_SupportReseau
        End Get
        Set(ByVal value As String)
            ' The literal name passed to NotifyPropertyChanged must match the property name. If a
            ' property is renamed without this string, bound controls stop refreshing. The same
            ' holds for every setter in this class.
            m_SupportReseau = value
            NotifyPropertyChanged("SupportReseau")
        End Set
    End Property

    Private m_SupportLocal As String
    <Required(ErrorMessage:="Support Local : est obligatoire")>
    <ExistPath(ErrorMessage:="Support Local : Le dossier n'existe pas !.")>
    Public Property SupportLocal As String
        Get
            Return m_SupportLocal
        End Get
        Set(ByVal value As String)
            m_SupportLocal = value
            NotifyPropertyChanged("SupportLocal")
        End Set
    End Property
#End Region

#Region "Type d'application"
    Private m_LocalPath As Boolean
    Public Property LocalPath As Boolean
        Get
            Return m_LocalPath
        End Get
        Set(value As Boolean)
            m_LocalPath = value
            NotifyPropertyChanged("LocalPath")
        End Set
    End Property
#End Region

#Region "Répertoires SELREVEL"

    ''' <summary>
    ''' Assigned only in the constructor's full and shareware licence case, through GetBiblioPath.
    ''' </summary>
    Private m_BiblioPath As String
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
    ''' The four Dir properties use ExistSubPath, while the two support folders use ExistPath.
    ''' Placeholder values such as ".." are stored as they are.
    ''' </summary>
    Private m_DirData As String
    <Required(ErrorMessage:="Datas : est obligatoire")>
    <ExistSubPath(ErrorMessage:="Datas : Le dossier n'existe pas !.")>
    Public Property DirData As String
        Get
            Return m_DirData
        End Get
        Set(value As String)
            m_DirData = value
            NotifyPropertyChanged("DirData")
        End Set
    End Property

    Private m_DirBibliotheque As String
    <Required(ErrorMessage:="Bibliothèque : est obligatoire")>
    <ExistSubPath(ErrorMessage:="Bibliothèque : Le dossier n'existe pas !.")>
    Public Property DirBibliotheque As String
        Get
            Return m_DirBibliotheque
        End Get
        Set(value As String)
            m_DirBibliotheque = value
            NotifyPropertyChanged("DirBibliotheque")
        End Set
    End Property

    Private m_DirPercement As String
    <Required(ErrorMessage:="Percement : est obligatoire")>
    <ExistSubPath(ErrorMessage:="Percement : Le dossier n'existe pas !.")>
    Public Property DirPercement As String
        Get
            Return m_DirPercement
        End Get
        Set(value As String)
            m_DirPercement = value
            NotifyPropertyChanged("DirPercement")
        End Set
    End Property

    Private m_DirCatalogues As String
    <Required(ErrorMessage:="Catalogues  : est obligatoire")>
    <ExistSubPath(ErrorMessage:="Catalogues  : Le dossier n'existe pas !.")>
    Public Property DirCatalogues As String
        Get
            Return m_DirCatalogues
        End Get
        Set(value As String)
            m_DirCatalogues = value
            NotifyPropertyChanged("DirCatalogues")
        End Set
    End Property

#End Region

#Region "Registre"
    ' READ ONLY    on récupère les informations  de l'application SELREVEL
    Private m_InstallLocation As String ' Répertoire d'installation de l'application
    ''' <summary>
    ''' Has no setter: GetRegValues writes the backing field directly.
    ''' </summary>
    Public ReadOnly Property InstallLocation As String
        Get
            Return m_InstallLocation
        End Get
    End Property

    Private m_AppName As String ' Nom de l'application
    Private m_AppVerName As String ' Version de l'application
    Private m_AppPath As String ' PAth de l'application
    Private m_RootKey As RegRootKey
    ''' <summary>
    ''' Keeps the unit index read from the registry separate from SelectedIndexUnits, which the
    ''' bound list can change.
    ''' </summary>
    Private m_InsUnits As Integer

    ''' <summary>
    ''' The four database information properties get registry or connection values only for the full
    ''' and shareware licences. They get a fixed "no information" text for ShareWareDwgCleanTools,
    ''' and stay Nothing for the other licences.
    ''' </summary>
    Private m_InfoDataBase As String
    Public Property InfoDataBase As String
        Get
            Return m_InfoDataBase
        End Get
        Set(value As String)
            m_InfoDataBase = value
            NotifyPropertyChanged("InfoDataBase")
        End Set
    End Property

    Private m_DataBaseFolder As String
    Public Property DataBaseFolder As String
        Get
            Return m_DataBaseFolder
        End Get
        Set(value As String)
            m_DataBaseFolder = value
            NotifyPropertyChanged("DataBaseFolder")
        End Set
    End Property

    Private m_DataBaseOledbProvider As String
    Public Property DataBaseOledbProvider As String
        Get
            Return m_DataBaseOledbProvider
        End Get
        Set(value As String)
            m_DataBaseOledbProvider = value
            NotifyPropertyChanged("DataBaseOledbProvider")
        End Set
    End Property

    Private m_DataBaseVersion As String
    Public Property DataBaseVersion As String
        Get
            Return m_DataBaseVersion
        End Get
        Set(value As String)
            m_DataBaseVersion = value
            NotifyPropertyChanged("DataBaseVersion")
        End Set
    End Property

    Private m_TypeLicence As TypeLicence
    Public Property TypeLicence As TypeLicence
        Get
            Return m_TypeLicence
        End Get
        Set(value As TypeLicence)
            m_TypeLicence = value
            NotifyPropertyChanged("TypeLicence")
        End Set
    End Property

    ''' <summary>
    ''' The application name and version come from HKEY_CURRENT_USER. Every other value here comes
    ''' from HKEY_LOCAL_MACHINE, under the same SSAPPLICATION key.
    ''' </summary>
    Private Sub GetRegValues()
        Dim rootKey As RegRootKey = RegRootKey.HKEY_LOCAL_MACHINE

        ' Nom de l'application
        m_AppName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSAPPLICATION", "AppName", "SELREVEL", False)

        ' Version de création
        m_AppVerName = GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSAPPLICATION", "AppVerName", "SELREVEL", False)

        ' Répertoire d'instalation
        m_InstallLocation = GetInstallLocation(m_AppName)
        ' If the lookup by application name yields an empty string, the lookup is retried with the
        ' version name. Under Option Compare Text a Nothing result also counts as empty here.
        If InstallLocation = String.Empty Then
            m_InstallLocation = GetInstallLocation(m_AppVerName)
        End If

        ' Path de l'application
        m_AppPath = GetAppPath()
        ' Option Compare Text makes this comparison case-insensitive, so "C:\SELREVEL" and "c:\selrevel"
        ' count as equal. When the running path differs from the install location, the install
        ' location wins and becomes the fallback for both support folders below.
        If InstallLocation <> m_AppPath Then
            ' en Debug
            m_AppPath = InstallLocation
        End If

        ' Locale ou Réseau
        LocalPath = GetRegBOOL(rootKey, "SSAPPLICATION", "CkLocal", True)

        ' Support Local
        SupportLocal = GetRegSZ(rootKey, "SSAPPLICATION", "AppSupportLocal", m_AppPath, False)

        ' Support Réseau
        SupportReseau = GetRegSZ(rootKey, "SSAPPLICATION", "AppSupportReseau", m_AppPath, False)

        ' Langue    par defaut f(0)
        SelectedIndexLanguage = GetRegDWORD(rootKey, "SSAPPLICATION", "IdLanguage", 0, False)

        ' Unites
        m_InsUnits = GetRegDWORD(rootKey, "SSAPPLICATION", "InsUnits", 4, False)
        ' The registry value is copied straight into the list position. For example, 4 selects the
        ' item with Index 4 in UnitsCollection, "Millimètres".
        SelectedIndexUnits = m_InsUnits

        ' Title is set only in the two cases below, so the other licences leave it Nothing.
        Select Case TypeLicence
            Case TypeLicence.PasDeLicence, TypeLicence.FullDwgCleanTools, TypeLicence.FullSscam
            Case TypeLicence.FullSelrevel, TypeLicence.ShareWareSelrevel
                Title = "Préférences SELREVEL"
                ' Informations dur le Server Access
                Dim sa As CsAcDatasOleDbServer = CsAcDatasOleDbServer.SharedAcDatasServer
                Me.InfoDataBase = GetRegSZ(rootKey, "SSAPPLICATION", "OleDbDataConnectionString", "Aucune information !...", False)
                ' The folder comes from the live DataSource of the shared server connection, not
                ' from the registry. An empty DataSource is replaced by the "no information" text.
                Me.DataBaseFolder = If(sa.Connection.DataSource = String.Empty, "Aucune information !...", sa.Connection.DataSource)
                Me.DataBaseOledbProvider = GetRegSZ(rootKey, "SSAPPLICATION", "OleDbProvider", "Aucune information !...", False)
                Me.DataBaseVersion = GetRegSZ(rootKey, "SSAPPLICATION", "VersionDataBase", "Aucune information !...", False)
            Case TypeLicence.ShareWareDwgCleanTools
                Title = "Préférences DwgCleanTools"
                Me.InfoDataBase = "Aucune information !..."
                Me.DataBaseFolder = "Aucune information !..."
                Me.DataBaseOledbProvider = "Aucune information !..."
                Me.DataBaseVersion = "Aucune information !..."
                ' gestion d'erreur à la verification, grisée !
                EnabledValidation = False
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Reads four folder values under SSAPPLICATION, each with a default relative to "..". Each
    ''' value passes through SubsPathToPrefix with InstallLocation and ".." before it is stored. The
    ''' setters notify the view, so calling this again refreshes the bound fields.
    ''' </summary>
    Public Sub GetFullSubFolders()
        '   Récupère tous les répertoires enregistrés dans le registre
        '   **********************************************************
        ' Data
        DirData = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "DataDir", "..\Data", False), InstallLocation, "..")
        ' Bibliotheque
        DirBibliotheque = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "BiblioDir", "..\Bibliothèque", False), InstallLocation, "..")
        ' Perçement
        DirPercement = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "PercementDir", "..\Bibliothèque\Percement", False), InstallLocation, "..")
        ' Catalogue
        DirCatalogues = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "CatalogueDir", "..\Catalogues\2025", False), InstallLocation, "..")
    End Sub

    ''' <summary>
    ''' Only DirData is read from the registry. The other three folders get the ".." placeholder
    ''' instead.
    ''' </summary>
    Public Sub GetDwgCleanToolsSubFolders()
        '   Les répertoires ne sont pas utiles
        '   **********************************
        ' Data
        DirData = SubsPathToPrefix(GetRegSZ(m_RootKey, "SSAPPLICATION", "DataDir", "..\Data", False), InstallLocation, "..")
        DirBibliotheque = ".."
        DirPercement = ".."
        DirCatalogues = ".."
    End Sub

    Private Function ApplyValuesMessage() As Boolean
        ' Returns True only for Yes. Button2 makes No the preselected answer, so pressing Enter
        ' declines the save. The dialog uses the Windows Forms MessageBox rather than the WPF one.
        Return System.Windows.Forms.MessageBox.Show("Voulez-vous vraiment sauvegarder les valeurs ?", "Sauvegarde les Préférences", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation, System.Windows.Forms.MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes
    End Function

#End Region

#Region "Langue"
    Private m_SelectedIndexLanguage As Integer
    Public Property SelectedIndexLanguage As Integer
        Get
            Return m_SelectedIndexLanguage
        End Get
        Set(ByVal value As Integer)
            m_SelectedIndexLanguage = value
            NotifyPropertyChanged("SelectedIndexLanguage")
        End Set
    End Property

    Private m_SelectedLanguage As LanguageItem
    Public Property SelectedLanguage As LanguageItem
        Get
            Return m_SelectedLanguage
        End Get
        Set(ByVal value As LanguageItem)
            m_SelectedLanguage = value
            NotifyPropertyChanged("SelectedLanguage")
        End Set
    End Property


    Private m_Lang As String
    Public Property Lang As String
        Get
            Return m_Lang
        End Get
        Set(ByVal value As String)
            m_Lang = value
            NotifyPropertyChanged("Lang")
        End Set
    End Property

    Public Property LanguageCollection As ObservableCollection(Of LanguageItem)
    ''' <summary>
    ''' Clears Lang, then fills the list that the language selector binds to.
    ''' </summary>
    Private Sub InitLanguage()
        LanguageCollection = New ObservableCollection(Of LanguageItem)
        Me.Lang = ""

        Dim img0 = New BitmapImage(New Uri("Images/fr-CH.png", UriKind.RelativeOrAbsolute))
        Dim img1 = New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/ch.png"))
        Dim img2 = New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/us.png"))
        Dim img3 = New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/de.png"))
        Dim img4 = New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/es.png"))
        Dim img5 = New BitmapImage(New Uri("pack://application:,,,/SSWpfPreference;component/Images Lang/it.png"))


        With LanguageCollection
            ' Each Index equals the item's position from 0 to 4, so SelectedIndexLanguage read
            ' from the registry maps directly to an item. The French (Suisse) entry carries an
            ' empty culture string.
            .Add(New LanguageItem With {.Image = img1, .Name = "Français (Suisse)", .Lang = "", .Index = 0})
            .Add(New LanguageItem With {.Image = img2, .Name = "English", .Lang = "en-US", .Index = 1})
            .Add(New LanguageItem With {.Image = img3, .Name = "Deutsch", .Lang = "de-DE", .Index = 2})
            .Add(New LanguageItem With {.Image = img4, .Name = "Español", .Lang = "es-ES", .Index = 3})
            .Add(New LanguageItem With {.Image = img5, .Name = "Italien", .Lang = "it-IT", .Index = 4})
        End With
    End Sub

#End Region

#Region "Unités"
    Private m_SelectedIndexUnits As Integer
    Public Property SelectedIndexUnits As Integer
        Get
            Return m_SelectedIndexUnits
        End Get
        Set(ByVal value As Integer)
            m_SelectedIndexUnits = value
            NotifyPropertyChanged("SelectedIndexUnits")
        End Set
    End Property

    Private m_SelectedUnits As UnitsItem
    Public Property SelectedUnits As UnitsItem
        Get
            Return m_SelectedUnits
        End Get
        Set(ByVal value As UnitsItem)
            m_SelectedUnits = value
            NotifyPropertyChanged("SelectedUnits")
        End Set
    End Property

    Public Property UnitsCollection As ObservableCollection(Of UnitsItem)
    ''' <summary>
    ''' All seven items share one image. Index runs 0 to 6 in insertion order, so SelectedIndexUnits
    ''' lines up with list positions.
    ''' </summary>
    Private Sub InitUnits()
        UnitsCollection = New ObservableCollection(Of UnitsItem)

        Dim img1 = New BitmapImage(New Uri("Images/Units.png", UriKind.RelativeOrAbsolute))
        With UnitsCollection
            .Add(New UnitsItem With {.Image = img1, .Name = "Sans Unité", .Index = 0})
            .Add(New UnitsItem With {.Image = img1, .Name = "Pouces", .Index = 1})
            .Add(New UnitsItem With {.Image = img1, .Name = "Pieds", .Index = 2})
            .Add(New UnitsItem With {.Image = img1, .Name = "Miles", .Index = 3})
            .Add(New UnitsItem With {.Image = img1, .Name = "Millimètres", .Index = 4})
            .Add(New UnitsItem With {.Image = img1, .Name = "Centimètres", .Index = 5})
            .Add(New UnitsItem With {.Image = img1, .Name = "Mètres", .Index = 6})
        End With
    End Sub
#End Region

#Region "Linear Command"
    Private m_Status As String
    ''' <summary>
    ''' Shows either "..." or the message of the last exception caught by a command.
    ''' </summary>
    Public Property Status As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
            NotifyPropertyChanged("Status")
        End Set
    End Property

    ''' <summary>
    ''' Builds four RelayCommands. Each pairs an execute lambda with a CanExecute delegate that
    ''' forwards the command parameter to the matching public Can function.
    ''' </summary>
    Private Sub InitRelayCommand()
        m_ApplyCmd = New RelayCommand(Sub(Parameter)
                                          Try
                                              ' Nothing is written unless the user answers Yes in
                                              ' the confirmation dialog.
                                              If ApplyValuesMessage() Then
                                                  ' Sauvegarde dans le registre
                                                  If ApplyService.SaveToRegistre(Me) Then
                                                      ' DataChanged is cleared only when the save reports
                                                      ' success, so a later Close does not save a second
                                                      ' time.
                                                      DataChanged = False
                                                  Else
                                                      Status = "..."
                                                  End If
                                              End If
                                          Catch ex As Exception
                                              ' Exceptions from the dialog or the save are
                                              ' reported through Status instead of propagating to
                                              ' the view.
                                              Status = ex.Message
                                          End Try

                                      End Sub _
                            , Function(Parameter) CanApply(Parameter))

        m_DefaultCmd = New RelayCommand(Sub(Parameter)
                                            Try
                                                ' Unlike Apply, restoring defaults asks for no
                                                ' confirmation.
                                                If ApplyService.SetDefault(Me) Then
                                                    DataChanged = False
                                                Else
                                                    Status = "..."
                                                End If
                                            Catch ex As Exception
                                                Status = ex.Message
                                            End Try
                                        End Sub _
                            , Function(Parameter) CanDefault(Parameter))

        ' Close saves without asking when DataChanged is True. Single throws if no window, or more
        ' than one, has this instance as its DataContext. That exception goes to Status and the
        ' window stays open.
        m_CloseCmd = New RelayCommand(Sub(Parameter)
                                          Try
                                              ' Est-ce que les données ont été changées ?
                                              If DataChanged Then
                                                  ' Sauvegarde dans le registre
                                                  ApplyService.SaveToRegistre(Me)
                                              End If
                                              ' Fermeture de la fenêtre
                                              Application.Current.Windows.Cast(Of Window).Single(Function(w) w.DataContext Is Me).Close()
                                          Catch ex As Exception
                                              Status = ex.Message
                                          End Try
                                      End Sub _
                            , Function(Parameter) CanClose(Parameter))

        m_CancelCmd = New RelayCommand(Sub(Parameter)
                                           Try
                                               ' Cancel closes without saving. Any exception is
                                               ' discarded, so Status does not change.
                                               Application.Current.Windows.Cast(Of Window).Single(Function(w) w.DataContext Is Me).Close()
                                           Catch ex As Exception

                                           End Try
                                       End Sub _
                            , Function(Parameter) CanCancel(Parameter))

    End Sub

#Region "Apply Relay Command"

    Private m_MsgApply As String = String.Empty
    Public Property MsgApply As String
        Get
            Return m_MsgApply
        End Get
        Set(ByVal value As String)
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
    ''' Enabled only when the parameter is a ViewModel whose Error equals String.Empty. Under VB
    ''' string comparison a Nothing Error counts as empty too. A Nothing parameter returns False,
    ''' and a parameter of another type makes DirectCast throw.
    ''' </summary>
    Public Function CanApply(ByVal Parameter As Object) As Boolean
        If Parameter IsNot Nothing Then
            Dim vm As ViewModel = DirectCast(Parameter, ViewModel)
            Return (vm.Error = String.Empty)
        Else
            Return False
        End If
    End Function

#End Region

#Region "Default Relay Command"

    Private m_MsgDefault As String = String.Empty
    Public Property MsgDefault As String
        Get
            Return m_MsgDefault
        End Get
        Set(ByVal value As String)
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
    ''' Always True, so restoring defaults is available even while validation errors remain.
    ''' </summary>
    Public Function CanDefault(ByVal Parameter As Object) As Boolean
        Return True
    End Function

#End Region

#Region "Close Relay Command"

    Private m_CloseCmd As ICommand = Nothing
    Public ReadOnly Property CloseCommand As ICommand
        Get
            Return m_CloseCmd
        End Get
    End Property

    ''' <summary>
    ''' Follows the same rule as CanApply, so Close stays disabled while any validation error
    ''' remains. Cancel is then the only way to close the window.
    ''' </summary>
    Public Function CanClose(ByVal Parameter As Object) As Boolean
        If Parameter IsNot Nothing Then
            Dim vm As ViewModel = DirectCast(Parameter, ViewModel)
            Return (vm.Error = String.Empty)
        Else
            Return False
        End If
    End Function

#End Region

#Region "Cancel Relay Command"

    Private m_CancelCmd As ICommand = Nothing
    Public ReadOnly Property CancelCommand As ICommand
        Get
            Return m_CancelCmd
        End Get
    End Property

    ''' <summary>
    ''' Always True, so the window can always be dismissed without saving.
    ''' </summary>
    Public Function CanCancel(ByVal Parameter As Object) As Boolean
        Return True
    End Function

#End Region


#End Region

End Class
End Namespace
