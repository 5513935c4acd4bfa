' Shows the client list report. On Load the viewer is reset, pointed at the embedded
' RpClients.rdlc, and given a single data source named sComClients that holds m_DataSource, and
' then the report is refreshed. The table comes from the constructor argument or from the
' DataSource property, and it must be set before the form loads.
Imports Microsoft.Reporting.WinForms
Imports TelreNex.CsDatasOleDbServer

Public Class RpwClients

    Private m_DataSource As DataTable

    Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        Ds_Datas = SharedDsDatas
    End Sub

    Sub New(ByVal DataSource As DataTable)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        m_DataSource = DataSource
    End Sub


    Public Property DataSource() As DataTable
        Get
            Return m_DataSource
        End Get
        Set(ByVal value As DataTable)
            m_DataSource = value
        End Set
    End Property

    Private Sub RpwClient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim rds As New Microsoft.Reporting.WinForms.ReportDataSource
        ReportViewer.Reset()

        ReportViewer.LocalReport.ReportEmbeddedResource = "PeltaNia.RpClients.rdlc"


        ReportViewer.LocalReport.DataSources.Clear()

        ' This name must match the dataset name the report definition expects, or the report finds
        ' no data.
        rds.Name = "sComClients"
        rds.Value = m_DataSource
        ReportViewer.LocalReport.DataSources.Add(rds)
        ReportViewer.LocalReport.GetDefaultPageSettings()

        ReportViewer.RefreshReport()

    End Sub

    Private Sub ReportViewer_ReportError(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.ReportErrorEventArgs) Handles ReportViewer.ReportError

    End Sub
End Class
