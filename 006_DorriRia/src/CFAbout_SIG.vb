' Shows the plugin's About dialog. On load, InitStatus queries the licence manager and the
' current-user registry to fill the private fields. About_Load then uses those fields to set the
' window title, the label texts and the licence label colour. Because InitStatus overwrites every
' field, values given earlier through the public properties are replaced before display. Both
' buttons store the checkbox state in the registry before closing. The licence button also starts
' a helper executable from the application folder if that file exists.
Option Compare Text
Imports MelviBex
Imports System.IO
Imports System.Reflection

Public Class CFAbout_SIG


    Private m_AddInVersion As String
    Private m_InfoLicense As String
    Private m_OpenLicenseManager As Boolean
    Private m_LicenceStatus As LicStatus
    Private m_ShowMessageEcheance As Boolean
    Private m_DayEvaluation As Integer

    '---------------------------------------------------------------------------
    'Passage des properties et initialisation
    '--------------------------------------------------------------------------
    Public Property AddinVersion() As String
        Get
            Return m_AddInVersion
        End Get
        Set(ByVal value As String)
            m_AddInVersion = value
        End Set
    End Property

    Public Property InfoLicense() As String
        Get
            Return m_InfoLicense
        End Get
        Set(ByVal value As String)
            m_InfoLicense = value
        End Set
    End Property

    Public Property OpenLicenseManager() As Boolean
        Get
            Return m_OpenLicenseManager
        End Get
        Set(ByVal value As Boolean)
            m_OpenLicenseManager = value
        End Set
    End Property

    Public Property LicenceStatus() As LicStatus
        Get
            Return m_LicenceStatus
        End Get
        Set(ByVal Value As LicStatus)
            m_LicenceStatus = Value
        End Set
    End Property

    Public Property ShowMessageEcheance() As Boolean
        Get
            Return m_ShowMessageEcheance
        End Get
        Set(ByVal value As Boolean)
            m_ShowMessageEcheance = value
        End Set
    End Property

    Public Property DayEvaluation() As Integer
        Get
            Return m_DayEvaluation
        End Get
        Set(ByVal Value As Integer)
            m_DayEvaluation = Value
        End Set
    End Property

    ''' <summary>
    ''' Chargement des infos du form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles MyBase.Load

        Dim AppName As String
        ' A non-empty assembly title selects the fixed product name; only an empty title falls
        ' back to the assembly name without its extension.
        If My.Application.Info.Title <> "" Then
            AppName = "DwgCleanTools"
        Else
            AppName = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Must run before the Select below, because m_LicenceStatus and m_InfoLicense are only set
        ' inside InitStatus.
        InitStatus()

        Dim tl As String = String.Empty
        ' Picks the title suffix and the label colour; a status matching no case leaves the suffix
        ' empty and the label colour unchanged.
        Select Case m_LicenceStatus
            Case LicStatus.Valid
                LblInfoLicense.BackColor = Color.White

            Case LicStatus.Invalid
                tl = " ( Licence Invalide )"
                LblInfoLicense.BackColor = Color.FromArgb(255, 192, 192)

            Case LicStatus.Expired
                tl = " ( Licence Expirée )"
                LblInfoLicense.BackColor = Color.FromArgb(255, 192, 192)

            Case LicStatus.Essais
                tl = " ( Version d'essais de 90 Jours )"
                LblInfoLicense.BackColor = Color.FromArgb(255, 224, 192)
        End Select

        Me.Text = String.Format("À propos de {0} {1}", AppName, tl)
        Dim MyVersion As Version = My.Application.Info.Version
        Dim MyAssemblyVersion As String = String.Format("{0}.{1}.{2}", MyVersion.Major, Format(MyVersion.Minor, "00"), Format(MyVersion.Build, "00"))

        Me.LblTitle.Text = "DwgCleanTools"
        Me.LblProductName.Text = "Plugin pour Autocad"
        Me.LblSELREVELVersion.Text = String.Format("Assembly Version : {0}", MyAssemblyVersion)
        Me.LblBuildVersion.Text = String.Format("Build Version : {0}", My.Application.Info.Version.ToString)
        Me.LblCopyright.Text = My.Application.Info.Copyright
        Me.LblInfoLicense.Text = m_InfoLicense
        Me.LblAddInVersion.Text = "Plugin Version : " + m_AddInVersion

        Me.CkEndOfEcheance.Checked = m_ShowMessageEcheance

    End Sub

    ''' <summary>
    ''' Builds a licence manager and lets it resolve the current licence, then copies its status and
    ''' remaining trial days. It reads the plugin version and message preference from the registry
    ''' and composes the licence text for the detected status.
    ''' </summary>
    Private Sub InitStatus()

        Dim Lc As New CsLicenceManager(False, False)
        Lc.GetValidLicence()
        m_LicenceStatus = Lc.LicenceStatus
        m_AddInVersion = CsRegistre.GetRegSZ(RegRootKey.CURRENT_USER, "SSAPPLICATION", "AppVersion", String.Empty, False)
        m_ShowMessageEcheance = CsRegistre.GetRegBOOL(RegRootKey.CURRENT_USER, "Licence\SELREVEL", "ShowMessageEcheance", True)
        ' Has to be assigned before the Select, since the trial case reads it back through the
        ' DayEvaluation property.
        m_DayEvaluation = Lc.GetEndOfTrialDays
        Select Case Lc.LicenceStatus

            Case LicStatus.Valid
                ' A licence type matching neither case leaves m_InfoLicense as it was.
                Select Case Lc.TypeCode_Licence
                    Case TypeCodeLicence.Fixe
                        m_InfoLicense = "Licence SELREVEL Valide (Fixe)" + vbCrLf + "Echéance souscription : " + Lc.DateEcheance.ToShortDateString
                    Case TypeCodeLicence.Location
                        m_InfoLicense = "Licence SELREVEL Valide (Location)" + vbCrLf + "Expiration : " + Lc.DateEcheance.ToShortDateString
                End Select

            Case LicStatus.Invalid
                m_InfoLicense = "Licence SELREVEL Non Valide !."

            Case LicStatus.Expired
                m_InfoLicense = "Licence SELREVEL Expirée !." + vbCrLf + "Expirée le : " + Lc.DateEcheance.ToShortDateString

            Case LicStatus.Essais
                m_InfoLicense = "Version d'essais ... " + vbCrLf + "Reste " + DayEvaluation.ToString + " jours"

        End Select

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles BtnOk.Click
        ' Saves the user's checkbox choice so that it persists after the dialog is closed.
        Me.m_ShowMessageEcheance = CkEndOfEcheance.Checked
        CsRegistre.SetXRegBOOL(RegRootKey.LOCAL_MACHINE, "Licence\SELREVEL", "ShowMessageEcheance", m_ShowMessageEcheance)
        Me.Close()
    End Sub

    Private Sub BtnLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BtnLicense.Click

        Me.m_ShowMessageEcheance = CkEndOfEcheance.Checked
        CsRegistre.SetXRegBOOL(RegRootKey.LOCAL_MACHINE, "Licence\SELREVEL", "ShowMessageEcheance", m_ShowMessageEcheance)

        ' Close does not end this method, so the launch below still runs after the dialog closes.
        Me.Close()
        Dim AppPath As String = Path.Combine(CsFileFolder.GetAppPath, "CalriBexLicApp.exe")
        ' If the executable is absent nothing is started and no message is shown.
        If File.Exists(AppPath) Then
            Dim NewProcess As New Process
            Dim myProcess As Process = Process.Start(AppPath, "")
        End If

    End Sub
End Class
