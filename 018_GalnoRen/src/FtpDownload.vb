Option Compare Text

Imports System.Net
Imports System.IO
Imports System.Windows.Forms.CheckState
Imports MineNor.FtpResult
Imports MineNor.FtpProcessStatus
Imports MineNor.DsVersionIdents

Imports System.Diagnostics

''' <summary>
''' Windows form that checks for and downloads an update. It reads the installed version and licence
''' type from the registry, lists an FTP folder, downloads and parses a version XML, checks the
''' workstation ident and its expiry, picks the setup file that matches the installed version,
''' downloads it to a temp folder and starts it. Progress and cancellation arrive through the events
''' of the Ftp client below.
''' </summary>
Public Class FtpDownload
  ''' <summary>
  ''' Its ErrorMessage, StatusMessage, Transfert and TransfertCompleted events are handled at the
  ''' end of the class. TransfertCompleted is what sets m_dwnProcess to Complete or Canceled, and
  ''' both click handlers read that state after a download returns.
  ''' </summary>
  Dim WithEvents Ftp As New MineNor.FtpClient()

  Private m_Credential As NetworkCredential
  ''' <summary>
  ''' Shared by Connections and UploadFile. Each of them replaces it with a new request before use.
  ''' </summary>
  Private m_FtpRequest As FtpWebRequest
  ''' <summary>
  ''' The base address, user and password are re-read from the LocalMachine registry section at
  ''' every download click, so registry edits take effect without reopening the form.
  ''' </summary>
  Private m_FtpBaseAdresse As String
  Private m_FtpPath As String
  Private m_FtpUser As String
  Private m_FtpPass As String

  ''' <summary>
  ''' File name and server path of the setup, filled by GetInitVersion from the XML row that was
  ''' chosen. Btn2025_Click overwrites m_FileDownload with a full local path.
  ''' </summary>
  Private m_FileDownload As String
  Private m_PathDownload As String
  ''' <summary>
  ''' Always ends with a backslash (the system temp path plus SELREVEL\). This lets the code join it
  ''' with a file name using &amp; as well as Path.Combine and get the same result.
  ''' </summary>
  Private m_TempPath As String
  Private m_XmlFileVersion As String
  Private m_DownLoadFile As String
  ''' <summary>
  ''' Listing of the current FTP folder, filled and sorted by Connection. FtpFileExist and
  ''' FtpFileSize scan it without going back to the server.
  ''' </summary>
  Private m_DirDetails As List(Of MineNor.EntryInfo)
  ''' <summary>
  ''' Prefix of the status line. Ftp_Transfert rebuilds the status from it and m_DwnVersion on every
  ''' progress event.
  ''' </summary>
  Private m_StatusText As String
  Private m_Stop As Boolean

  ''' <summary>
  ''' Holds the text "Unknow" when the registry has no AppVersion. Both Shown and the download click
  ''' treat that text as "no usable version".
  ''' </summary>
  Private m_CurVersion As String
  Private m_DwnVersion As String
  ''' <summary>
  ''' Progress state of the current transfer. The click handlers set it, Ftp_TransfertCompleted sets
  ''' Complete or Canceled, and the final Select in BtnDownload_Click reads it to decide what
  ''' InstallKO means.
  ''' </summary>
  Private m_dwnProcess As MineNor.FtpProcessStatus
  Private m_TypeSetup As MineNor.sTypeSetup = MineNor.sTypeSetup.All
  ''' <summary>
  ''' Read as a DWORD in the Load event. It picks the window title, the row filter in GetInitVersion
  ''' and the server folder of the setup.
  ''' </summary>
  Private m_TypeLicence As MelviBex.TypeLicence = MelviBex.TypeLicence.None
  ''' <summary>
  ''' Starts as x86 and is only switched to x64 by GetAppVersion. Its enum name is used as text in
  ''' the row filter.
  ''' </summary>
  Private m_PlatFormSetup As MineNor.sPlatForm = MineNor.sPlatForm.x86
  ''' <summary>
  ''' Filled in Shown. GetValidIdent may strip spaces and dashes from it in place, and the stripped
  ''' form then stays for later clicks.
  ''' </summary>
  Private m_Ident As String
  Private m_Echeance As Date
  Private m_UpTodate As Boolean
  ''' <summary>
  ''' Set only by the Stop button and cleared at the start of each operation. It takes effect at the
  ''' next progress event through e.Cancel, or at the next chunk in UploadFile.
  ''' </summary>
  Private m_Cancel As Boolean
  ''' <summary>
  ''' Passed to the ident lookup so that the ident is produced with or without spaces. GetValidIdent
  ''' retries without them if the first form is not found.
  ''' </summary>
  Private m_FormatWithSpace As Boolean
  ''' <summary>
  ''' Cleared before each XML read, because ReadXml adds to rows that are already loaded.
  ''' </summary>
  Private m_DsVersionIdents As New MineNor.DsVersionIdents()
  ''' <summary>
  ''' The matching ident row. GetEcheance and GetUpToUpdate both depend on it being set first by
  ''' GetValidIdent.
  ''' </summary>
  Private m_IdentRow As MineNor.DsVersionIdents.TblIdentRow
  Private Const REG_SECTION_APPLICATION As String = "SSAPPLICATION"
  Private Const REG_SECTION_DOWNLOAD As String = "SSDOWNLOAD"
  ''' <summary>
  ''' The folder and file-name literals in Btn2025_Click repeat this same version text. Changing one
  ''' therefore means changing all three.
  ''' </summary>
  Private Const REG_LAST_FULL_VERSION As String = "2025.13.00"

#Region "Propriétés"
#End Region

#Region "Constructeur"
#End Region

#Region "Méthode"

#End Region

#Region "Events"

  ''' <summary>
  ''' Sets the idle UI and keeps the search button disabled until Shown has computed the ident. It
  ''' then loads the licence type, the installed version and the ident format flag.
  ''' </summary>
  Private Sub FtpDownload_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    ProgressBar.Value = 0
    BtnDownload.Text = "Rechercher..."
    BtnDownload.Enabled = False
    BtnStop.Text = "Stop"
    BtnStop.Visible = False

    ' An absent value gives 0, which is cast to the TypeLicence enum.
    m_TypeLicence = MelviBex.CsRegistre.GetXRegDWORD(MelviBex.RegRootKey.LocalMachine, "Licence\SELREVEL", "TypeLicence", 0)
    GetAppVersion()
    Select Case m_TypeLicence
      Case MelviBex.TypeLicence.None, MelviBex.TypeLicence.SELREVEL
        ' IIf evaluates both branches and returns Object, hence the ToString call. With version
        ' 2024.2 the title becomes "Mise à jour SELREVEL 2024.2". A licence value not listed in
        ' this Select leaves the designer title unchanged.
        Me.Text = "Mise à jour SELREVEL " + IIf(m_CurVersion = "Unknow", " (Version inconnue)", m_CurVersion).ToString
      Case MelviBex.TypeLicence.BRIROREN
        Me.Text = "Mise à jour SELREVEL/BELRIRIX " + IIf(m_CurVersion = "Unknow", " (Version inconnue)", m_CurVersion).ToString
      Case MelviBex.TypeLicence.DWGCLEANTOOLS
        Me.Text = "Mise à jour de DwgCleanTools " + IIf(m_CurVersion = "Unknow", " (Version inconnue)", m_CurVersion).ToString
    End Select

    ' Read from CurrentUser, not LocalMachine, and defaults to True when the value is absent.
    m_FormatWithSpace = MelviBex.CsRegistre.GetXRegBOOL(MelviBex.RegRootKey.CurrentUser, "Licence\SELREVEL", "FormatWithSpace", True)

  End Sub

  ''' <summary>
  ''' Runs after the form is painted. DoEvents lets the status text show before the ident lookup
  ''' blocks the UI thread.
  ''' </summary>
  Private Sub FtpDownload_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
    ' Initialise le controle.
    ChpStatus.Text = "Recherche l'identification du poste..."
    ' Rend le contrôle visible.
    Application.DoEvents()

    ' The ident is shown read-only in ChpIdent and kept in m_Ident for GetValidIdent.
    Dim LicManager As New DorriRia.CsLicenceManager(False, False) : m_Ident = LicManager.GetIdent(False, m_FormatWithSpace)
    ChpIdent.Value = m_Ident
    ' Option Compare Text makes this comparison case-insensitive, so a stored "unknow" also
    ' disables the search.
    If m_CurVersion = "Unknow" Then
      BtnDownload.Enabled = False
      ChpStatus.Text = "Identification du poste..." + m_Ident + vbCrLf + "Cliquez sur Fermer..."
    Else
      BtnDownload.Enabled = True
      ChpStatus.Text = "Identification du poste..." + m_Ident + vbCrLf + "Cliquez sur rechercher..."
    End If

    Dim mListVersion As List(Of MelviBex.CsRegistreAppInstalled.InfoApp) = MelviBex.CsRegistreAppInstalled.GetProgramInstalled("Autodesk AutoCAD 2025 -", False)
    Dim mMsg As List(Of MelviBex.CsRegistreAppInstalled.InfoApp) = MelviBex.CsRegistreAppInstalled.GetProgramInstalled("SELREVEL NET", True)
    ' Only the count of installed programs matters here. The 2025 button appears when at least one
    ' matching entry exists.
    Btn2025.Visible = mListVersion.Count > 0
  End Sub


  Private Sub BtnFermer_Click(sender As Object, e As System.EventArgs) Handles BtnFermer.Click
    Me.Close()
    Me.Dispose()
  End Sub

  ''' <summary>
  ''' Only raises the flag. The running transfer stops at its next progress event, not at once.
  ''' </summary>
  Private Sub BtnStop_Click(sender As Object, e As System.EventArgs) Handles BtnStop.Click
    m_Cancel = True
  End Sub

#End Region

  ''' <summary>
  ''' An empty AppVersion becomes the "Unknow" text. The platform is switched to x64 only when the
  ''' machine reports 64-bit and is never switched back.
  ''' </summary>
  Private Sub GetAppVersion()

    m_CurVersion = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.LocalMachine, REG_SECTION_APPLICATION, "AppVersion", String.Empty, False)
    If m_CurVersion = "" Then m_CurVersion = "Unknow"

    If MelviBex.CsRegistre.Isx64 Then m_PlatFormSetup = MineNor.sPlatForm.x64

  End Sub

  ''' <summary>
  ''' A chain of steps, each one guarded by mFtpResult = OK, so the first failure skips every later
  ''' step and falls through to the final Select. That Select maps the code to a status text and a
  ''' process state. The order of steps matters: ident, then expiry, then version row, then update
  ''' right, because each step uses fields that the previous ones set.
  ''' </summary>
  Private Sub BtnDownload_Click(sender As Object, e As System.EventArgs) Handles BtnDownload.Click

    ' Initialise la variable de résultat à l'état OK
    Dim mFtpResult As MineNor.FtpResult = MineNor.FtpResult.OK

    ' Recherche la version
    GetAppVersion()
    If (m_CurVersion = String.Empty Or m_CurVersion = "Unknow") Then mFtpResult = MineNor.FtpResult.VersionKO

    ' Contrôle si AutoCAD est lancé.
    If mFtpResult = MineNor.FtpResult.OK Then
      Dim mProcess As Process
      ' Every process named acad (lower-cased first) is checked. A file version starting with,
      ' say, R24 differs from R25 and blocks the update. R25 passes. The loop does not stop at the
      ' first hit, so several matching processes give several messages.
      For Each mProcess In Process.GetProcesses
        If mProcess.ProcessName.ToLower = "acad" Then
          If mProcess.MainModule.FileVersionInfo.FileVersion.Substring(0, 3) <> "R25" Then
            MessageBox.Show("Autocad est en cours d'utilisation !." + ControlChars.NewLine +
                          "Fermez Autocad et recommencer.", "Mise à jour SELREVEL",
                          MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mFtpResult = MineNor.FtpResult.AcadIsLaunch
          End If
        End If
      Next
    End If

    If mFtpResult = MineNor.FtpResult.OK Then

      ' RAZ status for the Download process
      m_Cancel = False

      If mFtpResult = MineNor.FtpResult.OK Then

        ' RAZ status for the Download process
        m_dwnProcess = MineNor.FtpProcessStatus.BeforeStart

        ' Read FTP parameters from the registry
        m_FtpBaseAdresse = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.LocalMachine, REG_SECTION_APPLICATION, "FtpBaseAdresse", "ftp://ftpuser@updates.example", False)
        ' An empty FtpPath is later turned into "/" by Connection.
        m_FtpPath = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.LocalMachine, REG_SECTION_APPLICATION, "FtpPath", "", False)
        m_FtpUser = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.LocalMachine, REG_SECTION_APPLICATION, "FtpUser", "ftpuser", False)
        m_FtpPass = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.LocalMachine, REG_SECTION_APPLICATION, "FtpPass", "<FTP_PASSWORD>", False)
        m_XmlFileVersion = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.LocalMachine, REG_SECTION_APPLICATION, "FtpXmlFileVersion", "UpdVersionIdent.xml", False)

        ' Dossier temporaire.
        m_TempPath = IO.Path.GetTempPath() & "SELREVEL\"
        ' DeleteTemp runs after the folder exists. This ensures that no file from an earlier run
        ' remains where the XML and the setup are about to be written.
        If Not IO.Directory.Exists(m_TempPath) Then IO.Directory.CreateDirectory(m_TempPath)
        DeleteTemp()

      End If

    End If

    If mFtpResult = MineNor.FtpResult.OK Then
      mFtpResult = Connection()
    End If

    ' Download process
    If mFtpResult = MineNor.FtpResult.OK Then

      ' Status
      ChpStatus.Text = "Contrôle de la version en cours..."
      ' Pre-set so that a missing XML entry or a failed XML download both end as NoVersion.
      mFtpResult = MineNor.FtpResult.NoVersion

      ' Vérifie si le fichier existe.
      If FtpFileExist(m_DirDetails, m_XmlFileVersion) Then

        ' Set status for the Download process
        m_dwnProcess = MineNor.FtpProcessStatus.Start
        ' During the transfer only Stop stays usable: the other buttons and the window's close box
        ' are hidden. They are restored after the final Select.
        BtnStop.Visible = True
        BtnDownload.Visible = False
        BtnFermer.Visible = False
        Btn2025.Visible = False
        ControlBox = False

        ' Status
        m_StatusText = "Recherche les informations de la mise à jour..."
        ChpStatus.Text = m_StatusText
        ' Rend le contrôle visible.
        Application.DoEvents()

        ' Download file
        If Ftp.DownloadFile(m_FtpPath & "/" & m_XmlFileVersion, FtpFileSize(m_DirDetails, m_XmlFileVersion), m_TempPath & m_XmlFileVersion, False, 1024) Then
          ' Set result
          mFtpResult = MineNor.FtpResult.OK
        End If

      End If

    End If

    ' Each of these steps runs only if the previous one returned OK. GetValidIdent sets
    ' m_IdentRow, GetEcheance reads it and sets m_Echeance, GetUpToUpdate needs both, and
    ' GetInitVersion fills m_DwnVersion for the comparison below.
    If mFtpResult = MineNor.FtpResult.OK Then
      mFtpResult = GetXmlFileVersion()
    End If

    If mFtpResult = MineNor.FtpResult.OK Then
      mFtpResult = GetValidIdent()
    End If

    If mFtpResult = MineNor.FtpResult.OK Then
      mFtpResult = GetEcheance()
    End If

    If mFtpResult = MineNor.FtpResult.OK Then
      mFtpResult = GetInitVersion()
    End If

    If mFtpResult = MineNor.FtpResult.OK Then
      mFtpResult = GetUpToUpdate()
    End If

    If mFtpResult = MineNor.FtpResult.OK Then
      ' This comparison is case-insensitive under Option Compare Text. An installed 2024.2 with
      ' target 2024.2 gives AlreadyUpToDate. An empty target, from GetInitVersion's fallback when
      ' no "Unknow" row exists, gives NoUpdateAvailable.
      If m_CurVersion = m_DwnVersion Then
        mFtpResult = MineNor.FtpResult.AlreadyUpToDate
        BtnDownload.Text = "Rechercher..."
      ElseIf m_DwnVersion = String.Empty Then
        mFtpResult = MineNor.FtpResult.NoUpdateAvailable
        BtnDownload.Text = "Rechercher..."
      End If
    End If

    ' The default button is No. Answering Yes turns the result back into OK, so the same version
    ' is downloaded again.
    If mFtpResult = MineNor.FtpResult.AlreadyUpToDate Then
      If MessageBox.Show("SELREVEL est à jour !." + ControlChars.NewLine +
                         "Voulez-vous réinstaller cette version ?...", "Mise à jour de SELREVEL",
                         MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
        mFtpResult = MineNor.FtpResult.OK
      End If
    End If

    If mFtpResult = MineNor.FtpResult.OK Then
      ' The server folder is replaced here by a fixed folder per licence type. None gives an empty
      ' folder, and any other value keeps the folder that Connection used.
      Select Case m_TypeLicence
        Case MelviBex.TypeLicence.None
          m_FtpPath = ""
        Case MelviBex.TypeLicence.SELREVEL
          m_FtpPath = "/data/download/SELREVEL"
        Case MelviBex.TypeLicence.DWGCLEANTOOLS
          m_FtpPath = "/data/download/DWGCLEANTOOLS"
        Case MelviBex.TypeLicence.BRIROREN
          m_FtpPath = "/data/download/BRIROREN"
      End Select

      ' Path.Combine joins with a backslash when a part does not already end in a separator. For
      ' example, /data/download/SELREVEL plus x64/Pkg plus setup.exe gives
      ' /data/download/SELREVEL\x64/Pkg\setup.exe. A part that starts with / discards the parts
      ' before it.
      Dim mDwnFileName = IO.Path.Combine(m_FtpPath, m_PathDownload, m_FileDownload)
      Dim mFileDwnLoad = IO.Path.Combine(m_TempPath, m_FileDownload)

      ' Status
      m_StatusText = "Téléchargement en cours de la mise à jour "
      ChpStatus.Text = m_StatusText + m_DwnVersion + "..."
      ' Rend le contrôle visible.
      Application.DoEvents()

      If Ftp.FileExists(mDwnFileName) Then
        ' Set status for the Download process
        m_dwnProcess = MineNor.FtpProcessStatus.Downloading
        ' Both a True and a canceled download map to InstallKO on purpose. The final Select then
        ' decides between launching, reporting a cancel or reporting a break using m_dwnProcess,
        ' which Ftp_TransfertCompleted has set.
        mFtpResult = MineNor.FtpResult.InstallKO
        ' Download file
        If Ftp.DownloadFile(mDwnFileName, mFileDwnLoad, False, 1024) Then
          mFtpResult = MineNor.FtpResult.InstallKO
        ElseIf m_dwnProcess = MineNor.FtpProcessStatus.Canceled Then
          mFtpResult = MineNor.FtpResult.InstallKO
        Else
          ' Reached when DownloadFile returns False and no cancel was recorded.
          mFtpResult = MineNor.FtpResult.DownloadSetupKO
        End If
      Else
        mFtpResult = MineNor.FtpResult.InvalidFileSetup
      End If

    End If

    ' Contrôle du résultat.
    Select Case mFtpResult
      Case MineNor.FtpResult.AcadIsLaunch
        m_dwnProcess = MineNor.FtpProcessStatus.CloseApplication
        ' The form closes, yet the UI reset lines after the Select still run on the closing form.
        Me.Close()
      Case MineNor.FtpResult.VersionKO
        m_dwnProcess = MineNor.FtpProcessStatus.CloseApplication
        ChpStatus.Text = "Version SELREVEL inconnue ou non trouvée..."
      Case MineNor.FtpResult.AlreadyUpToDate
        m_dwnProcess = MineNor.FtpProcessStatus.CloseApplication
        ChpStatus.Text = "SELREVEL est à jour..."
      Case MineNor.FtpResult.NoUpdateAvailable
        m_dwnProcess = MineNor.FtpProcessStatus.CloseApplication
        ChpStatus.Text = "Aucune mise à jour disponible..."
      Case MineNor.FtpResult.IsNotFirstDwnLoad
        m_dwnProcess = MineNor.FtpProcessStatus.CloseApplication
        ChpStatus.Text = "Aucune mise à jour disponible..." + ControlChars.NewLine +
          "Contactez le support SELREVEL <support@vendor.example> pour un contrat de support ou une souscription."
      Case MineNor.FtpResult.ConnectionKO
        m_dwnProcess = MineNor.FtpProcessStatus.BrokenDown
        ChpStatus.Text = "Erreur de Connection..."
      Case MineNor.FtpResult.LoadVersionKO
        m_dwnProcess = MineNor.FtpProcessStatus.BrokenDown
        ChpStatus.Text = "Erreur de Chargement du fichier Version..."
      Case MineNor.FtpResult.IdentKO
        m_dwnProcess = MineNor.FtpProcessStatus.CloseApplication
        ChpStatus.Text = "Aucune mise à jour disponible..."
        MessageBox.Show("L'identification de ce poste n'est pas valide ou inconnu !." + ControlChars.NewLine +
                        "Contactez le support SELREVEL <support@vendor.example>.", "Contrôle de l'identification du poste",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Case MineNor.FtpResult.LicenceIsOverExpired
        m_dwnProcess = MineNor.FtpProcessStatus.CloseApplication
        ChpStatus.Text = "Aucune mise à jour disponible..."
        MessageBox.Show("La licence de ce poste est échue le " & m_Echeance.ToString("dd.MM.yyyy") & " !." + ControlChars.NewLine +
                         "Contactez le support SELREVEL <support@vendor.example>.", "Contrôle de la licence",
                         MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Case MineNor.FtpResult.InvalidFileSetup
        m_dwnProcess = MineNor.FtpProcessStatus.BrokenDown
        ChpStatus.Text = String.Format("Le Fichier de mise à jour {0} n'existe pas ou est indisponible...", m_FileDownload)
      Case MineNor.FtpResult.DwnVersionKO
        m_dwnProcess = MineNor.FtpProcessStatus.BrokenDown
        ChpStatus.Text = "Erreur Version..."
      Case MineNor.FtpResult.NoVersion
        m_dwnProcess = MineNor.FtpProcessStatus.BrokenDown
        ChpStatus.Text = "Fichier Version introuvable..."
      Case MineNor.FtpResult.NoDatas
        m_dwnProcess = MineNor.FtpProcessStatus.BrokenDown
        ChpStatus.Text = "Fichier Version ne contient aucune Datas..."
      Case MineNor.FtpResult.DownloadSetupKO
        m_dwnProcess = MineNor.FtpProcessStatus.BrokenDown
        ChpStatus.Text = "Erreur lors du téléchargement du Fichier Setup..."
      Case MineNor.FtpResult.InstallKO
        ' If TransfertCompleted never changed the state from Downloading, none of these cases
        ' matches and the status text stays as the last progress message.
        Select Case m_dwnProcess
          Case MineNor.FtpProcessStatus.BrokenDown
            BtnDownload.Text = "Rechercher..."
            ChpStatus.Text = "Erreur de téléchargement"
          Case MineNor.FtpProcessStatus.Complete
            BtnDownload.Text = "Rechercher..."
            ChpStatus.Text = "Téléchargement Terminé"

            Dim myProcess As New Process()
            ' m_TempPath ends with a backslash, so this is the same path that the download was
            ' written to. The setup is started as a separate process, and the form closes so the
            ' installer can replace the program's files.
            Dim myProcessInfo As New ProcessStartInfo(m_TempPath & m_FileDownload)
            myProcess.StartInfo = myProcessInfo
            myProcess.Start()
            Me.Close()

          Case MineNor.FtpProcessStatus.Canceled
            BtnDownload.Text = "Rechercher..."
            ChpStatus.Text = "Téléchargement Annulé" + ControlChars.NewLine +
                             "Cliquez sur rechercher..."
        End Select

      Case MineNor.FtpResult.OK
        m_dwnProcess = MineNor.FtpProcessStatus.CloseApplication
    End Select

    ' This reset runs for every result, so the buttons hidden during the transfer come back even
    ' after a failure.
    ProgressBar.Value = 0

    BtnStop.Visible = False
    BtnDownload.Visible = True
    BtnFermer.Visible = True
    ' The install list is queried again rather than reusing the value from Shown.
    Btn2025.Visible = MelviBex.CsRegistreAppInstalled.GetProgramInstalled("Autodesk AutoCAD 2025 -", False).Count > 0
    ControlBox = True

  End Sub

  Private Function Connections() As Boolean
    Dim mUrl As String = m_FtpBaseAdresse
    If Not mUrl.EndsWith("/") Then mUrl &= "/"
    Dim mRemote As New Uri(mUrl & m_PathDownload)

    Ftp.SetConfiguration(mUrl, m_FtpUser, m_FtpPass)

    m_FtpRequest = DirectCast(WebRequest.Create(mRemote), FtpWebRequest)
    m_FtpRequest.Credentials = m_Credential
    m_FtpRequest.KeepAlive = True
    m_FtpRequest.Method = WebRequestMethods.Ftp.ListDirectory
    Try
      Dim resp As FtpWebResponse = CType(m_FtpRequest.GetResponse(), FtpWebResponse)
      resp.Close()
      Return True
    Catch ex As WebException
      Select Case ex.Status
        Case WebExceptionStatus.NameResolutionFailure
          MessageBox.Show(ex.Message, "Erreur de connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Case WebExceptionStatus.ProtocolError
          MessageBox.Show(ex.Message, "Erreur de connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Case Else
          MessageBox.Show(ex.Message, "Erreur de connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Select
    End Try
    Return False
  End Function

  ''' <summary>
  ''' Points the client at m_FtpPath, lists that folder and sorts the entries into m_DirDetails. The
  ''' result stays ConnectionKO unless the listing succeeds. Only WebException is caught; any other
  ''' exception goes up to the click handler.
  ''' </summary>
  Private Function Connection() As MineNor.FtpResult
    'Status
    ChpStatus.Text = "Connection..."
    Application.DoEvents()
    ' Initialise le résultat par défaut à Connexion KO
    Dim mFtpResult As MineNor.FtpResult = MineNor.FtpResult.ConnectionKO
    ' Si le dossier n'est pas renseigné hors type dossier
    If String.IsNullOrEmpty(m_FtpPath) Then m_FtpPath = "/"
    ' Affecte le dossier courant à la classe Ftp.
    Ftp.CurrentDirectory = m_FtpPath

    ' The base address is passed as read, without the trailing-slash fix used in Connections.
    Ftp.SetConfiguration(m_FtpBaseAdresse, m_FtpUser, m_FtpPass)
    Try
      ' Recherche l'arborescence du dossier
      m_DirDetails = Ftp.GetDirectoryDetails(m_FtpPath)
      ' Trie le tableau par Type (files then directories) and Filename
      Dim mComparer As New MineNor.EntryComparer
      ' The full range of the list is sorted. The lookups below scan it linearly, so they do not
      ' depend on this order.
      m_DirDetails.Sort(0, m_DirDetails.Count, mComparer)
      ' Change le résutat par défaut à Connexion OK
      mFtpResult = MineNor.FtpResult.OK
    Catch webEx As WebException
      Select Case webEx.Status
        Case WebExceptionStatus.NameResolutionFailure
          MessageBox.Show(webEx.Message, "Erreur de connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Case WebExceptionStatus.ProtocolError
          MessageBox.Show(webEx.Message, "Erreur de connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Case Else
          MessageBox.Show(webEx.Message, "Erreur de connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Select
    End Try

    Return mFtpResult

  End Function

  ''' <summary>
  ''' Deletes only the files directly in the temp folder; subfolders are left alone. A file that
  ''' cannot be deleted appends one error line to the status and the loop carries on, so two locked
  ''' files add the line twice.
  ''' </summary>
  Private Sub DeleteTemp()

    ' Vérifie si le dossier existe....
    If IO.Directory.Exists(m_TempPath) Then
      ' Si oui recherche tous les fichiers.....
      Dim mFichiers() As String = IO.Directory.GetFiles(m_TempPath)
      ' Vérifie s'il y a au moins un fichier....
      If mFichiers.Length > 0 Then
        ChpStatus.Text = "Suppression des Fichiers temporaires résidents..."
        ' Parcourt tous les fichiers.....
        For Each mFichier As String In mFichiers
          Try
            IO.File.Delete(mFichier)
          Catch ex As Exception
            ChpStatus.Text += vbCrLf + "Erreur de Suppression des Fichiers temporaires..."
          End Try
        Next
      End If
    End If

  End Sub

  ''' <summary>
  ''' Loads the downloaded XML into the typed DataSet. The result stays NoDatas when the file is
  ''' missing, when TblUpdate has no rows, or when ReadXml throws, and each of these cases shows its
  ''' own message. TblIdent is not checked here; GetValidIdent handles it when it is empty.
  ''' </summary>
  Private Function GetXmlFileVersion() As MineNor.FtpResult

    ' Initialise le résultat par défaut à aucune mise à jour
    Dim mFtpResult As MineNor.FtpResult = MineNor.FtpResult.NoDatas

    ' Contrôle si le fichier XML existe
    Try
      If IO.File.Exists(IO.Path.Combine(m_TempPath, m_XmlFileVersion)) Then
        ' Efface le contenu du DataSet
        m_DsVersionIdents.Clear()
        ' Ouvre le fichier XML pour remplir le DataSet
        m_DsVersionIdents.ReadXml(IO.Path.Combine(m_TempPath, m_XmlFileVersion))
        ' Vérifie s'il y a des datas
        If m_DsVersionIdents.TblUpdate.Rows.Count > 0 Then
          mFtpResult = MineNor.FtpResult.OK
        Else
          MessageBox.Show("Le Fichier <" & m_TempPath & m_XmlFileVersion & "> ne contient aucune valeur !.",
                          "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
      Else
        MessageBox.Show("Le Fichier <" & m_TempPath & m_XmlFileVersion & "> n'existe pas !.",
                        "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If
    Catch ex As Exception
      MessageBox.Show("Erreur :" + ControlChars.NewLine + ControlChars.NewLine + ex.Message,
                      "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

    Return mFtpResult

  End Function

  ''' <summary>
  ''' Chooses the update in three tiers. First it looks among rows for this licence type and
  ''' platform for one whose CurrentVersion equals the installed version. Failing that, it looks
  ''' among all rows for one whose UpdateVersion equals the installed version, which leads to the
  ''' reinstall prompt. Failing that, it uses the last row marked "Unknow". When several rows match,
  ''' the last one wins.
  ''' </summary>
  Private Function GetInitVersion() As MineNor.FtpResult

    Dim mFtpResult As MineNor.FtpResult = MineNor.FtpResult.VersionKO

    ' Initialise la variable de la version de la mise à jour
    Dim mDwnUnknowedFileName As String = String.Empty
    Dim mDwnUnknowedPathName As String = String.Empty
    Dim mDwnUnknowedVersion As String = String.Empty

    Try
      ' For a licence stored as 2 on a 64-bit machine, the filter reads TypeLicence=2 And
      ' Platform='x64'.
      Dim mCriteria As String = "TypeLicence=" & CInt(m_TypeLicence).ToString &
                                " And Platform='" & m_PlatFormSetup.ToString() & "'"
      Dim mRows As MineNor.DsVersionIdents.TblUpdateRow() = DirectCast(m_DsVersionIdents.TblUpdate.Select(mCriteria), MineNor.DsVersionIdents.TblUpdateRow())
      For Each row As MineNor.DsVersionIdents.TblUpdateRow In mRows
        ' Affecte les valeurs Inconnues par défaut
        If row.CurrentVersion = "Unknow" Then
          mDwnUnknowedVersion = row.UpdateVersion
          mDwnUnknowedFileName = row.FileName
          ' The fallback path is prefixed with the platform, while a matched row uses PathName
          ' alone.
          mDwnUnknowedPathName = row.Platform & "/" & row.PathName
        ElseIf row.CurrentVersion = m_CurVersion Then
          ' For example, installed 2024.1 with a row CurrentVersion 2024.1 and UpdateVersion
          ' 2024.2 gives a target of 2024.2.
          m_DwnVersion = row.UpdateVersion
          m_FileDownload = row.FileName
          m_PathDownload = row.PathName
          mFtpResult = MineNor.FtpResult.OK
        End If
      Next
      If mFtpResult <> MineNor.FtpResult.OK Then
        ' Covers every licence type and platform. A fallback row found here also replaces the one
        ' found in the filtered pass.
        Dim mAllRows As MineNor.DsVersionIdents.TblUpdateRow() = DirectCast(m_DsVersionIdents.TblUpdate.Select(), MineNor.DsVersionIdents.TblUpdateRow())
        For Each mRow As MineNor.DsVersionIdents.TblUpdateRow In mAllRows
          ' Affecte les valeurs inconnue par défaut
          If mRow.CurrentVersion = "Unknow" Then
            mDwnUnknowedVersion = mRow.UpdateVersion
            mDwnUnknowedFileName = mRow.FileName
            mDwnUnknowedPathName = mRow.Platform & "/" & mRow.PathName
          ElseIf mRow.UpdateVersion = m_CurVersion Then
            m_DwnVersion = mRow.UpdateVersion
            m_FileDownload = mRow.FileName
            m_PathDownload = mRow.PathName
            mFtpResult = MineNor.FtpResult.OK
          End If
        Next
      End If
      ' Always ends OK. If no "Unknow" row exists, the fields become empty and the caller reports
      ' NoUpdateAvailable. VersionKO therefore comes only from an exception.
      If mFtpResult <> MineNor.FtpResult.OK Then
        m_DwnVersion = mDwnUnknowedVersion
        m_FileDownload = mDwnUnknowedFileName
        m_PathDownload = mDwnUnknowedPathName
        mFtpResult = MineNor.FtpResult.OK
      End If
    Catch ex As Exception
      MessageBox.Show("Erreur :" + ControlChars.NewLine + ControlChars.NewLine + ex.Message,
                      "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

    Return mFtpResult

  End Function

  ''' <summary>
  ''' Looks up the ident in TblIdent exactly as it was produced. If that fails, it retries with
  ''' spaces and dashes removed, so "AB12 CD34-EF" becomes "AB12CD34EF". The first matching row
  ''' becomes m_IdentRow. An empty ident or an empty table returns IdentKO.
  ''' </summary>
  Private Function GetValidIdent() As MineNor.FtpResult
    ' Initialise la variable de retour à ident KO
    Dim mFtpResult As MineNor.FtpResult = MineNor.FtpResult.IdentKO
    ' Vérifie si l'ident n'est pas nulle.
    If m_Ident <> String.Empty Then
      ' Vérifie si le dataset est nulle.
      If m_DsVersionIdents IsNot Nothing AndAlso m_DsVersionIdents.TblIdent.Rows.Count > 0 Then
        ' Recherche l'ident du poste.
        Dim mRows As MineNor.DsVersionIdents.TblIdentRow() = DirectCast(m_DsVersionIdents.TblIdent.Select("Ident='" & m_Ident & "'"), MineNor.DsVersionIdents.TblIdentRow())
        If mRows.Length > 0 Then
          m_IdentRow = mRows(0)
          ' Initialise le résultat à Ident OK
          mFtpResult = MineNor.FtpResult.OK
        End If
        ' Si l'identification n'est pas trouvée avec les espaces, tente sans les espaces ....
        If mFtpResult <> MineNor.FtpResult.OK Then
          ' Enleve les espaces de l'Ident
          m_Ident = m_Ident.Replace(" ", "")
          m_Ident = m_Ident.Replace("-", "")
          mRows = DirectCast(m_DsVersionIdents.TblIdent.Select("Ident='" & m_Ident & "'"), MineNor.DsVersionIdents.TblIdentRow())
          If mRows.Length > 0 Then
            m_IdentRow = mRows(0)
            ' Initialise le résultat à Ident OK
            mFtpResult = MineNor.FtpResult.OK
          End If
        End If
      End If
    End If

    Return mFtpResult

  End Function

  Private Function GetEcheance() As MineNor.FtpResult

    ' Initialise la variable de retour à licence echue
    Dim mFtpResult As MineNor.FtpResult = MineNor.FtpResult.LicenceIsOverExpired
    ' Vérifie si le DataSet a été trouvé
    If m_IdentRow IsNot Nothing Then
      ' The column is read by name and converted with CDate. The result is OK only when
      ' MelviBex.CsDateConverter.DateValide accepts the date with True. Without an ident row the
      ' result is LicenceIsOverExpired.
      m_Echeance = CDate(m_IdentRow("Echéance"))
      ' Vérifie si la Date d'échéance est valide
      If MelviBex.CsDateConverter.DateValide(m_Echeance, True) Then mFtpResult = MineNor.FtpResult.OK
    End If

    Return mFtpResult

  End Function

  Private Function GetUpToUpdate() As MineNor.FtpResult

    ' Initialise la variable de retour à mise à jour non autorisée
    Dim mFtpResult As MineNor.FtpResult = MineNor.FtpResult.IsNotFirstDwnLoad
    ' Requires the row's Update flag and the same date test that GetEcheance used. Otherwise the
    ' result is IsNotFirstDwnLoad, which shows the support message.
    If m_IdentRow IsNot Nothing AndAlso
      m_IdentRow.Update AndAlso
      MelviBex.CsDateConverter.DateValide(m_Echeance, True) Then
      mFtpResult = MineNor.FtpResult.OK
    End If

    Return mFtpResult

  End Function

  ''' <summary>
  ''' Uses 1024-based thresholds. 512 gives "512 octets", and 1536 gives "1.50 Ko" with the current
  ''' culture's decimal separator. Decimals is used only in the bytes branch, and values of 1024 Go
  ''' and above give "Inconnu".
  ''' </summary>
  Private Function ConvertirBytes(Bytes As Long, Optional Decimals As Integer = 0) As String
    Select Case Bytes
      Case Is < &H400
        Return Math.Round(CDbl(Bytes), Decimals) & " octets"
      Case Is < &H100000L
        Return String.Format("{0:0.00}", Bytes / &H400) & " Ko"
      Case Is < &H40000000L
        Return String.Format("{0:0.00}", Bytes / &H100000L) & " Mo"
      Case Is < &H10000000000L
        Return String.Format("{0:0.00}", Bytes / &H40000000L) & " Go"
      Case Else
        Return "Inconnu"
    End Select
  End Function

  ''' <summary>
  ''' Matches only file entries; directories of the same name are ignored. Option Compare Text makes
  ''' the name comparison case-insensitive. An empty list gives False.
  ''' </summary>
  Private Function FtpFileExist(iList As List(Of MineNor.EntryInfo), FileName As String) As Boolean
    For Each Entry As MineNor.EntryInfo In iList
      If Entry.Type = MineNor.DirectoryEntryTypes.File AndAlso
         Entry.Filename = FileName Then Return True
    Next
    Return False
  End Function

  ''' <summary>
  ''' Returns -1 when no file entry matches, and the size of the last match when the name appears
  ''' more than once.
  ''' </summary>
  Private Function FtpFileSize(iList As List(Of MineNor.EntryInfo), FileName As String) As Long
    Dim mSize As Long = -1
    For Each Entry As MineNor.EntryInfo In iList
      If Entry.Type = MineNor.DirectoryEntryTypes.File AndAlso
         Entry.Filename = FileName Then mSize = Entry.FileSize
    Next
    Return mSize
  End Function

  ''' <summary>
  ''' Streams the local file to RemoteFilePath in chunks of Buffer bytes, processing UI messages
  ''' after each chunk so Stop can set m_Cancel. Only a WebException returns False. A file that does
  ''' not exist throws before the Try block is entered.
  ''' </summary>
  Function UploadFile(LocalFile As String, RemoteFilePath As String, Optional Buffer As Integer = 1024) As Boolean
    Dim LocalFileLength As Long = New IO.FileInfo(LocalFile).Length

    Try
      m_FtpRequest = DirectCast(WebRequest.Create(RemoteFilePath), FtpWebRequest)
      m_FtpRequest.Method = WebRequestMethods.Ftp.UploadFile
      m_FtpRequest.Credentials = New System.Net.NetworkCredential("uploaduser", "<UPLOAD_PASSWORD>")

      Using oFileStream As New System.IO.FileStream(LocalFile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, Buffer)
      Using oFileReader As New System.IO.BinaryReader(oFileStream)
      Using oStream As System.IO.Stream = m_FtpRequest.GetRequestStream()

      ' mRead starts at 1 so the loop is entered. A 2500-byte file with a 1024-byte buffer reads
      ' 1024, 1024, 452 and then 0 bytes, which ends the loop.
      Dim mBytes() As Byte = New Byte(Buffer - 1) {}, mRead As Integer = 1

      m_Cancel = False

      While (mRead > 0)
        mRead = oFileReader.Read(mBytes, 0, mBytes.Length)
        oStream.Write(mBytes, 0, mRead)
        Application.DoEvents()
        ' A stop ends the loop early, and the function still reaches Return True.
        If m_Cancel Then mRead = 0

      End While

      End Using
      End Using
      End Using
    Catch ex As WebException
      MessageBox.Show(ex.Message, "Erreur de transfert", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return False
    End Try
    Return True

  End Function

 
  Private Sub Ftp_ErrorMessage(sender As Object, e As MineNor.FtpErrorMessageEventArgs) Handles Ftp.ErrorMessage

    ' Client errors replace the status text, and DoEvents repaints it while the transfer keeps the
    ' UI thread busy.
    ChpStatus.Text = "Erreur : " + e.Message
    Application.DoEvents()
  End Sub

  Private Sub Ftp_Message(sender As Object, e As MineNor.FtpStatusMessageEventArgs) Handles Ftp.StatusMessage

    ChpStatus.Text = e.StatusMessage
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Updates the progress bar and the status line on each chunk and passes the Stop flag back to
  ''' the client through e.Cancel. A status example is the prefix, the version and "...", then on
  ''' the next line "1,50 Mo sur 10,00 Mo".
  ''' </summary>
  Private Sub Ftp_Transfert(sender As Object, e As MineNor.FtpTransfertEventArgs) Handles Ftp.Transfert

    ProgressBar.Maximum = CInt(e.Size)
    ProgressBar.Value = CInt(e.BytesTranferred)
    ProgressBar.Refresh()
    e.Cancel = m_Cancel
    ChpStatus.Text = m_StatusText + m_DwnVersion + "..." + ControlChars.NewLine &
                       String.Format("{0} sur {1}",
                                     ConvertirBytes(e.BytesTranferred, 2),
                                     ConvertirBytes(e.Size, 2))
    ' Nécessaire pour mettre à jour le texte
    Application.DoEvents()

  End Sub

  ''' <summary>
  ''' Records the outcome that the click handlers read after DownloadFile returns. The launch of the
  ''' setup depends on this event having set Complete by then.
  ''' </summary>
  Private Sub Ftp_TransfertCompleted(sender As Object, e As EventArgs) Handles Ftp.TransfertCompleted
    If Ftp.Canceled Then
      m_dwnProcess = MineNor.FtpProcessStatus.Canceled
    Else
      m_dwnProcess = MineNor.FtpProcessStatus.Complete
    End If
  End Sub

  ''' <summary>
  ''' Downloads the fixed full x64 package straight from a fixed folder, without the XML, ident,
  ''' expiry or update-right checks. It starts the package when the download completes. Here the
  ''' block applies only when an acad process whose version starts with R25 is running, which is the
  ''' reverse of the check in BtnDownload_Click.
  ''' </summary>
  Private Sub Btn2025_Click(sender As Object, e As EventArgs) Handles Btn2025.Click
    Dim mFtpResult As MineNor.FtpResult = MineNor.FtpResult.OK

    ' Contrôle si AutoCAD est lancé.
    If mFtpResult = MineNor.FtpResult.OK Then
      Dim mProcess As Process
      For Each mProcess In Process.GetProcesses
        If mProcess.ProcessName.ToLower = "acad" Then
          If mProcess.MainModule.FileVersionInfo.FileVersion.Substring(0, 3) = "R25" Then
            MessageBox.Show("Autocad est en cours d'utilisation !." + ControlChars.NewLine +
                          "Fermez Autocad et recommencer.", "Mise à jour SELREVEL",
                          MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mFtpResult = MineNor.FtpResult.AcadIsLaunch
          End If
        End If
      Next
    End If

    If mFtpResult = MineNor.FtpResult.OK Then

      ' RAZ status for the Download process
      m_Cancel = False

      If mFtpResult = MineNor.FtpResult.OK Then

        ' RAZ status for the Download process
        m_dwnProcess = MineNor.FtpProcessStatus.BeforeStart

        ' Read FTP parameters from the registry
        m_FtpBaseAdresse = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.LocalMachine, REG_SECTION_APPLICATION, "FtpBaseAdresse", "ftp://ftpuser@updates.example", False)
        ' A relative folder without a leading slash. Connection lists this folder, and the package
        ' must appear in that listing.
        m_FtpPath = "data/download/SELREVEL/Full/x64/2025.13.00"
        m_FtpUser = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.LocalMachine, REG_SECTION_APPLICATION, "FtpUser", "ftpuser", False)
        m_FtpPass = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.LocalMachine, REG_SECTION_APPLICATION, "FtpPass", "<FTP_PASSWORD>", False)
        m_DownLoadFile = "SELREVEL_2025.13.00_x64.exe"

        ' Dossier temporaire.
        m_TempPath = IO.Path.GetTempPath() & "SELREVEL\"
        ' Used only for display in the status line and in the progress text.
        m_DwnVersion = REG_LAST_FULL_VERSION
        If Not IO.Directory.Exists(m_TempPath) Then IO.Directory.CreateDirectory(m_TempPath)
        DeleteTemp()

      End If

    End If

    If mFtpResult = MineNor.FtpResult.OK Then
      mFtpResult = Connection()
    End If

    ' Download process
    If mFtpResult = MineNor.FtpResult.OK Then

      ' Status
      ChpStatus.Text = "Contrôle de la version en cours..."
      mFtpResult = MineNor.FtpResult.NoVersion

      ' Vérifie si le fichier existe.
      If FtpFileExist(m_DirDetails, m_DownLoadFile) Then

        ' Set status for the Download process
        m_dwnProcess = MineNor.FtpProcessStatus.Start

        ' Gives data/download/SELREVEL/Full/x64/2025.13.00\SELREVEL_2025.13.00_x64.exe, with a
        ' backslash before the file name.
        Dim mFtpFileName As String = IO.Path.Combine(m_FtpPath, m_DownLoadFile)
        Dim mLocalFileName As String = IO.Path.Combine(m_TempPath, m_DownLoadFile)

        BtnStop.Visible = True
        BtnDownload.Visible = False
        BtnFermer.Visible = False
        Btn2025.Visible = False
        ControlBox = False

        ' Status
        m_StatusText = "Téléchargement en cours de SELREVEL "
        ChpStatus.Text = m_StatusText + m_DwnVersion + "..."
        ' Rend le contrôle visible.
        Application.DoEvents()

        m_dwnProcess = MineNor.FtpProcessStatus.Downloading
        ' The size taken from the listing is passed so the client can report progress against a
        ' known total.
        If Ftp.DownloadFile(mFtpFileName, FtpFileSize(m_DirDetails, m_DownLoadFile), mLocalFileName, False, 1024) Then
          mFtpResult = MineNor.FtpResult.OK
        End If

      End If

    End If

    ' Contrôle du résultat si la mise à jour est arrêtée.
    If m_dwnProcess = MineNor.FtpProcessStatus.Canceled Then
      BtnDownload.Text = "Rechercher..."
      ChpStatus.Text = "Téléchargement de la version 2025 Annulée" + ControlChars.NewLine +
                       "Cliquez sur rechercher..."
    End If

    ' Rend le contrôle visible.
    Application.DoEvents()

    ' Initialise le contrôle.
    ProgressBar.Value = 0
    BtnStop.Visible = False
    BtnDownload.Visible = True
    BtnFermer.Visible = True
    ' The button is shown again unconditionally, unlike the re-query done after the other
    ' download.
    Btn2025.Visible = True
    ControlBox = True

    ' Rend le contrôle visible.
    Application.DoEvents()

    ' Both conditions are needed: the download returned True, and TransfertCompleted recorded
    ' Complete rather than Canceled.
    If mFtpResult = MineNor.FtpResult.OK AndAlso
       m_dwnProcess = MineNor.FtpProcessStatus.Complete Then

      Dim mProcessExec As New Process()

      ' m_FileDownload now holds a full local path. BtnDownload_Click only gets a plain file name
      ' back after GetInitVersion runs again.
      m_FileDownload = IO.Path.Combine(m_TempPath, m_DownLoadFile)

      If IO.File.Exists(m_FileDownload) Then

        Dim myProcessInfo As New ProcessStartInfo(m_FileDownload)
        mProcessExec.StartInfo = myProcessInfo
        mProcessExec.Start()

        ' Closes the form once the package has been started, so the installer runs on its own.
        Me.Close()

      End If

    End If


  End Sub

End Class
