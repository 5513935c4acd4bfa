' Code-behind for an About window that shows licence status, version and product details for one
' of three add-in kinds (GRAVITY, SELREVEL, TEXTE) and stores the user's expiry-reminder choice.
' The constructor records its arguments and resolves the add-in version. When no licence manager
' is passed in, it creates one and queries it for a valid licence. DataContext is the window
' itself, so the XAML binds to the properties below, and each setter raises PropertyChanged so
' later assignments refresh the view. Window_Loaded then reads the licence state and assembly
' information and fills in the display texts, including the reminder flag read from the registry.
' The OK and licence buttons write that flag back and close; the licence button also sets
' OpenLicenseManager, which the caller can read after the window closes.
Option Compare Text
Imports System.ComponentModel
Imports Selrevel.WPF.Licence.Manager
Imports MelviBex
Imports System.Threading
Imports System.Reflection
Imports FluentFTP
Imports System.Text
Imports System.Windows

''' <summary>
''' Interaction logic for AboutApp.xaml
''' </summary>
Partial Public Class AboutApp
    Implements INotifyPropertyChanged
    Private FtpFluent As FtpClient
    Private m_FtpBaseAddress As String
    Private m_FtpHost As String
    Private m_FtpPath As String
    Private m_FtpUser As String
    Private m_FtpPassword As String
    Private m_ObjFtpConnect As FtpClient
#Region "Properties"
    ''' <summary>
    ''' True when the caller shows the window with ShowDialog. BtnOk_click sets DialogResult only in
    ''' that case, because WPF throws InvalidOperationException when DialogResult is set on a window
    ''' not shown as a dialog.
    ''' </summary>
    Private m_IsModal As Boolean
    Private m_LicenceManager As CsLicenceManager
    Private m_AddInVersion As String
    Private m_AppName As String
    Private m_AppVerName As String
    Private m_InfoLicense As String
    ''' <summary>
    ''' Output flag that stays False until BtnLicense_click sets it just before closing. A caller
    ''' that checks it after the window closes can tell whether the licence manager was requested.
    ''' </summary>
    Private m_OpenLicenseManager As Boolean
    Private m_LicenceStatus As LicStatus
    ''' <summary>
    ''' Bound to the reminder option. For GRAVITY and SELREVEL it is loaded from the registry in
    ''' Window_Loaded and written back by both buttons; for TEXTE it is neither read nor stored.
    ''' </summary>
    Private m_ShowMessageEcheance As Boolean
    Private m_DayEvaluation As Integer
    Private m_Ident As String
    Private m_TypeLicence As MelviBex.TypeLicence
    Private m_LicenceTitle As String
    Private m_EnabledBtnLicenseManager As Boolean

    Private m_CurVersion As String
    Private m_Status As String
    ''' <summary>
    ''' The caller may set this before the window loads. If it is left Nothing, Window_Loaded fills
    ''' it from the executing assembly, so it is set for every step after that point.
    ''' </summary>
    Private m_ParentAssembyInfos As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
    Private m_ApplicationTitle As String

    Private FTP As FtpClient


    Private m_sb As New System.Text.StringBuilder
#End Region

    ''' <summary>
    ''' Runs before the window is shown, so everything set here is visible to the bindings on first
    ''' render. Window_Loaded later depends on LicenceManager, which is either passed in or built
    ''' here.
    ''' </summary>
    Public Sub New(sTypeAddin As TypeAddin, sTypeLicence As TypeLicence, sAddInVersion As String, sDetectLicence As Boolean, Optional sLicenceManager As CsLicenceManager = Nothing, Optional sIsModal As Boolean = False)
        InitializeComponent()
        Me.DataContext = Me
        m_IsModal = sIsModal
        m_TypeAddin = sTypeAddin
        m_TypeLicence = sTypeLicence
        m_AddInVersion = sAddInVersion
        m_LicenceManager = sLicenceManager

        Select Case sTypeAddin
            Case TypeAddin.GRAVITY
                m_AddInVersion = sAddInVersion
                ' Option Compare Text makes this comparison case-insensitive. An empty or "0000"
                ' argument falls back to CsFileFolder.GetAddInVersion; any other value is kept as
                ' passed.
                If m_AddInVersion = String.Empty Or m_AddInVersion = "0000" Then
                    m_AddInVersion = CsFileFolder.GetAddInVersion()
                End If
            Case TypeAddin.SELREVEL
                ' SELREVEL shows a fixed AutoCAD range in Window_Loaded instead, so the add-in
                ' version is cleared.
                m_AddInVersion = String.Empty
        End Select

        Dim bFlag1 As Boolean = False
        Dim bFlag2 As Boolean = False
        Dim bFlag3 As Boolean = False
        ' A manager passed in by the caller is used as is: GetValidLicence is not called and Ident
        ' is left unset. Only a manager built here is queried and supplies Ident. The three False
        ' flags go straight to its constructor.
        If m_LicenceManager Is Nothing Then
            m_LicenceManager = New CsLicenceManager(sTypeAddin, sTypeLicence, sDetectLicence, bFlag1, bFlag2, bFlag3)
            m_LicenceManager.GetValidLicence()
            Ident = m_LicenceManager.Ident
        End If

        ' These assignments go through the property setters, so they raise PropertyChanged even
        ' before the window is shown. For GRAVITY and SELREVEL, Window_Loaded later wraps
        ' AppVersion in a formatted text.
        AppVersion = CsFileFolder.GetAppVersion()
        AppName = CsFileFolder.GetAppName()
        AppVerName = CsFileFolder.GetAppVersionName()
        Sb = New System.Text.StringBuilder()
    End Sub

#Region "Binding Properties"
    Private m_Trademark As String
    Private m_ProductName As String
    Private m_VersionAddIn As String
    Private m_AppVersion As String
    Private m_BuildVersion As String
    Private m_Copyright As String
    Private m_WebLink As String
    Private m_TypeAddin As TypeAddin

    ''' <summary>
    ''' Plain property with no change notification, unlike the bound properties below.
    ''' </summary>
    Public Property ObjFtpConnect As FtpClient
        Get
            Return m_ObjFtpConnect
        End Get
        Set(value As FtpClient)
            m_ObjFtpConnect = value
        End Set
    End Property
    ''' <summary>
    ''' Every bound property follows this pattern: store the field, then raise PropertyChanged with
    ''' a name that matches the property name exactly. If the name differs, bindings on that
    ''' property stop updating.
    ''' </summary>
    Public Property Trademark As String
        Get
            Return m_Trademark
        End Get
        Set(ByVal value As String)
            m_Trademark = value
            NotifyPropertyChanged("Trademark")
        End Set
    End Property

    Public Property ProductName As String
        Get
            Return m_ProductName
        End Get
        Set(ByVal value As String)
            m_ProductName = value
            NotifyPropertyChanged("ProductName")
        End Set
    End Property

    Public Property VersionAddIn As String
        Get
            Return m_VersionAddIn
        End Get
        Set(ByVal value As String)
            m_VersionAddIn = value
            NotifyPropertyChanged("VersionAddIn")
        End Set
    End Property

    Public Property AppVersion As String
        Get
            Return m_AppVersion
        End Get
        Set(ByVal value As String)
            m_AppVersion = value
            NotifyPropertyChanged("AppVersion")
        End Set
    End Property

    Public Property BuildVersion As String
        Get
            Return m_BuildVersion
        End Get
        Set(ByVal value As String)
            m_BuildVersion = value
            NotifyPropertyChanged("BuildVersion")
        End Set
    End Property

    Public Property Copyright As String
        Get
            Return m_Copyright
        End Get
        Set(ByVal value As String)
            m_Copyright = value
            NotifyPropertyChanged("Copyright")
        End Set
    End Property

    Public Property WebLink As String
        Get
            Return m_WebLink
        End Get
        Set(ByVal value As String)
            m_WebLink = value
            NotifyPropertyChanged("WebLink")
        End Set
    End Property
    Public Property AddInVersion As String
        Get
            Return m_AddInVersion
        End Get
        Set(ByVal value As String)
            m_AddInVersion = value
            NotifyPropertyChanged("AddInVersion")
        End Set
    End Property
    ''' <summary>
    ''' Notifies under "sTypeAddin", the same as the property name, so a binding to it refreshes.
    ''' The constructor writes m_TypeAddin directly and raises nothing.
    ''' </summary>
    Public Property sTypeAddin As TypeAddin
        Get
            Return m_TypeAddin
        End Get
        Set(value As TypeAddin)
            m_TypeAddin = value
            NotifyPropertyChanged("sTypeAddin")
        End Set
    End Property
    Public Property sTypeLicence As TypeLicence
        Get
            Return m_TypeLicence
        End Get
        Set(value As TypeLicence)
            m_TypeLicence = value
            NotifyPropertyChanged("sTypeLicence")
        End Set
    End Property
    Public Property AppVerName As String
        Get
            Return m_AppVerName
        End Get
        Set(value As String)
            m_AppVerName = value
            NotifyPropertyChanged("AppVerName")
        End Set
    End Property
    Public Property InfoLicense As String
        Get
            Return m_InfoLicense
        End Get
        Set(value As String)
            m_InfoLicense = value
            NotifyPropertyChanged("InfoLicense")
        End Set
    End Property

    Public Property OpenLicenseManager As Boolean
        Get
            Return m_OpenLicenseManager
        End Get
        Set(value As Boolean)
            m_OpenLicenseManager = value
            NotifyPropertyChanged("OpenLicenseManager")
        End Set
    End Property
    Public Property LicenceStatus As LicStatus
        Get
            Return m_LicenceStatus
        End Get
        Set(value As LicStatus)
            m_LicenceStatus = value
            NotifyPropertyChanged("LicenceStatus")
        End Set
    End Property
    Public Property ShowMessageEcheance As Boolean
        Get
            Return m_ShowMessageEcheance
        End Get
        Set(value As Boolean)
            m_ShowMessageEcheance = value
            NotifyPropertyChanged("ShowMessageEcheance")
        End Set
    End Property
    Public Property DayEvaluation As Integer
        Get
            Return m_DayEvaluation
        End Get
        Set(value As Integer)
            m_DayEvaluation = value
            NotifyPropertyChanged("DayEvaluation")
        End Set
    End Property
    Public Property Ident As String
        Get
            Return m_Ident
        End Get
        Set(value As String)
            m_Ident = value
            NotifyPropertyChanged("Ident")
        End Set
    End Property
    Public Property CurVersion As String
        Get
            Return m_CurVersion
        End Get
        Set(value As String)
            m_CurVersion = value
            NotifyPropertyChanged("CurVersion")
        End Set
    End Property
    Public Property EnabledBtnLicenseManager As Boolean
        Get
            Return m_EnabledBtnLicenseManager
        End Get
        Set(value As Boolean)
            m_EnabledBtnLicenseManager = value
            NotifyPropertyChanged("EnabledBtnLicenseManager")
        End Set
    End Property


    Public Property ApplicationTitle As String
        Get
            Return m_ApplicationTitle
        End Get
        Set(ByVal value As String)
            m_ApplicationTitle = value
            NotifyPropertyChanged("ApplicationTitle")
        End Set
    End Property

    Public Property ParentAssembyInfos As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        Get
            Return m_ParentAssembyInfos
        End Get
        Set(ByVal value As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo)
            m_ParentAssembyInfos = value
            NotifyPropertyChanged("ParentAssembyInfos")
        End Set
    End Property
    Public Property Status As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
            NotifyPropertyChanged("Status")
        End Set
    End Property

    Public Property LicenceManager As CsLicenceManager
        Get
            Return m_LicenceManager
        End Get
        Set(value As CsLicenceManager)
            m_LicenceManager = value
            NotifyPropertyChanged("LicenceManager")
        End Set
    End Property
    Public Property AppName As String
        Get
            Return m_AppName
        End Get
        Set(value As String)
            m_AppName = value
            NotifyPropertyChanged("AppName")
        End Set
    End Property
    Public Property IsModal As Boolean
        Get
            Return m_IsModal
        End Get
        Set(value As Boolean)
            m_IsModal = value
            NotifyPropertyChanged("IsModal")
        End Set
    End Property
    ''' <summary>
    ''' The setter raises no PropertyChanged, so replacing the builder does not refresh any binding
    ''' that uses it.
    ''' </summary>
    Public Property Sb As System.Text.StringBuilder
        Get
            Return m_sb
        End Get
        Set(ByVal value As System.Text.StringBuilder)
            m_sb = value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Changes only the current thread's UI culture, which drives resource lookups such as the Lic_
    ''' texts; number and date formatting keep the current culture. With no argument, the culture
    ''' name comes from the Language value in the registry.
    ''' </summary>
    Private Sub SetLang(Optional ByVal lang As String = "")
        If lang = String.Empty Then
            lang = CsRegistre.GetRegSZ(RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "Language", "", False)
        End If
        Dim DefaultThreadCurrentCulture = System.Globalization.CultureInfo.DefaultThreadCurrentCulture
        Dim DefaultThreadCurrentUICulture = System.Globalization.CultureInfo.DefaultThreadCurrentUICulture
        Dim CurrentThreadCulture = Thread.CurrentThread.CurrentCulture
        Dim CurrentThreadUICulture = Thread.CurrentThread.CurrentUICulture

        ' GetCultureInfo throws CultureNotFoundException for a name it does not recognise, and
        ' nothing in this method catches it.
        Thread.CurrentThread.CurrentUICulture = Global.System.Globalization.CultureInfo.GetCultureInfo(lang)

    End Sub
    ''' <summary>
    ''' The registry write happens before OpenLicenseManager is set and before Close. If the write
    ''' throws, the window stays open, the flag stays False, and the error is reported only through
    ''' Status and the message box. TEXTE writes nothing.
    ''' </summary>
    Private Sub BtnLicense_click(sender As Object, e As System.Windows.RoutedEventArgs)
        Try
            Select Case m_TypeAddin
                Case TypeAddin.GRAVITY
                    CsRegistre.SetXRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "ShowMessageEcheance", ShowMessageEcheance)
                Case TypeAddin.SELREVEL
                    CsRegistre.SetRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "SOFTWARE\SELRILIN\SELREVEL NET\SSAPPLICATION", "ShowMessageEcheance", ShowMessageEcheance, True)
                Case TypeAddin.TEXTE
            End Select

            ' Closing without setting DialogResult makes ShowDialog return False for a modal
            ' caller. The caller therefore has to check OpenLicenseManager rather than the dialog
            ' result.
            OpenLicenseManager = True
            Me.Close()
        Catch ex As System.Exception
            Status = "Erreur..."
            MessageBox.Show(String.Format("Une erreur c'est produite lors de l'enregistrement du paramètre.{0}{0}{1}", vbNewLine, ex.Message), "AboutApp", MessageBoxButton.OK, MessageBoxImage.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Performs the same registry writes as BtnLicense_click but without a Try block, so an
    ''' exception from CsRegistre is not caught here.
    ''' </summary>
    Private Sub BtnOk_click(sender As Object, e As System.Windows.RoutedEventArgs)
        ' On a modal window, setting DialogResult makes ShowDialog return True. The step is
        ' skipped for a modeless window, where WPF would throw.
        If IsModal Then Me.DialogResult = True
        Select Case m_TypeAddin
            Case TypeAddin.GRAVITY
                CsRegistre.SetXRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "ShowMessageEcheance", ShowMessageEcheance)
            Case TypeAddin.SELREVEL
                CsRegistre.SetRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "SOFTWARE\SELRILIN\SELREVEL NET\SSAPPLICATION", "ShowMessageEcheance", ShowMessageEcheance, True)
            Case TypeAddin.TEXTE
        End Select

        Me.Close()
    End Sub
    ''' <summary>
    ''' Ignores the link's own Uri and opens WebLink, which Window_Loaded sets per add-in kind.
    ''' UseShellExecute is needed so the address goes to the default browser; on .NET Core and later
    ''' it defaults to False, and the address would then be treated as an executable to run.
    ''' </summary>
    Private Sub Hyperlink_RequestNavigate(ByVal sender As System.Object, ByVal e As System.Windows.Navigation.RequestNavigateEventArgs)
        Dim ps = New ProcessStartInfo(WebLink) With
            {
                .UseShellExecute = True,
                .Verb = "open"
            }
        Process.Start(ps)

    End Sub
    ''' <summary>
    ''' Runs after the constructor and relies on the LicenceManager set there. Any exception inside
    ''' is caught at the end, and properties already assigned before the failure keep their new
    ''' values.
    ''' </summary>
    Private Sub Window_Loaded(sender As Object, e As System.Windows.RoutedEventArgs)
        Status = "Récupère les informations de licence.."
        Try


            Dim msgLicenceStatus As String = LicenceManager.MsgLicenceStatus
            LicenceStatus = LicenceManager.LicenceStatus
            If ParentAssembyInfos IsNot Nothing Then
                If ParentAssembyInfos.Title <> "" Then
                    ApplicationTitle = String.Format(Global.Selrevel.WPF.Licence.Resources.Resources.Lic_About, msgLicenceStatus)
                End If
            Else
                Dim myAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
                Dim ai = New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(myAssembly)
                ParentAssembyInfos = ai
                ApplicationTitle = ai.Title
            End If

            Dim vers = ParentAssembyInfos.Version
            CurVersion = String.Format("{0}.{1}.{2}", vers.Major, Format(vers.Minor, "00"), Format(vers.MajorRevision, "00"))

            ' This default is kept for any status not listed below.
            InfoLicense = "Aucune Info..."

            Select Case LicenceStatus
                Case LicStatus.Valid
                    ' Only a valid licence adds the expiry line, with DateEcheance written as a
                    ' two-digit day, a two-digit month and a four-digit year separated by dots.
                    InfoLicense = LicenceManager.MsgLicenceStatus + vbNewLine + Global.Selrevel.WPF.Licence.Resources.Resources.Lic_Expire_Le + LicenceManager.DataLicence.DateEcheance.ToString("dd.MM.yyyy")
                Case LicStatus.Invalid
                    InfoLicense = LicenceManager.MsgLicenceStatus
                Case LicStatus.Expired
                    InfoLicense = LicenceManager.MsgLicenceStatus
                Case LicStatus.Essais
                    InfoLicense = LicenceManager.MsgLicenceStatus
            End Select

            ' Only TEXTE enables the licence manager button; for GRAVITY and SELREVEL it keeps its
            ' default of False. TEXTE also gets no link, no names and no reminder setting.
            Select Case m_TypeAddin
                Case TypeAddin.TEXTE
                    EnabledBtnLicenseManager = True
                Case TypeAddin.GRAVITY
                    WebLink = "http://www.addin-one.example"
                    Trademark = "Gravity™"
                    ProductName = "Gravity"
                    ' AppVersion already holds the application version from the constructor, so
                    ' Lic_AddInVersion receives it as its {0}, and the formatted result replaces
                    ' it.
                    AppVersion = String.Format(Global.Selrevel.WPF.Licence.Resources.Resources.Lic_AddInVersion, AppVersion)
                    VersionAddIn = Global.Selrevel.WPF.Licence.Resources.Resources.Lic_GravityVersion + AddInVersion
                    ' Unlike CurVersion, BuildVersion shows all four parts of the version through
                    ' Version.ToString().
                    BuildVersion = String.Format(Global.Selrevel.WPF.Licence.Resources.Resources.Lic_BuildVersion, ParentAssembyInfos.Version.ToString())
                    Copyright = ParentAssembyInfos.Copyright
                    ' GRAVITY keeps the setting under a short key through the X registry helpers,
                    ' and SELREVEL keeps it under a full path. The reads here and the writes in
                    ' BtnOk_click and BtnLicense_click must use the same pair. A missing value
                    ' reads as True.
                    ShowMessageEcheance = CsRegistre.GetXRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "ShowMessageEcheance", True)
                Case TypeAddin.SELREVEL
                    WebLink = "http://www.addin-two.example"
                    Trademark = "SELREVEL NET"
                    ProductName = "PlugIn SELREVEL"
                    AppVersion = String.Format(Global.Selrevel.WPF.Licence.Resources.Resources.Lic_AddInVersion, AppVersion)
                    VersionAddIn = Global.Selrevel.WPF.Licence.Resources.Resources.Lic_AutocadVersion + " 2025-2027"
                    BuildVersion = String.Format(Global.Selrevel.WPF.Licence.Resources.Resources.Lic_BuildVersion, ParentAssembyInfos.Version.ToString())
                    Copyright = ParentAssembyInfos.Copyright
                    ShowMessageEcheance = CsRegistre.GetXRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "SELREVEL NET\SSAPPLICATION", "ShowMessageEcheance", True)
            End Select

            ' Reached only when every step above has succeeded; it replaces the loading text set
            ' at the start.
            Status = "..."
        Catch ex As Exception
            ' The window stays open, showing whatever properties were set before the failure.
            Status = "Erreur..."
            MessageBox.Show(String.Format("Une erreur c'est produite lors de l'ouverture de la boîte de dialogue About !.{0}{0}{1}", vbNewLine, ex.Message), "OpenAboutGravity", MessageBoxButton.OK, MessageBoxImage.Error)
        End Try

    End Sub

#Region "Implement INotifyPropertyChanged"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so setters called from the constructor
    ''' before any binding exists raise no error.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal pProperty As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(pProperty))
    End Sub
#End Region

    ''' <summary>
    ''' An empty handler: activating the window again does not re-read the licence or the registry,
    ''' so the displayed values stay those set by the constructor and Window_Loaded.
    ''' </summary>
    Private Sub Window_Activated(sender As Object, e As EventArgs)
    End Sub

End Class
