Option Compare Text

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Windows
Imports FluentFTP
Imports MelviBex
Imports Selrevel.Win.FtpUtils
Imports Selrevel.Win.FtpUtils.Datas
Imports Selrevel.Win.FtpUtils.DataSet
Imports Selrevel.Win.FtpUtils.Extension
Imports Selrevel.WPF.Licence
Imports Res = Selrevel.WPF.FtpUpdate.Resources.Resources

''' <summary>
''' Interaction logic for MainWindow.xaml
''' </summary>
Partial Public Class MainWindow
Implements INotifyPropertyChanged
    ''' <summary>
    ''' Registry section names for application and download settings, kept alongside the empty
    ''' GetRegValues and SetRegValues pair in the Registre region.
    ''' </summary>
    Private Const REG_SECTION_APPLICATION As String = "APPLICATION"
    Private Const REG_SECTION_DOWNLOAD As String = "DOWNLOAD"
    Dim FtpFluent As FtpClient
    ''' <summary>
    ''' Source of the connection settings and paths that InitFtpClient copies into the m_Ftp*,
    ''' m_XmlFileVersion and m_TempPath fields; it is created once, in the constructor.
    ''' </summary>
    Private FtpUtils As Selrevel.Win.FtpUtils.FtpUtils
    ''' <summary>
    ''' Host, user and password are passed unchanged to every AsyncFtpClient built in
    ''' DownloadFileAsyncWithProgress and BtnDownload20XX_Click.
    ''' </summary>
    Dim m_FtpBaseAddress As String
    Dim m_FtpHost As String
    ''' <summary>
    ''' Remote base folder. InitFtpClient sets the default from FtpUtils, which DownloadFtpDatas
    ''' uses for the version XML; ExistMaj and DownloadMaj then overwrite it with a folder chosen by
    ''' licence type.
    ''' </summary>
    Dim m_FtpPath As String
    Dim m_FtpUser As String
    Dim m_FtpPassword As String
    ''' <summary>
    ''' File name and sub-path of the update, both taken by GetInitVersion from the chosen TblUpdate
    ''' row; DownloadMaj combines them with m_FtpPath for the remote side and with m_TempPath for
    ''' the local copy.
    ''' </summary>
    Dim m_FileDownload As String
    Dim m_PathDownload As String
    ''' <summary>
    ''' Local working folder: FindVersion creates it and DeleteTemp empties it. The installer is
    ''' launched from m_TempPath &amp; m_FileDownload with no separator added, while DownloadMaj
    ''' writes to Path.Combine of the same parts, so both name one file only when this value ends
    ''' with a separator.
    ''' </summary>
    Dim m_TempPath As String
    ''' <summary>
    ''' Name of the XML file on the server that describes licences and versions; DownloadFtpDatas
    ''' fetches it into m_TempPath and SetDatasIdents parses it.
    ''' </summary>
    Dim m_XmlFileVersion As String
    Private m_DownLoadFile As String
    Dim m_Stop As Boolean
    Dim m_Cancel As Boolean
    ''' <summary>
    ''' Installed version, or the sentinel "Unknow" when CsFileFolder.GetAppVersion returns an empty
    ''' string. Under Option Compare Text every = comparison against it ignores case.
    ''' </summary>
    Dim m_CurVersion As String
    ''' <summary>
    ''' Workstation key, stored in spaced form by the Ident setter. GetValidIdent may rewrite this
    ''' field directly without spaces and dashes, bypassing the setter, so the bound Ident text is
    ''' not refreshed.
    ''' </summary>
    Private m_Ident As String
    Private m_IdentHold As String
    Private m_TypeSetup As sTypeSetup = sTypeSetup.No
    Dim m_TypeLicence As TypeLicence = TypeLicence.Mecanique
    Dim m_TypeCodeLicence As TypeCodeLicence
    Dim m_DateEcheance As Date
    Dim m_Echeance As Date
    Dim m_FormatWithSpace As Boolean
    ''' <summary>
    ''' Version chosen for download by GetInitVersion. It stays empty when no row applies, and
    ''' BtnFind_Click compares it with m_CurVersion to decide what to offer.
    ''' </summary>
    Dim m_DwnVersion As String
    Dim m_UpTodate As Boolean
    ''' <summary>
    ''' Typed dataset holding the TblIdent and TblUpdate tables; SetDatasIdents clears and refills
    ''' it from the downloaded XML.
    ''' </summary>
    Dim m_DsVersionIdents As New DsVersionIdents
    ''' <summary>
    ''' Row for this workstation, found by GetValidIdent; GetEcheance and GetUpToUpdate read it. It
    ''' stays Nothing until an identifier matches.
    ''' </summary>
    Dim m_IdentRow As DsVersionIdents.TblIdentRow
    Dim m_DataVersion As ObservableCollection(Of VersionItem)
    Private m_Title As String
    Private m_Status As String
    Private m_PbMin As Integer
    Private m_PbMax As Integer
    Private m_PbValue As Integer
    ''' <summary>
    ''' Running status text. Each step appends a line and then copies the whole text into Status,
    ''' because changing the StringBuilder raises no PropertyChanged.
    ''' </summary>
    Private m_sb As New StringBuilder
    ''' <summary>
    ''' Cancellation source of the transfer in progress. DownloadFileAsyncWithProgress sets it and
    ''' clears it again, and BtnStop_Click cancels it; Nothing means no transfer is running.
    ''' </summary>
    Private m_cts As System.Threading.CancellationTokenSource
    ''' <summary>
    ''' UI phases, each turned into a set of button visibilities and enabled states by
    ''' SetStatusButtons.
    ''' </summary>
    Private Enum StatusButtons
        Start = 0
        Finisch = 1
        ReadyForDownload = 2
        StartDownload = 3
        StopDownload = 4
        StartInstall = 5
    End Enum
    ''' <summary>
    ''' Set once FindVersion has a dataset with rows in both tables. Later searches then skip the
    ''' process check, the temp cleanup and the XML download, and reuse the loaded data.
    ''' </summary>
    Private m_DatasLoaded As Boolean

    Public Sub New()

        InitializeComponent()

        ' Binding the window to itself makes the XAML bindings resolve against the properties
        ' below; their setters raise PropertyChanged so the view refreshes.
        Me.DataContext = Me

        MainTitle = "Mise à jour de SELREVEL NET"
        PbMin = 0
        PbMax = 100
        PbValue = 0
        Status = "..."
        ' Licence code, type and expiry come from the registry before the title is built, because
        ' the Select Case below uses m_TypeLicence.
        m_TypeCodeLicence = Registre.CsLicenceRegistre.GetTypeCodeLicence()
        m_TypeLicence = Registre.CsLicenceRegistre.GetTypeLicence()
        m_DateEcheance = Registre.CsLicenceRegistre.GetEcheanceLicence()
        GetRegValues()
        m_FormatWithSpace = Registre.CsLicenceRegistre.GetLicenceFormatWithSpace()

        m_CurVersion = CsFileFolder.GetAppVersion
        ' "Unknow" is the shared sentinel for an undetermined version: Window_Loaded disables the
        ' download button for it, and FindVersion stops with FtpClientAutocadVersion.
        If m_CurVersion = "" Then m_CurVersion = "Unknow"

        Select Case m_TypeLicence
            Case TypeLicence.Mecanique, TypeLicence.SELREVEL
                ' IIf returns Object and evaluates both branches, hence the ToString before
                ' concatenating with the resource prefix.
                Me.Title = Res.FtpDwn_Title_Main & IIf(m_CurVersion = "Unknow", Res.FtpDwn_Title_VersionUnknow, m_CurVersion).ToString

            Case TypeLicence.Petrochimie
                Me.Title = Res.FtpDwn_Title_MainBriroren & IIf(m_CurVersion = "Unknow", Res.FtpDwn_Title_VersionUnknow, m_CurVersion).ToString

            Case TypeLicence.DwgCleanTools
                Me.Title = Res.FtpDwn_Title_MainDwgCleanTools & IIf(m_CurVersion = "Unknow", Res.FtpDwn_Title_VersionUnknow, m_CurVersion).ToString

            ' For these two licence types the window keeps the title set in XAML.
            Case TypeLicence.AutoCAD
            Case TypeLicence.VersionUnknow

        End Select

        ' Runs last, so the FTP fields are filled before Window_Loaded or any button can use them.
        InitFtpClient()

    End Sub

    ''' <summary>
    ''' Builds the workstation identifier, enables the download button only when the installed
    ''' version is known, and shows the full-version button only when the installed-programs lookup
    ''' finds the product.
    ''' </summary>
    Private Sub Window_Loaded(sender As Object, e As RoutedEventArgs)

        Sb.Append(Res.FtpDwn_Status_Msg_FindIdent)
        Status = Sb.ToString

        Dim LicenceManager As New Licence.Manager.CsLicenceManager(TypeAddin.WpfFtpUpdate, TypeLicence.SELREVEL, False, False, False, False)
        ' FormatKey(" ") produces the spaced form of the key; GetValidIdent first tries this form
        ' and then the form with spaces and dashes removed.
        Ident = LicenceManager.Ident.FormatKey(" ")

        If m_CurVersion = "Unknow" Then
            BtnDownload.IsEnabled = False
            Status = Res.FtpDwn_Status_Msg_Ident & m_Ident & vbCrLf & Res.FtpDwn_Status_Msg_ClickClose
        Else
            BtnDownload.IsEnabled = True
            Status = Res.FtpDwn_Status_Msg_Ident & m_Ident & vbCrLf & Res.FtpDwn_Status_Msg_ClickFind
        End If

        Dim RevitInstalled As System.Collections.Generic.List(Of CsRegistreAppInstalled.InfoApp) = CsRegistreAppInstalled.GetProgramInstalled("Autodesk Revit 2025", False)

        Dim SelrevelInstaled As System.Collections.Generic.List(Of CsRegistreAppInstalled.InfoApp) =
            CsRegistreAppInstalled.GetProgramInstalled("SELREVEL NET", False)
        ' The button stays visible only when the lookup returns at least one entry; an empty list
        ' collapses it so it takes no layout space.
        If SelrevelInstaled.Count > 0 Then
            BtnDownload20XX.Visibility = Visibility.Visible
        Else
            BtnDownload20XX.Visibility = Visibility.Collapsed
        End If

    End Sub
#Region "Inital Values"
    ''' <summary>
    ''' Copies the FtpUtils settings into fields. m_FtpPath is only a starting value here, because
    ''' ExistMaj and DownloadMaj replace it per licence type.
    ''' </summary>
    Private Sub InitFtpClient()

        Me.FtpUtils = New Selrevel.Win.FtpUtils.FtpUtils
        With Me.FtpUtils
            m_FtpBaseAddress = .FtpBaseAddress
            m_FtpHost = .FtpHost
            m_FtpUser = .FtpUser
            m_FtpPassword = .FtpPassword

            m_FtpPath = .FtpPath    ' Mettre à jour le répertoire de base sur le FTP
            m_XmlFileVersion = .XmlFileVersion
            m_TempPath = .TempPath
        End With

    End Sub
#End Region
#Region "Registre"
    Private Sub SetRegValues()

    End Sub
    Private Sub GetRegValues()

    End Sub
#End Region
#Region "Public Properties"
    ''' <summary>
    ''' MainTitle, Ident, IdentHold, Status and DataVersion raise PropertyChanged on every set, even
    ''' when the value is unchanged, so assigning the same Status text still refreshes the binding.
    ''' </summary>
    Public Property MainTitle As String
        Get
            Return m_Title
        End Get
        Set
            m_Title = Value
            NotifyPropertyChanged("MainTitle")
        End Set
    End Property

    Public Property Ident As String
        Get
            Return m_Ident
        End Get
        Set
            m_Ident = Value
            NotifyPropertyChanged("Ident")
        End Set
    End Property
    Public Property IdentHold As String
        Get
            Return m_IdentHold
        End Get
        Set
            m_IdentHold = Value
            NotifyPropertyChanged("IdentHold")
        End Set
    End Property

    Public Property Status As String
        Get
            Return m_Status
        End Get
        Set
            m_Status = Value
            NotifyPropertyChanged("Status")
        End Set
    End Property
    Public Property PbMin As Integer
        Get
            Return m_PbMin
        End Get
        Set
            ' Object.Equals on two boxed Integers compares their values, so the notification fires
            ' only on a real change; the same rule holds for PbMax and PbValue.
            If Object.Equals(m_PbMin, Value) = False Then
                m_PbMin = Value
                NotifyPropertyChanged("PbMin")
            End If
        End Set
    End Property
    Public Property PbMax As Integer
        Get
            Return m_PbMax
        End Get
        Set
            If Object.Equals(m_PbMax, Value) = False Then
                m_PbMax = Value
                NotifyPropertyChanged("PbMax")
            End If
        End Set
    End Property
    Public Property PbValue As Integer
        Get
            Return m_PbValue
        End Get
        Set
            If Object.Equals(m_PbValue, Value) = False Then
                m_PbValue = Value
                NotifyPropertyChanged("PbValue")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter raises no notification; callers must copy its text into Status for the view to
    ''' change.
    ''' </summary>
    Public Property Sb As StringBuilder
        Get
            Return m_sb
        End Get
        Set
            m_sb = Value
        End Set
    End Property
    ''' <summary>
    ''' BtnDownload20XX_Click assigns a new collection on each click. The setter notification
    ''' rebinds the view to it, and later Add calls are reported by ObservableCollection itself.
    ''' </summary>
    Public Property DataVersion As ObservableCollection(Of VersionItem)
        Get
            Return m_DataVersion
        End Get
        Set
            m_DataVersion = Value
            NotifyPropertyChanged("DataVersion")
        End Set
    End Property
    Public ReadOnly Property CurVersion As String
        Get
            Return m_CurVersion
        End Get
    End Property
    Public Property TypeSetup As sTypeSetup
        Get
            Return m_TypeSetup
        End Get
        Set
            m_TypeSetup = Value
        End Set
    End Property
    Public ReadOnly Property TypeLicence As TypeLicence
        Get
            Return m_TypeLicence
        End Get
    End Property
    Public ReadOnly Property TypeCodeLicence As TypeCodeLicence
        Get
            Return m_TypeCodeLicence
        End Get
    End Property
    ''' <summary>
    ''' Expiry date read from the registry in the constructor, as opposed to Echeance, which
    ''' GetEcheance reads from the downloaded data.
    ''' </summary>
    Public ReadOnly Property DateEcheance As Date
        Get
            Return m_DateEcheance
        End Get
    End Property
    Public ReadOnly Property Echeance As Date
        Get
            Return m_Echeance
        End Get
    End Property
    Public ReadOnly Property FormatWithSpace As Boolean
        Get
            Return m_FormatWithSpace
        End Get
    End Property
#End Region
#Region "InfoDesktop From FTP"
    ''' <summary>
    ''' GetProcessesByName matches the process name without the .exe extension and returns an empty
    ''' array when nothing matches, so the result is True only for one or more running processes.
    ''' </summary>
    Private Function IsAutoCADRunning() As Boolean
        ' La commande Process.GetProcessesByName("acad") retourne les processus actifs d'AutoCAD
        Dim autoCadProcesses = Process.GetProcessesByName("acad")

        ' Si la longueur du tableau retourné est supérieure à 0, AutoCAD est en cours d'exécution
        Return autoCadProcesses.Length > 0
    End Function
#End Region
#Region "Check Version From Desktop"
    ''' <summary>
    ''' Sets m_FtpPath to the licence-specific remote folder and builds paths into local variables.
    ''' Result is never changed, so the caller always gets FtpClientOk; the lasting effect is the
    ''' new m_FtpPath. AutoCAD and VersionUnknow keep the previous folder.
    ''' </summary>
    Private Function ExistMaj() As FtpClientResult
        Dim Result As FtpClientResult = FtpClientResult.FtpClientOk

        Dim iFtpPath As String
        Dim iPath As String
        Dim iTempFile As String

        Select Case m_TypeLicence
            Case TypeLicence.Mecanique
                m_FtpPath = ""
            Case TypeLicence.SELREVEL
                m_FtpPath = "/data/download/SELREVEL"
            Case TypeLicence.DwgCleanTools
                m_FtpPath = "/data/download/DWGCLEANTOOLS"
            Case TypeLicence.Petrochimie
                m_FtpPath = "/data/download/BRIROREN"
            Case TypeLicence.AutoCAD
            Case TypeLicence.VersionUnknow
        End Select

        ' On Windows, Path.Combine inserts a backslash: "/data/download/SELREVEL" with "3/Setup"
        ' gives "/data/download/SELREVEL\3/Setup". DownloadMaj replaces such backslashes with
        ' slashes before using the path on FTP.
        iFtpPath = IO.Path.Combine(m_FtpPath, m_PathDownload)
        iPath = IO.Path.Combine(m_FtpPath, m_PathDownload, m_FileDownload)
        iTempFile = IO.Path.Combine(m_TempPath, m_FileDownload)

        Return Result

    End Function
#End Region
#Region "Set Bouttons"
    ''' <summary>
    ''' Visibility.Hidden keeps a button's layout space and Collapsed removes it. Every phase resets
    ''' PbValue to 0, and BtnStop is visible only in StartDownload, the one phase in which a
    ''' transfer can be cancelled.
    ''' </summary>
    Private Sub SetStatusButtons(ByVal Status As StatusButtons)

        Select Case Status
            Case StatusButtons.Start
                PbValue = 0
                BtnFind.Visibility = Visibility.Visible
                BtnFind.IsEnabled = True

                BtnClose.Visibility = Visibility.Visible
                BtnClose.IsEnabled = True

                BtnDownload.Visibility = Visibility.Collapsed
                BtnStop.Visibility = Visibility.Hidden

                BtnDownload20XX.Visibility = Visibility.Visible

            Case StatusButtons.Finisch
                PbValue = 0
                BtnFind.Visibility = Visibility.Visible
                BtnDownload.Visibility = Visibility.Collapsed
                BtnStop.Visibility = Visibility.Hidden

                BtnDownload20XX.Visibility = Visibility.Hidden

                BtnClose.IsEnabled = True

            Case StatusButtons.ReadyForDownload
                PbValue = 0
                BtnFind.Visibility = Visibility.Collapsed
                BtnDownload.Visibility = Visibility.Visible
                BtnDownload.IsEnabled = True
                BtnStop.Visibility = Visibility.Hidden

                BtnDownload20XX.Visibility = Visibility.Hidden

                BtnClose.IsEnabled = True

            Case StatusButtons.StartDownload
                PbValue = 0
                BtnFind.Visibility = Visibility.Collapsed
                BtnDownload.Visibility = Visibility.Visible
                BtnStop.Visibility = Visibility.Visible

                BtnDownload20XX.Visibility = Visibility.Hidden

                BtnDownload.IsEnabled = False
                ' Close is disabled during the transfer, so Stop is the only way to abort it from
                ' the window.
                BtnClose.IsEnabled = False

            Case StatusButtons.StopDownload
                PbValue = 0
                BtnFind.Visibility = Visibility.Visible
                BtnDownload.Visibility = Visibility.Collapsed
                BtnStop.Visibility = Visibility.Hidden

                BtnDownload20XX.Visibility = Visibility.Hidden

                BtnClose.IsEnabled = True

            Case StatusButtons.StartInstall
                PbValue = 0
                BtnFind.Visibility = Visibility.Hidden
                BtnDownload.Visibility = Visibility.Collapsed
                BtnStop.Visibility = Visibility.Hidden

                BtnDownload20XX.Visibility = Visibility.Hidden

                ' Close stays disabled while SetupFileLoaded waits before starting the installer
                ' and closing the window itself.
                BtnClose.IsEnabled = False

        End Select

    End Sub
#End Region
#Region "Boutton Close"
    Private Sub BtnClose_Click(sender As Object, e As RoutedEventArgs)
        Me.Close()

    End Sub
#End Region
#Region "Stop Download"
    ''' <summary>
    ''' Cancelling the token makes the awaited Connect or DownloadFile throw
    ''' OperationCanceledException, which DownloadMaj and Download20XX turn into
    ''' FtpClientDwnCanceled. With no transfer running, m_cts is Nothing and the click does nothing.
    ''' </summary>
    Private Sub BtnStop_Click(sender As Object, e As RoutedEventArgs)
        If m_cts IsNot Nothing Then
            m_cts.Cancel()
        End If
    End Sub
#End Region
#Region "Download from FTP"
    ''' <summary>
    ''' Picks the update among the TblUpdate rows of the current licence type, in three steps.
    ''' First, a row whose CurrentVersion equals the installed version. Next, a row whose
    ''' UpdateVersion equals it, meaning the installed version is already the target. Last, the row
    ''' marked "Unknow". In each pass a later matching row overrides an earlier one. Any exception
    ''' shows a message and returns FtpClientDwnNotVersionError.
    ''' </summary>
    Private Function GetInitVersion() As FtpClientResult
        Dim Result As FtpClientResult = FtpClientResult.FtpClientDwnNotVersionError
        Dim FileDown As String = String.Empty
        Dim PathDown As String = String.Empty
        Dim VersionDwn As String = String.Empty

        Try
            ' liste des éléments suivant choix
            Dim RowsLicence() As DsVersionIdents.TblUpdateRow
            ' The filter compares the column with the numeric enum value, for example
            ' "TypeLicence=2", so only rows of this licence type are considered.
            RowsLicence = CType(m_DsVersionIdents.TblUpdate.Select("TypeLicence=" & CInt(m_TypeLicence).ToString()),
                                    DsVersionIdents.TblUpdateRow())
            For Each row As DsVersionIdents.TblUpdateRow In RowsLicence
                ' Rows marked "Unknow" are remembered as the fallback in both passes; their path
                ' is prefixed with AddinVersion, so AddinVersion 3 and PathName "Setup" give
                ' "3/Setup".
                If row.CurrentVersion = "Unknow" Then
                    VersionDwn = row.UpdateVersion
                    FileDown = row.FileName
                    PathDown = row.AddinVersion.ToString & "/" & row.PathName
                ElseIf row.CurrentVersion = m_CurVersion Then
                    m_DwnVersion = row.UpdateVersion
                    m_FileDownload = row.FileName
                    m_PathDownload = row.PathName
                    Result = FtpClientResult.FtpClientOk
                End If
            Next

            ' liste si mise à jour manuelle
            If Result = FtpClientResult.FtpClientOk Then Exit Try
            For Each row As DsVersionIdents.TblUpdateRow In RowsLicence
                If row.CurrentVersion = "Unknow" Then
                    VersionDwn = row.UpdateVersion
                    FileDown = row.FileName
                    PathDown = row.AddinVersion.ToString & "/" & row.PathName
                ElseIf row.UpdateVersion = m_CurVersion Then
                    m_DwnVersion = row.UpdateVersion
                    m_FileDownload = row.FileName
                    m_PathDownload = row.PathName
                    Result = FtpClientResult.FtpClientOk
                End If
            Next

            If Result = FtpClientResult.FtpClientOk Then Exit Try

            ' Fallback: the last "Unknow" row wins. When there is none, all three fields become
            ' empty but the result is still FtpClientOk, and BtnFind_Click then reports that no
            ' update is available.
            m_DwnVersion = VersionDwn
            m_FileDownload = FileDown
            m_PathDownload = PathDown

            Result = FtpClientResult.FtpClientOk

        Catch ex As Exception
            MessageBox.Show(Res.FtpDwn_Msg_Error_Text & vbCrLf & vbCrLf & ex.Message,
                            Res.FtpDwn_Msg_Error_Caption, MessageBoxButton.OK, MessageBoxImage.Error)
        End Try

        Return Result

    End Function
    ''' <summary>
    ''' Finds the workstation row by exact identifier, then again with spaces and dashes stripped,
    ''' for example "ABCD EFGH-12" becomes "ABCDEFGH12". Single quotes are doubled so the value
    ''' stays inside the filter's quoted literal. An empty identifier, a missing dataset or an empty
    ''' TblIdent returns FtpClientIdentERROR; with several matches the first row is used.
    ''' </summary>
    Private Function GetValidIdent() As FtpClientResult
        Dim Result = FtpClientResult.FtpClientIdentERROR

        If m_Ident <> String.Empty AndAlso Not m_DsVersionIdents Is Nothing AndAlso
            m_DsVersionIdents.TblIdent.Rows.Count > 0 Then

            Dim Rows() As DataRow
            Rows = m_DsVersionIdents.TblIdent.Select("Ident='" & m_Ident.Replace("'", "''") & "'")
            If Rows.Length > 0 Then
                m_IdentRow = TryCast(Rows(0), DsVersionIdents.TblIdentRow)
                Result = FtpClientResult.FtpClientOk
            End If


            If Result <> FtpClientResult.FtpClientOk Then
                ' The stripped form replaces m_Ident itself, so later calls start from it; the
                ' direct field write raises no Ident notification.
                m_Ident = m_Ident.Replace(" ", "").Replace("-", "").Trim

                Rows = m_DsVersionIdents.TblIdent.Select("Ident='" & m_Ident.Replace("'", "''") & "'")
                If Rows.Length > 0 Then
                    m_IdentRow = TryCast(Rows(0), DsVersionIdents.TblIdentRow)
                    Result = FtpClientResult.FtpClientOk
                End If
            End If


        End If

        Return Result

    End Function
    ''' <summary>
    ''' Reads the expiry from the "Echéance" column into m_Echeance, even when the date is rejected,
    ''' because ResultMaj_ formats it as dd.MM.yyyy in the expiry message. FtpClientOk requires
    ''' CsDateConverter.DateValide to accept it; otherwise the result is FtpClientNotMajAviable.
    ''' </summary>
    Private Function GetEcheance() As FtpClientResult
        Dim Result = FtpClientResult.FtpClientNotMajAviable

        If Not m_IdentRow Is Nothing Then
            m_Echeance = CType(m_IdentRow("Echéance"), Date)
            If CsDateConverter.DateValide(m_Echeance, True) Then
                Result = FtpClientResult.FtpClientOk
            End If
        End If

        Return Result

    End Function
    ''' <summary>
    ''' Returns FtpClientOk only when the row's Update flag is set and the expiry date still passes
    ''' DateValide; otherwise FtpClientNoUpToDate, which FindVersion reports as no update being
    ''' available.
    ''' </summary>
    Private Function GetUpToUpdate() As FtpClientResult
        Dim Result = FtpClientResult.FtpClientNoUpToDate

        If Not m_IdentRow Is Nothing Then
            If m_IdentRow.Update AndAlso CsDateConverter.DateValide(m_Echeance, True) Then
                Result = FtpClientResult.FtpClientOk
            End If
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Steps up by powers of 1024, for example 1536 gives "1.50 Ko", or "1,50 Ko" under a French
    ''' culture because String.Format uses the current culture. Values of 1024^4 or more give
    ''' "Inconnu", and negative values fall into the first branch.
    ''' </summary>
    Private Function ConvertirBytes(Bytes As Long, Optional Decimals As Integer = 0) As String
        Dim strBytes As String

        Select Case Bytes
            Case Is < 1024
                strBytes = Math.Round(Bytes, Decimals) & " octets"

            Case Is < 1048576
                strBytes = String.Format("{0:0.00}", Bytes / 1024) & " Ko"

            Case Is < 1073741824
                strBytes = String.Format("{0:0.00}", Bytes / 1024 / 1024) & " Mo"

            Case Is < 1099511627776
                strBytes = String.Format("{0:0.00}", Bytes / 1024 / 1024 / 1024) & " Go"

            Case Else
                strBytes = "Inconnu"
        End Select

        Return strBytes
    End Function
    ''' <summary>
    ''' Replaces the dataset content with the XML file. Clear first keeps the old rows from merging
    ''' with the new ones. Constraints are off during ReadXml so related tables can load in any
    ''' order; turning them back on validates the result, and a violation throws into the Catch.
    ''' AcceptChanges marks the loaded rows unchanged. A missing file or any exception shows a
    ''' message and returns False.
    ''' </summary>
    Private Function SetDatasIdents(XmlFile As String) As Boolean
        Dim Result As Boolean = False

        Try
            If File.Exists(XmlFile) Then
                m_DsVersionIdents.Clear()
                m_DsVersionIdents.EnforceConstraints = False
                m_DsVersionIdents.ReadXml(XmlFile)
                m_DsVersionIdents.EnforceConstraints = True
                m_DsVersionIdents.AcceptChanges()
                Result = True
            Else
                MessageBox.Show("Le Fichier <" & XmlFile & "> n'existe pas !.", "Erreur", MessageBoxButton.OK,
                                MessageBoxImage.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & vbCrLf & ex.Message, "Erreur", MessageBoxButton.OK,
                            MessageBoxImage.Error)
        End Try

        Return Result
    End Function
    ''' <summary>
    ''' Deletes the files directly inside m_TempPath, not its subfolders. A file that cannot be
    ''' deleted adds an error line and the loop continues. Status is set directly here, not through
    ''' Sb, so the next Status = Sb.ToString in FindVersion replaces these lines.
    ''' </summary>
    Private Sub DeleteTemp()
        If Directory.Exists(m_TempPath) Then
            Dim TmpFiles = Directory.GetFiles(m_TempPath)
            If TmpFiles.Length > 0 Then
                Status = Res.FtpDwn_Status_Msg_DelTempFile
                ' The loop variable named File hides System.IO.File inside the loop, hence the
                ' fully qualified call below.
                For Each File In TmpFiles
                    Try
                        System.IO.File.Delete(File)
                    Catch ex As Exception
                        Status &= vbCrLf & Res.FtpDwn_Status_Msg_DelTempFileError
                    End Try
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the length of LocalFile and returns True. Only a WebException becomes a message and
    ''' False; any other exception, for example from a missing file, propagates to the caller.
    ''' </summary>
    Public Function DownloadFtpFile(LocalFile As String, RemoteFilePath As String) As Boolean
        Dim lSize As Long

        Try
            lSize = (New IO.FileInfo(LocalFile)).Length
        Catch ex As System.Net.WebException
            MessageBox.Show(ex.Message, Res.FtpDwn_Msg_TransfertError_Text, MessageBoxButton.OK,
                            MessageBoxImage.Error)
            Return False
        End Try

        Return True
    End Function

#End Region
#Region "Result ==> process"

    ''' <summary>
    ''' Turns a client result into a status text and an FtpProcessStatus: connection, data, folder,
    ''' file and XML failures give ErrorExit, while ident, expiry, version and up-to-date outcomes
    ''' give Exit. FtpClientClosed closes the window at once. Results with no assignment return the
    ''' enum's default value.
    ''' </summary>
    Private Function ResultMaj_(iResult As FtpClientResult) As FtpProcessStatus
        Dim ProcessStatus As FtpProcessStatus

        Select Case iResult
            Case FtpClientResult.FtpClientClosed
                ProcessStatus = FtpProcessStatus.Exit
                Me.Close()
            Case FtpClientResult.FtpClientAutocadVersion
                ProcessStatus = FtpProcessStatus.Exit
                Status = Res.FtpDwn_Status_Msg_UnknowVersion
            Case FtpClientResult.FtpClientDwnUpdate
                ProcessStatus = FtpProcessStatus.Exit
                Status = Res.FtpDwn_Status_Msg_IsUpdated
            Case FtpClientResult.FtpClientDwnNoUpdate
                ProcessStatus = FtpProcessStatus.Exit
                Status = Res.FtpDwn_Status_Msg_NoUpdateAviable
            Case FtpClientResult.FtpClientNoUpToDate ' >>> Pas à jour
                ProcessStatus = FtpProcessStatus.Exit
                Status = Res.FtpDwn_Status_Msg_NoUpToDate & vbCrLf & Res.FtpDwn_Status_Msg_NoUpToDate1
            Case FtpClientResult.FtpClientNotConnection
                ProcessStatus = FtpProcessStatus.ErrorExit
                Status = Res.FtpDwn_Status_Msg_NotConnection
            Case FtpClientResult.FtpClientNotDatas
                ProcessStatus = FtpProcessStatus.ErrorExit
                Status = Res.FtpDwn_Status_Msg_NotData
            Case FtpClientResult.FtpClientIdentERROR
                ProcessStatus = FtpProcessStatus.Exit
                Status = Res.FtpDwn_Status_Msg_NotIdent
                MessageBox.Show(
                    Res.FtpDwn_Msg_NotIdent_Text & vbCrLf & Res.FtpDwn_Msg_NotIdent_Text1,
                    Res.FtpDwn_Msg_NotIdent_Caption, MessageBoxButton.OK, MessageBoxImage.Warning)
            Case FtpClientResult.FtpClientNotMajAviable
                ProcessStatus = FtpProcessStatus.Exit
                Status = Res.FtpDwn_Status_Msg_NotMajAviable
                MessageBox.Show(
                    Res.FtpDwn_Msg_NotMajAviable_Text & m_Echeance.ToString("dd.MM.yyyy") & " !." & vbCrLf &
                    Res.FtpDwn_Msg_NotMajAviable_Text1, Res.FtpDwn_Msg_NotMajAviable_Caption,
                    MessageBoxButton.OK, MessageBoxImage.Warning)
            Case FtpClientResult.FtpClientNotFtpFolder
                ProcessStatus = FtpProcessStatus.ErrorExit
                Status = String.Format(Res.FtpDwn_Status_Msg_NotFtpFolder, m_PathDownload)
            Case FtpClientResult.FtpClientNotFtpFileSetup
                ProcessStatus = FtpProcessStatus.ErrorExit
                Status = String.Format(Res.FtpDwn_Status_Msg_NotUpdateFile, m_FileDownload)
            Case FtpClientResult.FtpClientDwnNotVersionError
                ProcessStatus = FtpProcessStatus.ErrorExit
                Status = Res.FtpDwn_Status_Msg_NotVersionError
            Case FtpClientResult.FtpClientDwnNotXmlFile
                ProcessStatus = FtpProcessStatus.ErrorExit
                Status = Res.FtpDwn_Status_Msg_NotXmlFile
            Case FtpClientResult.FtpClientDwnNotXmlDataFile
                ProcessStatus = FtpProcessStatus.ErrorExit
                Status = Res.FtpDwn_Status_Msg_NotXmlDataFile
            Case FtpClientResult.FtpClientDwnNotSetupFile ' imposible de connaitre au depart
                ProcessStatus = FtpProcessStatus.ErrorExit
                Status = Res.FtpDwn_Status_Msg_NotSetupFile
            Case FtpClientResult.FtpClientDownOk
                ' ProcessStatus has not been assigned in this branch, so the inner Select sees the
                ' enum's default value.
                Select Case ProcessStatus
                    Case FtpProcessStatus.ErrorExit
                        BtnDownload.Content = Res.FtpDwn_BtnDownload_Text
                        Status = Res.FtpDwn_Status_Msg_DownloadError
                    Case FtpProcessStatus.Exit
                        BtnDownload.Content = Res.FtpDwn_BtnDownload_Text
                        Status = Res.FtpDwn_Status_Msg_DownloadFinish & vbCrLf &
                                 Res.FtpDwn_Msg_CloseWindowForInstall
                        Dim pMaj As New Process
                        ' The same concatenated temp path as in SetupFileLoaded; the download must
                        ' have written exactly this file.
                        Dim pStart As New ProcessStartInfo(m_TempPath & m_FileDownload)
                        pMaj.StartInfo = pStart
                        pMaj.Start()
                        Me.Close()
                    Case FtpProcessStatus.Cancel
                        BtnDownload.Content = Res.FtpDwn_BtnDownload_Text
                        Status = Res.FtpDwn_Status_Msg_DownloadCanceled & vbCrLf & Res.FtpDwn_Status_Msg_ClickFind
                End Select
            Case FtpClientResult.FtpClientInstallOk
            Case FtpClientResult.FtpClientDwnCanceled
                ProcessStatus = FtpProcessStatus.Cancel
                Status = Res.FtpDwn_Status_Msg_DownloadCanceled & vbCrLf & Res.FtpDwn_Status_Msg_ClickFind
            Case FtpClientResult.FtpClientAutocadInUse

            Case FtpClientResult.FtpClientOk
                ProcessStatus = FtpProcessStatus.Exit
        End Select

        Return ProcessStatus

    End Function
#End Region
#Region "Notify Property"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raised on the calling thread with the given name, which must match the bound property name
    ''' exactly for the view to refresh.
    ''' </summary>
    Private Sub NotifyPropertyChanged(PropertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(PropertyName))
    End Sub
#End Region
#Region "Task Download From Ftp"
    ''' <summary>
    ''' Downloads the version XML into m_TempPath and loads it. The old copy is deleted first so
    ''' that a failed transfer cannot leave a stale file to be parsed; if the delete fails, a
    ''' message is shown and the download overwrites the file anyway. Transfer errors and parse
    ''' errors both end as FtpClientNotDatas, success as FtpClientOk.
    ''' </summary>
    Private Async Function DownloadFtpDatas() As Task(Of FtpClientResult)
        Dim iResult As FtpClientResult = FtpClientResult.FtpClientNotConnection

        Sb.Append("Téléchargement des datas...")
        Status = Sb.ToString

        Dim sFilePath As String = IO.Path.Combine(m_TempPath, m_XmlFileVersion)

        If System.IO.File.Exists(sFilePath) Then
            Try
                System.IO.File.Delete(sFilePath)
            Catch ex As Exception
                MessageBox.Show("Erreur lors de la suppression du fichier temporaire : " & ex.Message, "Téléchargement du fichier",
                                MessageBoxButton.OK, MessageBoxImage.Error)
            End Try
        End If

        Try
            ' Appeler la méthode de téléchargement asynchrone
            Await DownloadFileAsyncWithProgress(sFilePath, Me.m_FtpPath, Me.m_XmlFileVersion)
            iResult = FtpClientResult.FtpClientOk

        Catch exs As SocketException
            MessageBox.Show("Erreur FTP : " & exs.Message, "Téléchargement du fichier",
                            MessageBoxButton.OK, MessageBoxImage.Error)
            iResult = FtpClientResult.FtpClientNotSetupFile

        Catch ex As Exception
            MessageBox.Show("Erreur FTP : " & ex.Message, "Téléchargement du fichier",
                            MessageBoxButton.OK, MessageBoxImage.Error)
            iResult = FtpClientResult.FtpClientNotSetupFile

        End Try
        ' FtpClientNotSetupFile is only an internal marker here; the caller receives
        ' FtpClientNotDatas.
        If iResult = FtpClientResult.FtpClientNotSetupFile Then
            Sb.Append(vbCrLf)
            Sb.Append("Téléchargement des datas a échoué..")
            Status = Sb.ToString
            Return FtpClientResult.FtpClientNotDatas
        End If

        If SetDatasIdents(sFilePath) Then
            Sb.Append(vbCrLf)
            Sb.Append("Téléchargement des datas Terminé..")
            Status = Sb.ToString
            Return FtpClientResult.FtpClientOk
        Else
            Return FtpClientResult.FtpClientNotDatas
        End If

    End Function
    ''' <summary>
    ''' Shared transfer routine for the XML, the update and the full versions. It cancels any
    ''' transfer still running, publishes a new token through m_cts for the Stop button, connects,
    ''' fails with FileNotFoundException when the remote file is missing, and downloads with
    ''' overwrite and no verification. Every exception, cancellation included, is rethrown to the
    ''' caller.
    ''' </summary>
    Public Async Function DownloadFileAsyncWithProgress(LocalPath As String, FtpFilePath As String, FtpFileName As String) As Task
        ' Annuler un téléchargement précédent s'il y en a un
        If m_cts IsNot Nothing Then m_cts.Cancel()
        Dim cts As New CancellationTokenSource()
        m_cts = cts

        ' Définir le chemin FTP complet
        Dim remoteFilePath = Path.Combine(FtpFilePath, FtpFileName).Replace("\", "/")

        ' Utiliser FtpClient pour gérer le transfert
        Using client As New AsyncFtpClient(m_FtpHost, m_FtpUser, m_FtpPassword)

            Try
                ' Connexion au serveur FTP
                Await client.Connect(cts.Token)

                ' Vérifie si le fichier existe
                If Not Await client.FileExists(remoteFilePath) Then
                    Throw New FileNotFoundException($"Le fichier {remoteFilePath} n'existe pas sur le serveur FTP.")
                End If

                ' Télécharger le fichier avec progression
                Dim progressHandler = New Progress(Of FtpProgress)(Sub(p)
                                                                       ' p.Progress is a percentage; on reaching 100 the
                                                                       ' bar is reset to 0 instead of staying full.
                                                                       If p.Progress = 100 Then
                                                                           ProgressBar.Value = 0
                                                                       Else
                                                                           ProgressBar.Value = CInt(p.Progress)
                                                                       End If
                                                                   End Sub)

                ' Téléchargement du fichier
                Await client.DownloadFile(LocalPath, remoteFilePath, FtpLocalExists.Overwrite, FtpVerify.None, progressHandler, cts.Token)

            Catch ex As Exception
                Throw
            Finally
                ' Nettoyer le token après usage
                cts.Dispose()
                ' A newer call may already have replaced m_cts with its own source; it is cleared
                ' only when it is still this one, so Stop keeps working for the newer transfer.
                If m_cts Is cts Then m_cts = Nothing
            End Try
        End Using
    End Function

#End Region

#Region "Maj Datas Ident"
    ''' <summary>
    ''' Runs the search as a chain of stages, each only while iResult is FtpClientOk: version check,
    ''' process check, temp cleanup, XML download, data check, identifier, expiry, version choice
    ''' and permission. The first failing code is returned and resets the buttons to Start. Status
    ''' is rebuilt from Sb, which is cleared at the start.
    ''' </summary>
    Private Async Function FindVersion() As Task(Of FtpClientResult)
        Dim iResult As FtpClientResult = FtpClientResult.FtpClientOk

        Sb.Clear()
        Status = Sb.ToString

        CsFileFolder.GetAppVersion()
        ' An empty or "Unknow" m_CurVersion (matched case-insensitively under Option Compare Text)
        ' stops the chain with FtpClientAutocadVersion.
        If m_CurVersion = String.Empty Or m_CurVersion = "Unknow" Then
            iResult = FtpClientResult.FtpClientAutocadVersion
        End If

        If iResult = FtpClientResult.FtpClientOk And Not m_DatasLoaded Then
            ' Every process named acad shows its own warning, and the result becomes
            ' FtpClientAutocadInUse, which BtnFind_Click reports as a cancelled update.
            For Each P As Process In Process.GetProcesses
                If P.ProcessName.Equals("Acad", StringComparison.CurrentCultureIgnoreCase) Then
                    MessageBox.Show(
                        Res.FtpDwn_Msg_AutocadInUse_Txt & vbCrLf & Res.FtpDwn_Msg_AutocadInUse_Txt1,
                        Res.FtpDwn_Msg_AutocadInUse_Caption, MessageBoxButton.OK, MessageBoxImage.Warning)

                    iResult = FtpClientResult.FtpClientAutocadInUse
                End If
            Next
        End If

        ' Request File To Download / get list version
        If iResult = FtpClientResult.FtpClientOk And Not m_DatasLoaded Then
            m_Cancel = False
            If iResult = FtpClientResult.FtpClientOk Then
                ' The folder is created if needed and emptied before the XML is downloaded into
                ' it.
                If Not Directory.Exists(m_TempPath) Then Directory.CreateDirectory(m_TempPath)
                DeleteTemp()
            End If
        End If

        If iResult = FtpClientResult.FtpClientOk And Not m_DatasLoaded Then
            GetRegValues()

            iResult = Await DownloadFtpDatas()
        End If

        If iResult = FtpClientResult.FtpClientOk Then
            ' Both tables must hold rows. This check also runs when m_DatasLoaded was already set,
            ' against the cached dataset, and it is where m_DatasLoaded becomes True.
            If m_DsVersionIdents.TblIdent.Rows.Count > 0 AndAlso m_DsVersionIdents.TblUpdate.Rows.Count > 0 Then
                ' StartDownload shows Stop and disables Close until a later SetStatusButtons call
                ' changes the phase.
                SetStatusButtons(StatusButtons.StartDownload)
                Sb.Append(vbCrLf)
                Sb.Append(Res.BtnDwn_Status_FindInfosMaj)
                Status = Sb.ToString
                m_DatasLoaded = True
                iResult = FtpClientResult.FtpClientOk
            Else
                iResult = FtpClientResult.FtpClientNotDatas
            End If
        End If

        If iResult = FtpClientResult.FtpClientOk Then
            Sb.Append(vbCrLf)
            Sb.Append("Contrôle l'Identification du poste...")
            Status = Sb.ToString
            iResult = GetValidIdent()
        End If
        ' get Echeance From Ident Info
        If iResult = FtpClientResult.FtpClientOk Then
            Sb.Append(vbCrLf)
            Sb.Append("Contrôle la date d'Echéance...")
            Status = Sb.ToString
            iResult = GetEcheance()
        End If

        If iResult = FtpClientResult.FtpClientOk Then
            Sb.Append(vbCrLf)
            Sb.Append("Recherche une mise à jour...")
            Status = Sb.ToString
            iResult = GetInitVersion()
        End If

        If iResult = FtpClientResult.FtpClientOk Then
            ' FtpClientOk here means the workstation may update, and m_DwnVersion holds the
            ' version chosen by GetInitVersion; FtpClientNoUpToDate is passed back to the caller.
            iResult = GetUpToUpdate()
            If iResult = FtpClientResult.FtpClientNoUpToDate Then ' >>> Pas à jour
                Sb.Append(vbCrLf)
                Sb.Append("Mise à jour non disponible...")
                Status = Sb.ToString
            Else
                Sb.Append(vbCrLf)
                Sb.Append("Mise à jour disponible...")
                Status = Sb.ToString
            End If
        End If

        If iResult <> FtpClientResult.FtpClientOk Then SetStatusButtons(StatusButtons.Start)

        Return iResult

    End Function
#End Region
#Region "Task Download Maj"
    ''' <summary>
    ''' Downloads the chosen update into m_TempPath. The remote folder is picked by licence type,
    ''' the transfer is awaited, and the outcome is mapped: cancellation gives FtpClientDwnCanceled,
    ''' any other exception FtpClientNotSetupFile, success FtpClientDownOk. The initial value is
    ''' always replaced, and each outcome appends its own status line.
    ''' </summary>
    Private Async Function DownloadMaj() As Task(Of FtpClientResult)
        Dim iResult As FtpClientResult = FtpClientResult.FtpClientDwnNotSetupFile

        Select Case m_TypeLicence
            Case TypeLicence.Mecanique
                m_FtpPath = ""
            Case TypeLicence.SELREVEL
                m_FtpPath = "/data/download/SELREVEL"
            Case TypeLicence.DwgCleanTools
                m_FtpPath = "/data/download/DWGCLEANTOOLS"
            Case TypeLicence.Petrochimie
                m_FtpPath = "/data/download/BRIROREN"
            Case TypeLicence.AutoCAD
            Case TypeLicence.VersionUnknow
        End Select

        ' Example: m_FtpPath "/data/download/BRIROREN" and m_PathDownload "3/Setup" give
        ' "/data/download/BRIROREN/3/Setup" once the backslash inserted by Path.Combine is
        ' replaced.
        Dim iFtpPath As String = IO.Path.Combine(m_FtpPath, m_PathDownload).Replace("\", "/")
        Dim iPath As String = IO.Path.Combine(m_FtpPath, m_PathDownload, m_FileDownload).Replace("\", "/")
        ' The local file name is the remote file name, so a new download overwrites any earlier
        ' copy in the temp folder.
        Dim iTempFile As String = IO.Path.Combine(m_TempPath, m_FileDownload)

        ' Sb is cleared, so the status shows only the download lines, not the search trace.
        Sb.Clear()
        Sb.Append(Res.FtpDwn_Status_Msg_DownloadMaj & " " & m_DwnVersion & "...")
        Status = Sb.ToString

        Try
            ' Appeler la méthode de téléchargement asynchrone
            Await DownloadFileAsyncWithProgress(iTempFile, iFtpPath, m_FileDownload)
            iResult = FtpClientResult.FtpClientDownOk

        Catch exs As OperationCanceledException
            iResult = FtpClientResult.FtpClientDwnCanceled

        Catch exs As SocketException
            iResult = FtpClientResult.FtpClientNotSetupFile

        Catch ex As Exception
            iResult = FtpClientResult.FtpClientNotSetupFile

        End Try

        Select Case iResult
            Case FtpClientResult.FtpClientDwnCanceled
                Sb.Append(vbCrLf)
                Sb.Append(Res.FtpDwn_Status_Msg_DownloadCanceled & vbCrLf &
                          Res.FtpDwn_Status_Msg_ClickFind)
                Status = Sb.ToString
            Case FtpClientResult.FtpClientNotSetupFile
                Sb.Append(vbCrLf)
                Sb.Append("Téléchargement de la mise à jour a échoué...")
                Status = Sb.ToString
            Case FtpClientResult.FtpClientDownOk
                Sb.Append(vbCrLf)
                Sb.Append("Téléchargement des datas Terminé..")
                Status = Sb.ToString
        End Select

        Return iResult

    End Function
#End Region
#Region "Boutton Find"
    ''' <summary>
    ''' Runs FindVersion, then chooses what to offer by comparing m_DwnVersion with m_CurVersion. A
    ''' newer version moves the UI to ReadyForDownload; equal versions go through ExistMaj and a
    ''' prompt to download again; an empty version reports that no update is available. iStatus
    ''' stays Cancel unless the search returned FtpClientOk.
    ''' </summary>
    Private Async Sub BtnFind_Click(sender As Object, e As RoutedEventArgs)
        Dim iResult As FtpClientResult = Await FindVersion()
        Dim iStatus As UpdateProcess = UpdateProcess.Cancel

        Select Case iResult
            Case FtpClientResult.FtpClientAutocadInUse
                SetStatusButtons(StatusButtons.Start)
                Status = Res.FtpDwn_Status_Msg_UpdateCanceled & vbCrLf &
                         Res.FtpDwn_Status_Msg_ClickFind
        End Select

        If iResult = FtpClientResult.FtpClientOk Then
            Dim IsUpdated As Boolean = True

            ' Select Case True takes the first Case expression that is True, so equality is tested
            ' before emptiness. Example: current "2.1" with "2.1" gives None, "" gives Cancel,
            ' "2.2" gives UpdateCurrentVersion.
            Select Case IsUpdated
                Case m_DwnVersion = m_CurVersion
                    iStatus = UpdateProcess.None
                Case m_DwnVersion = String.Empty
                    Status = Res.FtpDwn_Status_Msg_NoUpdateAviable
                    iStatus = UpdateProcess.Cancel
                    SetStatusButtons(StatusButtons.Start)
                Case m_DwnVersion <> m_CurVersion
                    Status = String.Format(Res.FtpDwn_Status_Msg_UpdateAviable,
                                           m_DwnVersion) & vbCrLf & Res.FtpDwn_Status_Msg_DownLoadUpdate
                    iStatus = UpdateProcess.UpdateCurrentVersion
                Case Else
                    Status = Res.FtpDwn_Status_Msg_UnknowVersion
                    iStatus = UpdateProcess.Cancel
            End Select
        End If

        ' For this result with matching versions, the Mecanique licence gets only an information
        ' box, while the other three licence types are asked whether to download, and DownloadMaj
        ' runs on Yes.
        If iResult = FtpClientResult.FtpClientDwnUpdate And iStatus = UpdateProcess.None Then
            Select Case m_TypeLicence
                Case TypeLicence.Mecanique
                    MessageBox.Show(
                        Res.FtpDwn_Msg_SelrevelInIsUpToDate_Txt & vbCrLf &
                        Res.FtpDwn_Msg_InIsUpToDate_Question_Maj,
                        Res.FtpDwn_Msg_SelrevelInIsUpToDate_Caption, MessageBoxButton.OK,
                        MessageBoxImage.Information)
                Case TypeLicence.SELREVEL
                    If MessageBox.Show(
                        Res.FtpDwn_Msg_SelrevelInIsUpToDate_Txt & vbCrLf &
                        Res.FtpDwn_Msg_InIsUpToDate_Question_Maj,
                        Res.FtpDwn_Msg_SelrevelInIsUpToDate_Caption, MessageBoxButton.YesNo,
                        MessageBoxImage.Question, MessageBoxResult.Yes) = MessageBoxResult.Yes Then
                        iResult = Await DownloadMaj()
                    End If
                Case TypeLicence.Petrochimie
                    If MessageBox.Show(
                        Res.FtpDwn_Msg_BrirorenInIsUpToDate_Txt & vbCrLf &
                        Res.FtpDwn_Msg_InIsUpToDate_Question_Maj,
                        Res.FtpDwn_Msg_BrirorenInIsUpToDate_Caption, MessageBoxButton.YesNo,
                        MessageBoxImage.Question, MessageBoxResult.Yes) = MessageBoxResult.Yes Then
                        iResult = Await DownloadMaj()
                    End If
                Case TypeLicence.DwgCleanTools
                    If MessageBox.Show(
                        Res.FtpDwn_Msg_DwgInIsUpToDate_Txt & vbCrLf &
                        Res.FtpDwn_Msg_InIsUpToDate_Question_Maj,
                        Res.FtpDwn_Msg_DwgInIsUpToDate_Caption, MessageBoxButton.YesNo,
                        MessageBoxImage.Question, MessageBoxResult.Yes) = MessageBoxResult.Yes Then
                        iResult = Await DownloadMaj()
                    End If
                Case TypeLicence.AutoCAD
                Case TypeLicence.VersionUnknow

            End Select

        End If

        ' Versions already match: ExistMaj first sets m_FtpPath, then the user may download the
        ' same version again; Yes downloads and passes the result to SetupFileLoaded, No returns
        ' the buttons to Start.
        If iResult = FtpClientResult.FtpClientOk And iStatus = UpdateProcess.None Then
            ' ctrl si fichier Mise à jour existe
            Dim Result = ExistMaj()
            Select Case Result
                Case FtpClientResult.FtpClientOk
                    Select Case m_TypeLicence
                        Case TypeLicence.Mecanique
                            MessageBox.Show(
                                Res.FtpDwn_Msg_SelrevelInIsUpToDate_Txt & vbCrLf &
                                Res.FtpDwn_Msg_InIsUpToDate_Question_Maj,
                                Res.FtpDwn_Msg_SelrevelInIsUpToDate_Caption, MessageBoxButton.OK,
                                MessageBoxImage.Information)
                        Case TypeLicence.SELREVEL
                            If MessageBox.Show(
                                Res.FtpDwn_Msg_SelrevelInIsUpToDate_Txt & vbCrLf &
                                Res.FtpDwn_Msg_InIsUpToDate_Question_Maj,
                                Res.FtpDwn_Msg_SelrevelInIsUpToDate_Caption, MessageBoxButton.YesNo,
                                MessageBoxImage.Question, MessageBoxResult.Yes) = MessageBoxResult.Yes Then
                                iResult = Await DownloadMaj()
                                ' SetupFileLoaded is an Async Sub and is not awaited; after its
                                ' two-second delay it launches the installer and closes the
                                ' window.
                                SetupFileLoaded(iResult)
                            Else
                                SetStatusButtons(StatusButtons.Start)

                                Status = Res.FtpDwn_Status_Msg_UpdateCanceled & vbCrLf &
                                         Res.FtpDwn_Status_Msg_ClickFind
                            End If
                        Case TypeLicence.Petrochimie
                            If MessageBox.Show(
                                Res.FtpDwn_Msg_BrirorenInIsUpToDate_Txt & vbCrLf &
                                Res.FtpDwn_Msg_InIsUpToDate_Question_Maj,
                                Res.FtpDwn_Msg_BrirorenInIsUpToDate_Caption, MessageBoxButton.YesNo,
                                MessageBoxImage.Question, MessageBoxResult.Yes) = MessageBoxResult.Yes Then
                                iResult = Await DownloadMaj()
                                SetupFileLoaded(iResult)
                            Else
                                SetStatusButtons(StatusButtons.Start)

                                Status = Res.FtpDwn_Status_Msg_UpdateCanceled & vbCrLf &
                                         Res.FtpDwn_Status_Msg_ClickFind
                            End If
                        Case TypeLicence.DwgCleanTools
                            If MessageBox.Show(
                                Res.FtpDwn_Msg_DwgInIsUpToDate_Txt & vbCrLf &
                                Res.FtpDwn_Msg_InIsUpToDate_Question_Maj,
                                Res.FtpDwn_Msg_DwgInIsUpToDate_Caption, MessageBoxButton.YesNo,
                                MessageBoxImage.Question, MessageBoxResult.Yes) = MessageBoxResult.Yes Then
                                iResult = Await DownloadMaj()
                                SetupFileLoaded(iResult)
                            Else
                                SetStatusButtons(StatusButtons.Start)

                                Status = Res.FtpDwn_Status_Msg_UpdateCanceled & vbCrLf &
                                         Res.FtpDwn_Status_Msg_ClickFind
                            End If
                        Case TypeLicence.AutoCAD
                        Case TypeLicence.VersionUnknow

                    End Select
                Case FtpClientResult.FtpClientNotFtpFolder
                    SetStatusButtons(StatusButtons.Start)
                    Status = String.Format(Res.FtpDwn_Status_Msg_NotFtpFolder, m_PathDownload)
                Case FtpClientResult.FtpClientNotFtpFileSetup
                    SetStatusButtons(StatusButtons.Start)
                    Status = String.Format(Res.FtpDwn_Status_Msg_NotUpdateFile, m_FileDownload)

            End Select

        End If

        ' A newer version was found: Find is hidden and Download is shown, waiting for
        ' BtnDownloadMajAsync_Click.
        If iResult = FtpClientResult.FtpClientOk And iStatus = UpdateProcess.UpdateCurrentVersion Then
            SetStatusButtons(StatusButtons.ReadyForDownload)
        End If

        ' An identifier failure leaves iStatus at its initial Cancel, so this resets the buttons
        ' and asks the user to search again.
        If iResult = FtpClientResult.FtpClientIdentERROR And iStatus = UpdateProcess.Cancel Then
            SetStatusButtons(StatusButtons.Start)
            Status = Res.FtpDwn_Status_Msg_ClickFind
        End If

        Exit Sub

    End Sub

#End Region
#Region "Boutton Download Maj"
    ''' <summary>
    ''' Switches to StartDownload, awaits DownloadMaj, then returns every outcome to Start. On
    ''' FtpClientDownOk, SetupFileLoaded then moves the UI to StartInstall and launches the
    ''' installer; any other result passed to it only sets Start again.
    ''' </summary>
    Private Async Function BtnDownloadMajAsync_Click(sender As Object, e As RoutedEventArgs) As Task

        SetStatusButtons(StatusButtons.StartDownload)

        Dim iResult As FtpClientResult = Await DownloadMaj()

        Select Case iResult
            Case FtpClientResult.FtpClientDownOk, FtpClientResult.FtpClientInstallOk
                SetStatusButtons(StatusButtons.Start)
                SetupFileLoaded(iResult)
            Case FtpClientResult.FtpClientDwnCanceled
                SetStatusButtons(StatusButtons.Start)
            Case FtpClientResult.FtpClientNotSetupFile
                SetStatusButtons(StatusButtons.Start)
            Case Else
                SetStatusButtons(StatusButtons.Start)

        End Select

    End Function
    ''' <summary>
    ''' On FtpClientDownOk, shows the install state, waits two seconds so the message can be read,
    ''' starts the downloaded file, and closes the window. Any other result only restores the Start
    ''' buttons.
    ''' </summary>
    Private Async Sub SetupFileLoaded(sFtpClientResult As FtpClientResult)

        If sFtpClientResult = FtpClientResult.FtpClientDownOk Then
            SetStatusButtons(StatusButtons.StartInstall)
            BtnDownload.Content = Res.FtpDwn_BtnDownload_Text
            Status = Res.FtpDwn_Status_Msg_DownloadFinish & vbCrLf &
                     Res.FtpDwn_Msg_CloseWindowForInstall

            Await Task.Delay(2000)

            Dim pMaj As New Process
            ' Built by concatenation, so it names the file DownloadMaj wrote only when m_TempPath
            ' ends with a separator.
            Dim pStart As New ProcessStartInfo(m_TempPath & m_FileDownload)
            pMaj.StartInfo = pStart
            pMaj.Start()

            Me.Close()
        Else
            SetStatusButtons(StatusButtons.Start)
        End If

    End Sub
#End Region
#Region "Open Digital Locker"

    ''' <summary>
    ''' Lists the version folders under the licence's LastFull folder and records one entry per
    ''' folder that holds a file. The list, sorted descending, is offered in DlgVersionDownload, and
    ''' the chosen item is passed to Download20XX. Any FTP error shows a message and ends the
    ''' handler without a dialog.
    ''' </summary>
    Private Async Sub BtnDownload20XX_Click(sender As Object, e As RoutedEventArgs)
        ' Se connecter au serveur
        DataVersion = New ObservableCollection(Of VersionItem)()
        Dim DownLoadVersion As String = String.Empty
        Using client As New AsyncFtpClient(m_FtpHost, m_FtpUser, m_FtpPassword)
            ' This default is kept for licence types not listed in the Select Case below.
            Dim BasePath As String = "/data/download/SELREVEL"
            Select Case m_TypeLicence
                Case TypeLicence.SELREVEL
                    BasePath = "/data/download/SELREVEL/LastFull"
                Case TypeLicence.Petrochimie
                    BasePath = "/data/download/BRIROREN/LastFull"
                Case TypeLicence.DwgCleanTools
                    BasePath = "/data/download/DWGCLEANTOOLS/LastFull"
            End Select
            Try
                ' AutoConnect tries connection settings until one works, unlike the plain Connect
                ' used by DownloadFileAsyncWithProgress.
                Await client.AutoConnect()

                ' Lister les dossiers à la racine
                Dim rootItems = Await client.GetListing(BasePath)
                For Each item In rootItems
                    If item.Type = FtpObjectType.Directory Then
                        ' Lister le contenu du sous-dossier
                        DownLoadVersion = String.Empty

                        Dim subItems = Await client.GetListing(item.FullName)
                        ' The first File entry in the folder becomes the item's FileName and ends
                        ' the inner loop; directory entries before it are skipped, and a folder
                        ' with no file adds nothing.
                        For Each subItem In subItems
                            ' Vérifier si cest un fichier ZIP
                            If subItem.Type = FtpObjectType.File Then
                                DownLoadVersion = subItem.Name
                            End If
                            If Not DownLoadVersion = String.Empty Then

                                DataVersion.Add(New VersionItem() With {.Version = item.Name, .FileName = DownLoadVersion, .FtpPath = item.FullName})
                                Exit For
                            End If
                        Next
                    End If
                Next

                ' Déconnexion
                Await client.Disconnect()
            Catch ex As Exception
                MessageBox.Show("Erreur FTP : " & ex.Message, "Téléchargement du fichier",
                                MessageBoxButton.OK, MessageBoxImage.Error)
                ' Return inside Using still disposes the client; items added before the error stay
                ' in DataVersion, but no dialog is shown.
                Return
            End Try
        End Using

        Dim DownLoadVersion20XX As VersionItem = Nothing

        If DataVersion.Count = 0 Then
            MessageBox.Show("Aucune version disponible", "Information", MessageBoxButton.OK, MessageBoxImage.Information)
        Else
            ' Ouvrir le dialogue pour choisir la version
            Dim orderedList = New ObservableCollection(Of VersionItem)(DataVersion.OrderByDescending(Function(x) x.Version).ToList())

            Dim versionDialog = New DlgVersionDownload(m_TypeLicence) With {
                .DataVersion = orderedList,
                .Owner = Me,
                .WindowStartupLocation = WindowStartupLocation.CenterOwner
            }

            ' ShowDialog returns a Nullable(Of Boolean); only True selects an item, while False or
            ' Nothing leaves DownLoadVersion20XX as Nothing.
            Dim copySelection = versionDialog.ShowDialog()
            If copySelection = True Then
                DownLoadVersion20XX = versionDialog.SelectedVersionItem
            End If
        End If

        If DownLoadVersion20XX IsNot Nothing Then
            ' Download20XX is an Async Sub and is not awaited, so this handler ends while the
            ' transfer continues.
            Download20XX(DownLoadVersion20XX)
        End If

    End Sub

    ''' <summary>
    ''' Downloads the chosen full version into the user's Downloads folder, then offers to start it.
    ''' Cancellation deletes the partial file; other failures leave it in place. Yes starts the file
    ''' and closes the window, No or any failure returns the buttons to Start.
    ''' </summary>
    Private Async Sub Download20XX(DownLoadVersion As VersionItem)

        SetStatusButtons(StatusButtons.StartDownload)
        Dim iResult As FtpClientResult

        Sb.Clear()
        Sb.Append($"Téléchargement de la version complète {DownLoadVersion.Version}")
        Status = Sb.ToString

        ' Démarrer le téléchargement
        iResult = FtpClientResult.FtpClientDwnNotSetupFile
        Dim userProfileFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        ' The folder is built as UserProfile\Downloads, not looked up as a known folder, so a
        ' relocated Downloads folder is not followed.
        Dim downloadsFolder As String = Path.Combine(userProfileFolder, "Downloads")
        Dim DestinationFile As String = Path.Combine(downloadsFolder, DownLoadVersion.FileName)

        Try
            ' Appeler la méthode de téléchargement asynchrone
            Await DownloadFileAsyncWithProgress(DestinationFile, DownLoadVersion.FtpPath, DownLoadVersion.FileName)
            iResult = FtpClientResult.FtpClientDownOk

        Catch exs As OperationCanceledException
            iResult = FtpClientResult.FtpClientDwnCanceled
            Sb.Append(vbCrLf)
            Sb.Append("Téléchargement annulé..")
            Status = Sb.ToString

            If File.Exists(DestinationFile) Then
                File.Delete(DestinationFile)
            End If

        Catch exs As SocketException
            iResult = FtpClientResult.FtpClientNotSetupFile
            Sb.Append(vbCrLf)
            Sb.Append("Téléchargement a échoué..")
            Status = Sb.ToString
            ' The SocketException path ends with FtpClientNotDatas, replacing the value set above;
            ' either way it is not FtpClientDownOk, so the buttons go back to Start.
            iResult = FtpClientResult.FtpClientNotDatas

        Catch ex As Exception
            iResult = FtpClientResult.FtpClientNotSetupFile
            Sb.Append(vbCrLf)
            Sb.Append("Téléchargement a échoué.. " & ex.Message)
            Status = Sb.ToString

        End Try

        If iResult = FtpClientResult.FtpClientDownOk Then
            Sb.Append(vbCrLf)
            Sb.Append("Téléchargement terminé..")
            Status = Sb.ToString
        End If

        ' Proposer le lancement de l'exécutable
        If iResult = FtpClientResult.FtpClientDownOk Then
            ' The file is started only after the user confirms; closing the window afterwards
            ' leaves the started process running on its own.
            If MessageBox.Show($"Le téléchargement de la version complète {DownLoadVersion.Version} est terminé. Voulez-vous lancer l'installation ?", "Téléchargement terminé", MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                Dim setupProcess As New Process()
                Dim startInfo As New ProcessStartInfo(DestinationFile)
                setupProcess.StartInfo = startInfo
                setupProcess.Start()

                ' Fermer la fenêtre
                Me.Close()
            Else
                ' Laisser la fenêtre ouverte
                SetStatusButtons(StatusButtons.Start)
            End If

        Else
            SetStatusButtons(StatusButtons.Start)
        End If


    End Sub

#End Region
End Class
