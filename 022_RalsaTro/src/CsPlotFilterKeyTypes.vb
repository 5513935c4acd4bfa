' Keeps a table that maps each filter key and its TypeOfFilter value to a plot folder type name,
' and stores it as XML in the "Datas" folder under CsRegistre.GetBrirorenSupport. The constructor
' builds the empty table. ReadXmlPlotFilterKeyTypes fills it from the file, or from the built-in
' defaults when the file is missing, empty or unreadable. WriteXmlPlotFilterKeyTypes saves it
' back. The read and default methods return the field itself, so edits a caller makes to the
' returned table are what gets written.
Option Strict On
Option Explicit On

Imports System.IO

''' <summary>
''' Représente les clés de filtre des types de dossier de plot
''' </summary>
Public Class CsPlotFilterKeyTypes

    ''' <summary>
    ''' The column order (FilterKey, TypeOfFilter, PlotFolderType) must match the positional
    ''' Rows.Add calls in SetDefaultFilterKeyTypes.
    ''' </summary>
    Private m_FilterKeyDataTable As DataTable


    Sub New()
        m_FilterKeyDataTable = New DataTable("FilterKeyDataTable")
        Call InitDatatable()
    End Sub

    ''' <summary>
    ''' Initialise le datatable
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitDatatable()
        With m_FilterKeyDataTable
            .Columns.Add("FilterKey", GetType(String))
            .Columns.Add("TypeOfFilter", GetType(Integer))
            .Columns.Add("PlotFolderType", GetType(String))
        End With
    End Sub


    ''' <summary>
    ''' Le dataTable par défaut
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetDefaultFilterKeyTypes() As DataTable
        ' If the table is missing, a new one is made and its columns are added before any rows
        ' are.
        If m_FilterKeyDataTable Is Nothing Then
            m_FilterKeyDataTable = New DataTable
            InitDatatable()
        End If

        ' Rows are appended to whatever the table already holds. The catch path clears the table
        ' first, and the empty-file path reaches here with zero rows.
        With m_FilterKeyDataTable
            .Rows.Add("PDF", TypeOfFilter.Contain, "PDF")
            .Rows.Add("GEN", TypeOfFilter.Contain, "Général")
            .Rows.Add("SERRU", TypeOfFilter.Contain, "Serrurerie")
            .Rows.Add("EQUIP", TypeOfFilter.Contain, "Equipement")

            ' The PlotFolderType values match the default names in CsPlotFolderTypes. Both "PDF"
            ' and "PPE" lead to "PDF".
            .Rows.Add("PPE", TypeOfFilter.Contain, "PDF")
            .Rows.Add("PE", TypeOfFilter.Contain, "Pe")
            .Rows.Add("Schéma", TypeOfFilter.Contain, "Schéma")
            .Rows.Add("Incos", TypeOfFilter.Contain, "Incos")
            .Rows.Add("Divers", TypeOfFilter.Contain, "Divers")

            ' These eight paper-size keys use TypeOfFilter.Equal, not Contain, and all map to
            ' "Equipement". That makes 17 default rows.
            .Rows.Add("A4", TypeOfFilter.Equal, "Equipement")
            .Rows.Add("A4P", TypeOfFilter.Equal, "Equipement")
            .Rows.Add("A3", TypeOfFilter.Equal, "Equipement")
            .Rows.Add("A3P", TypeOfFilter.Equal, "Equipement")
            .Rows.Add("A0", TypeOfFilter.Equal, "Equipement")
            .Rows.Add("A0P", TypeOfFilter.Equal, "Equipement")
            .Rows.Add("A1", TypeOfFilter.Equal, "Equipement")
            .Rows.Add("A1P", TypeOfFilter.Equal, "Equipement")

        End With
        Return m_FilterKeyDataTable
    End Function

    ''' <summary>
    ''' Récupère les clés de filtre depuis le fichier XML
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ReadXmlPlotFilterKeyTypes() As DataTable
        Dim PlotFilterKeyTypesFileName As String = Path.Combine(CsRegistre.GetBrirorenSupport, "Datas", CsSharedDeclaration.PLOT_FILTERKEY_TYPE_DATAFILENAME)

        If File.Exists(PlotFilterKeyTypesFileName) Then
            Try
                m_FilterKeyDataTable.ReadXml(PlotFilterKeyTypesFileName)
                ' A file that loads but holds no rows also falls back to the defaults.
                If m_FilterKeyDataTable.Rows.Count = 0 Then
                    m_FilterKeyDataTable = SetDefaultFilterKeyTypes()
                End If
            Catch ex As Exception
                MessageBox.Show("Une erreur c'est produite lors de la lecture du fichier des datas !." + _
                                          vbCrLf + _
                                          "Les valeurs par défaut seront prisent." + _
                                          vbCrLf + ex.Message, _
                                         "ReadXmlPlotFilterKeyTypes", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Drops any rows that ReadXml loaded before it failed, so they are not mixed with
                ' the defaults.
                m_FilterKeyDataTable.Clear()
                m_FilterKeyDataTable = SetDefaultFilterKeyTypes()
            End Try
        Else
            m_FilterKeyDataTable = SetDefaultFilterKeyTypes()
        End If
        Return m_FilterKeyDataTable
    End Function

    ''' <summary>
    ''' Ecrits le datas dans le fichier XML
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WriteXmlPlotFilterKeyTypes()
        Dim PlotFilterKeyTypesFileName As String = Path.Combine(CsRegistre.GetBrirorenSupport, "Datas", CsSharedDeclaration.PLOT_FILTERKEY_TYPE_DATAFILENAME)
        ' An empty table is never written, so the file is not overwritten with no rows.
        If m_FilterKeyDataTable.Rows.Count > 0 Then
            Me.m_FilterKeyDataTable.WriteXml(PlotFilterKeyTypesFileName)
        End If
    End Sub

End Class
