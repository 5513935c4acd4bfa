' Code-behind for a dialog that publishes drawing layouts as PDF files. The constructor loads
' network root defaults. Load and Shown then both run InitList and SetValues, and Shown finishes
' with SetEnabled. SetValues fills the root and IP boxes from the registry or from defaults, then
' calls SetSubStringValues. That method turns the drawing's folder, taken relative to the server
' root, into a target PDF path under the NAS root. SetPdfFileNameToPrint rebuilds that same target
' from whatever file name the user typed. Option Compare Text makes the = and <> string tests
' below case-insensitive.
Option Compare Text

Imports System.IO
Imports MelviBex
Imports CsfileFolder = MelviBex.CsFileFolder
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinListView
Imports SSTree = SSAwInfragisticsShared.SSTree
Imports SSAwInfragisticsShared


Partial Public Class CFDlgPublishPdf
    Inherits System.Windows.Forms.Form

#Region "Contrôles"

#End Region

#Region "Membres"

    ' Variables membres
    Private m_IndexListOfEq As Integer = 0
    ''' <summary>
    ''' Start as empty lists so callers can read them before assigning. The property setters replace
    ''' the list object; they do not copy items into the current one.
    ''' </summary>
    Private m_Layouts As New List(Of String)
    Private m_SelectedLayouts As New List(Of String)
    Private m_LayoutsColl As New PublishLayoutsCollection
    Private m_NbSelected As Integer
    Private m_PathServer As String
    Private m_PathNas As String


#End Region

#Region "Constructeurs"

    ''' <summary>
    ''' InitializeComponent must run before any control is touched. FulldwgFileName starts empty, so
    ''' SetValues falls back to the test drawing unless a caller sets it before the form loads.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        '
        ' Requis par le concepteur de formulaires Windows
        '
        InitializeComponent()
        '
        Me.m_FulldwgFileName = String.Empty
        Me.m_FilterKeyTypes = New CsPlotFilterKeyTypes
        Me.m_FolderTypes = New CsPlotFolderTypes

        ' These defaults become the fallback values when SetValues reads the root paths from the
        ' registry.
        Me.m_RootPathNasClient_Default = CsNetwortUltil.GetNetWorkNasRoot(False)
        Me.m_RootPathServerClient_Default = CsNetwortUltil.GetNetWorkServerRoot(False)

        ' Shown read-only in ChpPathSupport by SetValues.
        Me.m_DirBrirorenSupport = CsNetwortUltil.GetBrirorenSupport
    End Sub

#End Region

#Region "Méthodes privées"

    ''' <summary>
    ''' Replaces every "#" in rValue with the IP text when SubsIp is True, otherwise with the root
    ''' text. Example: "#\Plans" with RootValue "\\srv" gives "\\srv\Plans".
    ''' </summary>
    Private Function ReplaceRoot(ByVal SubsIp As Boolean, ByVal rValue As String, ByVal RootValue As String, ByVal IpValue As String) As String
        If SubsIp Then
            Return rValue.Replace("#", IpValue)
        Else
            Return rValue.Replace("#", RootValue)
        End If
    End Function

#End Region

#Region "Propriétés"

    ''' <summary>
    ''' Set this before showing the form. SetSubStringValues rebuilds it from its folder plus
    ''' DwgFileName, so both must name the same file.
    ''' </summary>
    Public Property FulldwgFileName() As String
        Get
            Return m_FulldwgFileName
        End Get
        Set(ByVal Value As String)
            m_FulldwgFileName = Value
        End Set
    End Property
    Public Property DwgFileName() As String
        Get
            Return m_DwgFileName
        End Get
        Set(ByVal Value As String)
            m_DwgFileName = Value
        End Set
    End Property

    Public Property PdfFileName() As String
        Get
            Return m_PdfFileName
        End Get
        Set(ByVal Value As String)
            m_PdfFileName = Value
        End Set
    End Property

    Public Property FullPdfFileName() As String
        Get
            Return m_FullPdfFileName
        End Get
        Set(ByVal Value As String)
            m_FullPdfFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the full NAS target path, which SetSubStringValues or SetPdfFileNameToPrint compute.
    ''' </summary>
    Public Property PathPrintData() As String
        Get
            Return m_PathToPrintPdf
        End Get
        Set(ByVal Value As String)
            m_PathToPrintPdf = Value
        End Set
    End Property
    Public Property IndexListOfEq() As Integer
        Get
            Return m_IndexListOfEq
        End Get
        Set(ByVal Value As Integer)
            m_IndexListOfEq = Value
        End Set
    End Property
    ''' <summary>
    ''' Read in Form_Load to disable drawing browsing and to hide the taskbar entry, so it must be
    ''' set before Show.
    ''' </summary>
    Public Property FromAutocad() As Boolean
        Get
            Return m_FromAutocad
        End Get
        Set(ByVal Value As Boolean)
            m_FromAutocad = Value
        End Set
    End Property
    Public Property PathEquipement() As String
        Get
            Return m_PathEquipement
        End Get
        Set(ByVal Value As String)
            m_PathEquipement = Value
        End Set
    End Property
    Public Property Layouts() As List(Of String)
        Get
            Return m_Layouts
        End Get
        Set(ByVal Value As List(Of String))
            m_Layouts = Value
        End Set
    End Property
    Public Property SelectedLayouts() As List(Of String)
        Get
            Return m_SelectedLayouts
        End Get
        Set(ByVal Value As List(Of String))
            m_SelectedLayouts = Value
        End Set
    End Property
    Public Property LayoutsColl() As PublishLayoutsCollection
        Get
            Return m_LayoutsColl
        End Get
        Set(ByVal Value As PublishLayoutsCollection)
            m_LayoutsColl = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter resyncs the field from the checkbox on each read, so the checkbox is what counts.
    ''' The setter updates both.
    ''' </summary>
    Public Property IncludeLayoutName() As Boolean
        Get
            m_IncludeLayoutName = CkIncludeLayoutName.Checked
            Return m_IncludeLayoutName
        End Get
        Set(ByVal Value As Boolean)
            m_IncludeLayoutName = Value
            CkIncludeLayoutName.Checked = Value
        End Set
    End Property
#End Region

#Region "Méthode de formulaires"

#Region "Load"
    ''' <summary>
    ''' The InitList result is overwritten at 185, so the OK button ends up depending only on
    ''' whether a layout is selected after SetValues. Form_Shown later repeats this work.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnFindDwgFile.Enabled = Not Me.m_FromAutocad
        Me.ShowInTaskbar = Not Me.m_FromAutocad
        Me.BtnOk.Enabled = InitList()
        Me.SetValues(False)
        Me.BtnOk.Enabled = Me.LwLayouts.SelectedItems.Count > 0

        ' Resets the status bar to a red LED, empty text and zero progress.
        With Me.StatusBar
            .Panels.Item("BindingLed").Appearance.BackColor = Color.Red
            .Panels.Item("Status").Text = ""
            .Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
            .Refresh()
        End With
        Me.m_FormLoaded = True
    End Sub
#End Region

#Region "Show"
    ''' <summary>
    ''' Disables the tabs while the lists are being built. DoEvents lets the form paint before the
    ''' slow initialisation begins.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.TabMain.Enabled = False
        Application.DoEvents()
        With Me.StatusBar
            .Panels.Item("BindingLed").Appearance.BackColor = Color.Red
            .Panels.Item("Status").Text = "Initalise les listes..."
            .Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
            .Refresh()
        End With
        ' The status bar is refreshed before each stage so the user sees which step is running.
        Me.BtnOk.Enabled = InitList()
        With Me.StatusBar
            .Panels.Item("BindingLed").Appearance.BackColor = Color.Red
            .Panels.Item("Status").Text = "Initalise les valeurs..."
            .Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
            .Refresh()
        End With
        Me.SetValues(False)
        With Me.StatusBar
            .Panels.Item("BindingLed").Appearance.BackColor = Color.Red
            .Panels.Item("Status").Text = ""
            .Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
            .Refresh()
        End With
        ' Runs last, so BtnOk ends up reflecting root accessibility rather than the earlier
        ' selection check.
        Me.SetEnabled()
        Me.TabMain.Enabled = True
        Me.m_FormLoaded = True
    End Sub
#End Region

#End Region

#Region "Modules de formulaires"

    ''' <summary>
    ''' Uses And rather than AndAlso, so both folders are always probed. If either root is
    ''' unreachable, OK and the file group stay disabled.
    ''' </summary>
    Private Sub SetEnabled()
        Me.TabMain.Enabled = False
        Me.m_PathsIsValid = Me.FolderIsAccessible(Me.ChpRootPathServer) And Me.FolderIsAccessible(Me.ChpRootPathNas)

        Me.BtnOk.Enabled = Me.m_PathsIsValid
        Me.GrpFiles.Enabled = Me.m_PathsIsValid
        ' Both save buttons are always disabled here, whatever the outcome of the path check.
        Me.BtnSaveFolderTypes.Enabled = False
        Me.BtnSaveFilterKeyTypes.Enabled = False

        With Me.StatusBar
            If Me.m_PathsIsValid Then
                .Panels.Item("BindingLed").Appearance.BackColor = Color.Green
                .Panels.Item("Status").Text = "Les dossiers sont accessibles..."
            Else
                .Panels.Item("BindingLed").Appearance.BackColor = Color.Red
                .Panels.Item("Status").Text = "Les dossiers ne sont pas accessibles"
            End If
            .Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
            .Refresh()
        End With
        Me.TabMain.Enabled = True
    End Sub

    ''' <summary>
    ''' When DefaultValues is True, roots come from the network helper with True. Otherwise they are
    ''' read from HKCU under PCTPUBLISHPDF, using the constructor defaults as fallbacks. Any
    ''' exception shows a message box and skips the remaining steps.
    ''' </summary>
    Private Sub SetValues(ByVal DefaultValues As Boolean)
        Try
            'Path Server Racine
            If DefaultValues Then
                Me.m_RootPathServerClient = CsNetwortUltil.GetNetWorkServerRoot(True)
            Else
                Me.m_RootPathServerClient = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "PCTPUBLISHPDF", "RootPathServerClient", Me.m_RootPathServerClient_Default, False)
            End If
            ' With no drawing given, the method looks for a fixed test drawing under the server
            ' root. If it is missing, the full name stays empty and SetSubStringValues skips path
            ' derivation, though m_DwgFileName keeps the test name.
            If Me.m_FulldwgFileName = String.Empty Then
                Me.m_DwgFileName = "Type Test Publication.dwg"
                Me.m_RootPathServerTest = IO.Path.Combine(Me.m_RootPathServerClient, "BELRIRIX\Chassis Test")
                If IO.Directory.Exists(Me.m_RootPathServerTest) Then
                    Dim FullSourceFileName As String = IO.Path.Combine(Me.m_RootPathServerTest, Me.m_DwgFileName)
                    If (IO.File.Exists(FullSourceFileName)) Then
                        Me.m_FulldwgFileName = FullSourceFileName
                        Me.m_DwgFileName = IO.Path.GetFileName(Me.m_FulldwgFileName)
                    End If
                End If
            End If

            'Point
            Me.m_IpNasClient = CsNetwortUltil.GetIpNasClient_Default
            Me.m_IpServerClient = CsNetwortUltil.GetIpServerClient_Default

            'Path racine
            Me.m_RootNasClient = CsNetwortUltil.GetNetWorkNasRoot(False)
            Me.m_RootServerClient = CsNetwortUltil.GetNetWorkServerRoot(False)

            'Affect la valeur globale des chemins
            Me.ChpRootNasClient.Text = Me.m_RootNasClient
            Me.ChpIpNasClient.Text = Me.m_IpNasClient
            Me.ChpRootServerClient.Text = Me.m_RootServerClient
            Me.ChpIpServerClient.Text = Me.m_IpServerClient

            ' The server root is read again from the same source as above, and the NAS root is
            ' read as well.
            If DefaultValues Then
                Me.m_RootPathNasClient = CsNetwortUltil.GetNetWorkNasRoot(True)
                Me.m_RootPathServerClient = CsNetwortUltil.GetNetWorkServerRoot(True)
            Else
                Me.m_RootPathNasClient = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "PCTPUBLISHPDF", "RootPathNasClient", Me.m_RootPathNasClient_Default, False)
                Me.m_RootPathServerClient = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "PCTPUBLISHPDF", "RootPathServerClient", Me.m_RootPathServerClient_Default, False)

            End If
            ' SetSubStringValues matches these roots against the drawing folder, which also goes
            ' through AddDirSep, so both are normalised the same way first.
            Me.m_RootPathServerClient = CsfileFolder.AddDirSep(Me.m_RootPathServerClient)
            Me.m_RootPathNasClient = CsfileFolder.AddDirSep(Me.m_RootPathNasClient)

            Me.ChpRootPathNas.Text = Me.m_RootPathNasClient
            Me.ChpRootPathServer.Text = Me.m_RootPathServerClient
            Me.ChpPathSupport.Text = Me.m_DirBrirorenSupport
            ' Must run after the roots and the Chp boxes are filled, because it reads both.
            Me.SetSubStringValues()
            ' Each flag is computed separately; SetEnabled later combines the two checks itself.
            Me.m_PathNasIsValid = Me.FolderIsAccessible(Me.ChpRootPathNas)
            Me.m_PathServerIsValid = Me.FolderIsAccessible(Me.ChpRootPathServer)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Erreur : " & vbCrLf & vbCrLf & ex.Message, "Error SetValues", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' m_PathToPrintPdf first gets the combo value alone. It is replaced with a full path only when
    ''' a drawing is known. A selected layout then overrides the file name box and the folder combo.
    ''' </summary>
    Private Sub SetSubStringValues()
        Me.m_PathToPrintPdf = CsfileFolder.AddDirSep(CbSubDirEq.Value.ToString)
        Dim SelectedItems As Infragistics.Win.UltraWinListView.UltraListViewItem
        If Me.m_FulldwgFileName <> String.Empty Then
            Me.m_PathDrawing = CsfileFolder.AddDirSep(IO.Path.GetDirectoryName(Me.m_FulldwgFileName))
            ' The replace ignores case, so "Plan.DWG" becomes "Plan.pdf". Every ".dwg" in the
            ' name is removed, not only the extension.
            Me.m_PdfFileName = Microsoft.VisualBasic.Strings.Replace(Me.m_DwgFileName, ".dwg", "", 1, -1, CompareMethod.Text) & ".pdf"

            ' Rebuilds the full name from folder and name, which also normalises the test-mode
            ' path.
            Me.m_FulldwgFileName = IO.Path.Combine(Me.m_PathDrawing, Me.m_DwgFileName) 'Quand mode Test

            Dim RootServerClient As String = Me.ChpRootServerClient.Text
            Dim RootNasClient As String = Me.ChpRootNasClient.Text
            Dim ipServerClient As String = Me.ChpIpServerClient.Text
            Dim ipNasClient As String = Me.ChpIpNasClient.Text

            ' String.Replace here is case-sensitive. The second Replace collapses the doubled
            ' separator that appears when the root lacks a trailing one. Example: root
            ' "\\srv\data", file "\\srv\data\A\x.dwg" gives "..\\A\x.dwg" and then "..\A\x.dwg".
            Me.ChpDwgFileName.Text = Me.m_FulldwgFileName.Replace(Me.m_RootPathServerClient, "..\").Replace("..\\", "..\")
            Me.ChpPlotFileName.Text = Me.m_PdfFileName
            ' Strips the server root to leave the drawing folder relative to it. Example:
            ' "\\srv\data\A\B\" with root "\\srv\data\" gives "A\B\". This only works when the
            ' root matches the start of the folder, ignoring case, separator included.
            Dim Path As String = Microsoft.VisualBasic.Strings.Replace(Me.m_PathDrawing, Me.m_RootPathServerClient, "", 1, -1, CompareMethod.Text)
            ' Example: NAS root "\\nas\pdf\", relative folder "A\B\", subfolder "Elec" and
            ' "Plan.dwg" give "\\nas\pdf\A\B\Elec\Plan.pdf". The subfolder comes from the combo's
            ' selected item, so one must be selected.
            Me.m_PathToPrintPdf = System.IO.Path.Combine(Me.m_RootPathNasClient, Path, Me.CbSubDirEq.SelectedItem.DataValue.ToString, Microsoft.VisualBasic.Strings.Replace(Me.m_DwgFileName, ".dwg", "", 1, -1, CompareMethod.Text) + ".pdf")
            ' This PDF path sits next to the drawing and is separate from the NAS publishing
            ' target.
            Me.m_FullPdfFileName = System.IO.Path.Combine(Me.m_PathDrawing, Me.m_PdfFileName)
            Me.m_PrintDocumentName = Me.m_PathToPrintPdf

            Me.ChpDefaultPlotFileName.Text = Me.m_PrintDocumentName.Replace(Me.m_RootPathNasClient, "..\").Replace("..\\", "..\")

            Me.ChpDwgName.Value = Me.m_FulldwgFileName

        End If
        ' The first selected layout sets its own file name and folder type. This overrides the
        ' file name just derived from the drawing.
        If Me.LwLayouts.SelectedItems.Count > 0 Then
            SelectedItems = Me.LwLayouts.SelectedItems(0)
            Me.ChpPlotFileName.Text = SelectedItems.SubItems.Item("FileName").Text
            Me.CbSubDirEq.Text = SelectedItems.SubItems.Item("TypeFolderName").Text
        End If

        Me.BtnOk.Enabled = (Me.LwLayouts.SelectedItems.Count > 0)
        Me.LwLayouts.MainColumn.Text = "Présentation (" & Me.LwLayouts.SelectedItems.Count.ToString & ")"
        ' The column header ends up showing the count of checked layouts.
        Me.LwLayouts.MainColumn.Text = "Présentation (" & Me.LwLayouts.CheckedItems.Count.ToString & ")"
    End Sub

    ''' <summary>
    ''' Rebuilds the NAS target with the same formula as SetSubStringValues, but uses the name the
    ''' user typed in the file name box.
    ''' </summary>
    Private Sub SetPdfFileNameToPrint()
        Dim Path As String = Microsoft.VisualBasic.Strings.Replace(Me.m_PathDrawing, Me.m_RootPathServerClient, "", 1, -1, CompareMethod.Text)
        Dim PdfFileName As String = If(Me.ChpPlotFileName.Text = String.Empty, Microsoft.VisualBasic.Strings.Replace(Me.m_DwgFileName, ".dwg", "", 1, -1, CompareMethod.Text) & ".pdf", Me.ChpPlotFileName.Text)
        ' The extension check ignores case, so "X.PDF" keeps a single extension.
        ' An empty file name box falls back to the drawing name.
        If Not PdfFileName.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase) Then PdfFileName = PdfFileName & ".pdf"
        ' Recomputed from the current combo selection each call, so call this after either the
        ' file name or the subfolder changes.
        Me.m_PathToPrintPdf = System.IO.Path.Combine(Me.m_RootPathNasClient, Path, Me.CbSubDirEq.SelectedItem.DataValue.ToString, PdfFileName)
        Me.m_PrintDocumentName = Me.m_PathToPrintPdf
    End Sub

#End Region

End Class
