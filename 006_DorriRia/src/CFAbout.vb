' An about dialog that gathers licence state from a licence manager and from registry values, then
' displays it. On Load, InitStatus runs first and fills the private fields: versions, status,
' type, title, trial days and info text. About_Load then turns those fields into the window
' caption, label colours and label texts. The public properties expose the same fields, but Load
' overwrites most of them, so values set before the form is shown are replaced. Both buttons save
' the reminder checkbox to the registry before closing, and the licence button also starts an
' executable from the application folder. Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text
Imports System.IO
Imports MineNor
Imports MelviBex
Public Class CFAbout
    Private m_AddInVersion As String
    Private m_AppVerName As String
    Private m_InfoLicense As String
    Private m_OpenLicenseManager As Boolean
    ''' <summary>
    ''' Drives the caption suffix and the info label colour in About_Load.
    ''' </summary>
    Private m_LicenceStatus As LicStatus
    Private m_ShowMessageEcheance As Boolean
    Private m_DayEvaluation As Integer
    Private m_Ident As String
    Private m_TypeLicence As TypeLicence
    ''' <summary>
    ''' Has no property and is set only by InitStatus; the caption, the title label and the info
    ''' text all use it.
    ''' </summary>
    Private m_LicenceTitle As String
    Private m_EnabledBtnLicenseManager As Boolean
    Public Property AddinVersion() As String
        Get
            Return m_AddInVersion
        End Get
        Set(ByVal Value As String)
            m_AddInVersion = Value
        End Set
    End Property
    Public Property InfoLicense() As String
        Get
            Return m_InfoLicense
        End Get
        Set(ByVal Value As String)
            m_InfoLicense = Value
        End Set
    End Property
    Public Property OpenLicenseManager() As Boolean
        Get
            Return m_OpenLicenseManager
        End Get
        Set(ByVal Value As Boolean)
            m_OpenLicenseManager = Value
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
        Set(ByVal Value As Boolean)
            m_ShowMessageEcheance = Value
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
    Public Property Ident() As String
        Get
            Return m_Ident
        End Get
        Set(ByVal Value As String)
            m_Ident = Value
        End Set
    End Property
    Public Property TypeLicence() As TypeLicence
        Get
            Return m_TypeLicence
        End Get
        Set(ByVal Value As TypeLicence)
            m_TypeLicence = Value
        End Set
    End Property
    Public Property AppVerName() As String
        Get
            Return m_AppVerName
        End Get
        Set(ByVal Value As String)
            m_AppVerName = Value
        End Set
    End Property
    Public Property EnabledBtnLicenseManager() As Boolean
        Get
            Return m_EnabledBtnLicenseManager
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledBtnLicenseManager = Value
            ' The setter also enables or disables the licence button directly, so a change takes
            ' effect even while the form is open. Load never resets it.
            BtnLicense.Enabled = Value
        End Set
    End Property
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim AssyTitle As String
        Dim sAppTitle As String
        Const sAppFullTitle As String = "Plugin pour Autocad 2018-2024"
        ' Must run first, because every line below reads fields that InitStatus fills.
        InitStatus()
        ' If the assembly has a title, the caption uses the licence title; otherwise it falls back
        ' to the assembly file name without its extension.
        If My.Application.Info.Title <> "" Then
            AssyTitle = m_LicenceTitle
        Else
            AssyTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        sAppTitle = String.Empty
        ' Valid keeps the suffix empty and sets a white label. A status not listed here keeps both
        ' the empty suffix and the label's existing colour.
        Select Case m_LicenceStatus
            Case LicStatus.Valid
                LblInfoLicense.BackColor = System.Drawing.Color.White
            Case LicStatus.Invalid
                sAppTitle = " ( Licence Invalide )"
                LblInfoLicense.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
            Case LicStatus.Expired
                sAppTitle = " ( Licence Expirée )"
                LblInfoLicense.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
            Case LicStatus.Essais
                sAppTitle = " ( Version d'essais de 90 Jours )"
                LblInfoLicense.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        End Select
        Me.Text = String.Format("À propos de {0} {1}", AssyTitle, sAppTitle)
        With My.Application.Info.Version
            Dim sVersion As String
            sVersion = String.Format("{0}.{1}.{2}", .Major, Format(.Minor, "00"), Format(.Build, "00"))
            Me.LblTitle.Text = m_LicenceTitle
            Me.LblProductName.Text = sAppFullTitle
            Me.LblSELREVELVersion.Text = "Assembly Version : " & sVersion
        End With
        Me.LblBuildVersion.Text = "Build Version : " & My.Application.Info.Version.ToString
        Me.LblCopyright.Text = My.Application.Info.Copyright

        Me.LblInfoLicense.Text = Me.m_InfoLicense
        Me.LblAddInVersion.Text = "Plugin Version : " + m_AddInVersion
        Me.CkEndOfEcheance.Checked = m_ShowMessageEcheance
        Dim LicMng As New CsLicenceManager(False, False)
        ' Replaces any Ident set before Load. The flag passed to GetIdent comes from HKLM and
        ' defaults to True when the value is absent.
        Me.m_Ident = LicMng.GetIdent(False, CsRegistre.GetRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "Ident", True))
        Dim FTPCon As New FtpConnect(FtpConnect.ConnectOptions.FTP_Licence)
    End Sub
    Private Sub InitStatus()
        ' A missing registry value yields an empty string, so the plugin version label then shows
        ' only its prefix.
        m_AddInVersion = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSAPPLICATION", "AppVersion", String.Empty, False)
        m_AppVerName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSAPPLICATION", "AppVerName", String.Empty, False)
        Dim LicMng As New CsLicenceManager(False, False)
        ' Runs before the status, trial days and type are read from this same manager instance.
        LicMng.GetValidLicence()
        m_LicenceStatus = LicMng.LicenceStatus
        ' Defaults to True, so the reminder checkbox starts ticked when no value has been stored.
        m_ShowMessageEcheance = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "Licence\SELREVEL", "ShowMessageEcheance", True)
        m_DayEvaluation = LicMng.GetEndOfTrialDays
        m_TypeLicence = LicMng.Type_Licence
        ' The solo type gets a fixed display title. Every other type uses its enum member name.
        If m_TypeLicence = TypeLicence.SELREVEL_Solo Then
            Me.m_LicenceTitle = "SELREVEL (BelriRix)"
        Else
            Me.m_LicenceTitle = m_TypeLicence.ToString
        End If
        Select Case LicMng.LicenceStatus
            Case LicStatus.Valid
                ' Fixed licences show the subscription due date and Location licences show the
                ' expiry date. Any other type code leaves m_InfoLicense unchanged.
                Select Case LicMng.TypeCode_Licence
                    Case TypeCodeLicence.Fixed
                        Me.m_InfoLicense = "Licence " & m_LicenceTitle & " Valide(Fixe)" & vbCrLf & _
                                           "Echéance souscription : " & LicMng.DateEcheance.ToShortDateString
                    Case TypeCodeLicence.Location
                        Me.m_InfoLicense = "Licence " & m_LicenceTitle & " Valide (Location)" & vbCrLf & _
                                           "Expiration : " & LicMng.DateEcheance.ToShortDateString
                End Select
            Case LicStatus.Invalid
                Me.m_InfoLicense = "Licence " & m_LicenceTitle & " Non Valide !."
            Case LicStatus.Expired
                Me.m_InfoLicense = "Licence " & m_LicenceTitle & " Expirée !." & vbCrLf & _
                    "Expirée le : " & LicMng.DateEcheance.ToShortDateString
            Case LicStatus.Essais
                ' DayEvaluation returns the field set from GetEndOfTrialDays above; for example,
                ' 12 gives "Reste 12 jours".
                Me.m_InfoLicense = "Version d'essais ... " & vbCrLf & _
                                   "Reste " & Me.DayEvaluation.ToString + " jours"
        End Select
    End Sub
    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The checkbox state is written only when a button is pressed. Closing the window another
        ' way keeps the previous stored value.
        m_ShowMessageEcheance = CkEndOfEcheance.Checked
        Call CsRegistre.SetXRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "ShowMessageEcheance", m_ShowMessageEcheance)
        Me.Close()
    End Sub
    Private Sub BtnLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLicense.Click
        m_ShowMessageEcheance = CkEndOfEcheance.Checked
        Call CsRegistre.SetXRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "ShowMessageEcheance", m_ShowMessageEcheance)
        ' Closing happens before the launch, and the handler keeps running to start the executable
        ' afterwards.
        Me.Close()
        Dim pStrExeFile As String = System.IO.Path.Combine(CsFileFolder.GetAppPath, "DorriRia.exe")
        ' If the file is absent, the form still closes and nothing is launched, with no message
        ' shown.
        If System.IO.File.Exists(pStrExeFile) = True Then
            Dim p As New System.Diagnostics.Process

            Call System.Diagnostics.Process.Start(pStrExeFile, "")
        End If

    End Sub
    Private Sub LinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel.LinkClicked
        ' The link is marked as visited, then the address is opened with the system's default
        ' handler.
        Me.LinkLabel.LinkVisited = True
        Process.Start("http://www.selrevel.example")
    End Sub

End Class
