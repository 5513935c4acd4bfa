' Keeps the list of plot folder types with their descriptions and stores it as XML in the "Datas"
' folder under CsRegistre.GetBrirorenSupport. It follows the same cycle as the filter-key table:
' the constructor builds the columns, the read method loads the file or falls back to eight
' defaults, and the write method saves. The returned table is the field itself, so a caller's
' edits are what gets saved.
Option Strict On
Option Explicit On

Imports System.IO

''' <summary>
''' Représente un type de dossier de plot
''' </summary>
Public Class CsPlotFolderTypes


    ''' <summary>
    ''' Column order (PlotFolderType, PlotFolderTypeDescription) must match the two-value Rows.Add
    ''' calls below.
    ''' </summary>
    Private m_PlotFolderDataTable As DataTable


    Sub New()
        m_PlotFolderDataTable = New DataTable("PlotFolderDataTable")
        Call InitDatatable()
    End Sub

    ''' <summary>
    ''' Initialise le datatable
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitDatatable()
        With m_PlotFolderDataTable
            .Columns.Add("PlotFolderType", GetType(String))
            .Columns.Add("PlotFolderTypeDescription", GetType(String))
        End With
    End Sub


    ''' <summary>
    ''' Le dataTable par défaut
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetDefaultPlotFolderTypes() As DataTable
        If m_PlotFolderDataTable Is Nothing Then
            m_PlotFolderDataTable = New DataTable
            InitDatatable()
        End If

        ' Rows are appended, not replaced. The PlotFolderType names here are the targets used by
        ' the filter keys in CsPlotFilterKeyTypes. For example, key "PE" leads to "Pe", which is
        ' described as "Fonte / PE".
        With m_PlotFolderDataTable
            .Rows.Add("PDF", "PDF Divers")
            .Rows.Add("Général", "Général")
            .Rows.Add("Serrurerie", "Serrurerie")
            .Rows.Add("Equipement", "Equipement")
            .Rows.Add("Pe", "Fonte / PE")
            .Rows.Add("Schéma", "Schéma de colonnes")
            .Rows.Add("Incos", "Incorporés en dalle")
            .Rows.Add("Divers", "Divers")
        End With
        Return m_PlotFolderDataTable
    End Function

    ''' <summary>
    ''' Récupère les PlotFoldersTypesFromXml
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ReadXmlPlotFolderTypes() As DataTable
        ' This path is rebuilt identically in WriteXmlPlotFolderTypes, so reads and writes use the
        ' same file.
        Dim PlotFolderTypesFileName As String = Path.Combine(CsRegistre.GetBrirorenSupport, "Datas", CsSharedDeclaration.PLOT_FOLDERS_TYPE_DATAFILENAME)

        If File.Exists(PlotFolderTypesFileName) Then
            Try
                m_PlotFolderDataTable.ReadXml(PlotFolderTypesFileName)
                ' A readable file with no rows is treated as missing.
                If m_PlotFolderDataTable.Rows.Count = 0 Then
                    m_PlotFolderDataTable = SetDefaultPlotFolderTypes()
                End If
            Catch ex As Exception
                MessageBox.Show("Une erreur c'est produite lors de la lecture du fichier des datas !." + _
                                          vbCrLf + _
                                          "Les valeurs par défaut seront prisent." + _
                                          vbCrLf + ex.Message, _
                                         "ReadXmlPlotFolderTypes", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Removes any partial rows from the failed read before the defaults are appended.
                m_PlotFolderDataTable.Rows.Clear()
                m_PlotFolderDataTable = SetDefaultPlotFolderTypes()
            End Try
        Else
            m_PlotFolderDataTable = SetDefaultPlotFolderTypes()
        End If
        Return m_PlotFolderDataTable
    End Function

    ''' <summary>
    ''' Ecrits le datas dans le fichier XML
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WriteXmlPlotFolderTypes()
        Dim PlotFolderTypesFileName As String = Path.Combine(CsRegistre.GetBrirorenSupport, "Datas", CsSharedDeclaration.PLOT_FOLDERS_TYPE_DATAFILENAME)
        ' Skipping an empty table keeps an existing file from being emptied.
        If m_PlotFolderDataTable.Rows.Count > 0 Then
            Me.m_PlotFolderDataTable.WriteXml(PlotFolderTypesFileName)
        End If
    End Sub

End Class
