' Dialog form that gathers the paths and file names needed to plot a drawing to PDF. The
' constructor reads the default NAS, server and support roots from CsNetwortUltil and creates the
' filter-key and folder-type lists. The caller then fills the public properties before showing the
' form. Form_Load reads FromAutocad, so that flag must be set before the first Show; changing it
' afterwards no longer affects the controls.
Imports System.ComponentModel
Imports System.Net
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CFDlgPlotPdf
    Inherits System.Windows.Forms.Form

    Private m_FormLoaded As Boolean
    Private m_FromAutocad As Boolean

    ''' <summary>
    ''' Defaults are fetched once in the constructor; the server-test default is not assigned there,
    ''' so it stays Nothing.
    ''' </summary>
    Private m_RootPathNasClient_Default As String
    Private m_RootPathServerClient_Default As String
    Private m_RootPathServerTest_Default As String

    Private m_RootPathNasClient As String
    Private m_RootPathNasClientIsValid As Boolean
    Private m_RootPathServerClient As String
    Private m_RootPathServerClientIsValid As Boolean
    Private m_RootPathServerTest As String
    Private m_RootPathServerTestIsValid As Boolean
    Private m_PathsIsValid As Boolean

    Private m_PathToPrintPdf As String
    Private m_PathDrawing As String

    Private m_RootNasClient As String
    Private m_IpNasClient As String

    Private m_RootServerClient As String
    Private m_IpServerClient As String

    Private m_FullPdfFileName As String
    Private m_FulldwgFileName As String
    Private m_DwgFileName As String
    Private m_PdfFileName As String
    Private m_PrintDocumentName As String
    ''' <summary>
    ''' Starts at 0 and is read and written unchanged through IndexListOfEq.
    ''' </summary>
    Private m_IndexListOfEq As Integer = 0
    Private m_PathEquipement As String
    Private m_FilterKeyTypes As CsPlotFilterKeyTypes
    Private m_FilterKeyTypesDataTable As DataTable
    Private m_FolderTypes As CsPlotFolderTypes
    Private m_FolderTypesDataTable As DataTable
    Private m_DirBrirorenSupport As String
    Private m_CellContext As UltraGridCell
    Private m_RowContext As UltraGridRow
    Private m_ColumnContext As UltraGridColumn
    Private m_BandContext As UltraGridBand
    Private m_ColumnHeaderContext As ColumnHeader

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
        ' Only the full DWG name is initialised, so FulldwgFileName reads as an empty string,
        ' while DwgFileName, PdfFileName and FullPdfFileName read as Nothing until the caller sets
        ' them.
        m_FulldwgFileName = String.Empty
        m_FilterKeyTypes = New CsPlotFilterKeyTypes()
        m_FolderTypes = New CsPlotFolderTypes()
        m_RootPathNasClient_Default = CsNetwortUltil.GetNetWorkNasRoot(False)
        m_RootPathServerClient_Default = CsNetwortUltil.GetNetWorkServerRoot(False)
        m_DirBrirorenSupport = CsNetwortUltil.GetBrirorenSupport()
        Dim e As IPAddress() = Nothing
        CsNetwortUltil.GetIpFromUNC("K:\Autocad\SELREVEL", e, False)
    End Sub

    Private Function ReplaceRoot(ByVal SubsIp As Boolean, rValue As String, RootValue As String, IpValue As String) As String
        If SubsIp Then
            Return rValue.Replace("#", IpValue)
        Else
            Return rValue.Replace("#", RootValue)
        End If
    End Function

    Public Property FulldwgFileName As String
        Get
            Return m_FulldwgFileName
        End Get
        Set(value As String)
            m_FulldwgFileName = value
        End Set
    End Property

    Public Property DwgFileName As String
        Get
            Return m_DwgFileName
        End Get
        Set(value As String)
            m_DwgFileName = value
        End Set
    End Property

    Public Property PdfFileName As String
        Get
            Return m_PdfFileName
        End Get
        Set(value As String)
            m_PdfFileName = value
        End Set
    End Property

    Public Property FullPdfFileName As String
        Get
            Return m_FullPdfFileName
        End Get
        Set(value As String)
            m_FullPdfFileName = value
        End Set
    End Property

    ''' <summary>
    ''' The public name differs from its backing field: this property reads and writes
    ''' m_PathToPrintPdf.
    ''' </summary>
    Public Property PathPrintData As String
        Get
            Return m_PathToPrintPdf
        End Get
        Set(value As String)
            m_PathToPrintPdf = value
        End Set
    End Property

    Public Property IndexListOfEq As Integer
        Get
            Return m_IndexListOfEq
        End Get
        Set(value As Integer)
            m_IndexListOfEq = value
        End Set
    End Property

    Public Property FromAutocad As Boolean
        Get
            Return m_FromAutocad
        End Get
        Set(value As Boolean)
            m_FromAutocad = value
        End Set
    End Property

    Public Property PathEquipement As String
        Get
            Return m_PathEquipement
        End Get
        Set(value As String)
            m_PathEquipement = value
        End Set
    End Property

    ''' <summary>
    ''' When the form is opened from AutoCAD, the two root-path controls and the three browse
    ''' buttons are disabled and the form is kept off the taskbar; otherwise each of them is enabled
    ''' and the form shows in the taskbar.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChpRootPathServer.Enabled = Not (m_FromAutocad)
        BtnSourcePathDrawings.Enabled = Not (m_FromAutocad)
        ChpRootPathNas.Enabled = Not (m_FromAutocad)
        BtnCiblePathData.Enabled = Not (m_FromAutocad)
        BtnFindDwgFile.Enabled = Not (m_FromAutocad)
        ShowInTaskbar = Not (m_FromAutocad)
    End Sub

End Class
