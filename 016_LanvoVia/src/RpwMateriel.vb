' Shows one of four embedded local reports in the form's ReportViewer, chosen by ReportDétail and
' fed with header rows and detail rows from two DataViews. The caller sets Data_Entête,
' Data_Détail and ReportDétail before the form loads, because the Load handler reads them once to
' build the report. The handler picks the report definition and the name of the detail dataset,
' then binds both views and refreshes the viewer. Any exception while loading is shown in a
' message box and does not leave the handler.
Imports TelreNex
Imports Microsoft.Reporting.WinForms
''' <summary>
''' Selects which report the Load handler renders. rpNone matches no Case, so it sets no report
''' definition and no detail source name.
''' </summary>
Public Enum RpDétail
    rpNone
    rpMateriel
    rpPrefabrication
    rpDebitage
    rpReferences
End Enum
Public Class RpwMateriel


#Region " Declaration "
    ''' <summary>
    ''' Always bound to the report dataset DsDatas_sMat_Entete, whatever the report type, while the
    ''' detail view feeds the dataset that the Select Case chooses.
    ''' </summary>
    Private m_DataEntête As System.Data.DataView
    Private m_DataDétail As System.Data.DataView
    Private m_Sort As String
    Private m_ReportDétail As RpDétail
#End Region

#Region " Propertys "
        Public Property Data_Entête() As System.Data.DataView
            Get
                Return m_DataEntête
            End Get
            Set(ByVal Value As System.Data.DataView)
                m_DataEntête = Value
            End Set
        End Property

        Public Property Data_Détail() As System.Data.DataView
            Get
                Return m_DataDétail
            End Get
            Set(ByVal Value As System.Data.DataView)
                m_DataDétail = Value
            End Set
        End Property

        Public Property ReportDétail() As RpDétail
            Get
                Return m_ReportDétail
            End Get
            Set(ByVal Value As RpDétail)
                m_ReportDétail = Value
            End Set
        End Property
#End Region

    Private Sub RpwMateriel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DtaSource As New ReportDataSource
        Dim DtaSource2 As New ReportDataSource
        ' Clears any previously loaded definition, data sources and parameters, so the report
        ' chosen below starts from a fresh state.
        Me.ReportViewer.Reset()
        Try
            Select Case m_ReportDétail
                Case RpDétail.rpMateriel
                    Me.ReportViewer.LocalReport.ReportEmbeddedResource = "LanvoVia.RplcMatériel.rdlc"
                    DtaSource.Name = "DsDatas_sMat_Materiel"
                    Dim Parameter As New ReportParameter("Titre", "Liste de Matériel")
                    ' Parameters belong to the loaded definition, so SetParameters must come after
                    ' the ReportEmbeddedResource assignment. Each of the first three reports gets
                    ' its own Titre text.
                    ReportViewer.LocalReport.SetParameters(New ReportParameter() {Parameter})
                Case RpDétail.rpPrefabrication
                    Me.ReportViewer.LocalReport.ReportEmbeddedResource = "LanvoVia.RplcPrefab.rdlc"
                    DtaSource.Name = "DsDatas_sMat_Prefabrication"
                    Dim Parameter As New ReportParameter("Titre", "Liste de Préfabrication")
                    ReportViewer.LocalReport.SetParameters(New ReportParameter() {Parameter})
                Case RpDétail.rpDebitage
                    Me.ReportViewer.LocalReport.ReportEmbeddedResource = "LanvoVia.RplcDebitage.rdlc"
                    DtaSource.Name = "DsDatas_sMat_Debitage"
                    Dim Parameter As New ReportParameter("Titre", "Liste de Débitage")
                    ReportViewer.LocalReport.SetParameters(New ReportParameter() {Parameter})
                Case RpDétail.rpReferences
                    Me.ReportViewer.LocalReport.ReportEmbeddedResource = "LanvoVia.RplcReference.rdlc"
                    ' The references report is given no Titre parameter.
                    DtaSource.Name = "DsDatas_sMat_Reference"
            End Select
            ' Each name given to a ReportDataSource must equal a dataset name inside the .rdlc, or
            ' the report cannot bind its data.
            Me.ReportViewer.LocalReport.DataSources.Clear()
            DtaSource.Value = m_DataDétail
            DtaSource2.Name = "DsDatas_sMat_Entete"
            DtaSource2.Value = m_DataEntête
            Me.ReportViewer.LocalReport.DataSources.Add(DtaSource)
            Me.ReportViewer.LocalReport.DataSources.Add(DtaSource2)
            Dim rps As ReportPageSettings = Me.ReportViewer.LocalReport.GetDefaultPageSettings()
            Me.ReportViewer.RefreshReport()
        Catch ex As MissingParameterException
            MessageBox.Show("MissingParameterException" & vbCrLf & "Une Erreur c'est produite lors de l'impression d'une liste !." & vbCrLf & ex.Message, "Imprime une liste", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As ReportViewerException
            MessageBox.Show("ReportViewerException" & vbCrLf & "Une Erreur c'est produite lors de l'impression d'une liste !." & vbCrLf & ex.Message, "Imprime une liste", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show("System Exeption" & vbCrLf & "Une Erreur c'est produite lors de l'impression d'une liste !." & vbCrLf & ex.Message, "Imprime une liste", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
