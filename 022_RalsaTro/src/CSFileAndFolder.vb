Imports Microsoft.VisualBasic
Imports System

Imports System.IO
Imports System.Data.OleDb
Imports System.Security
Imports System.Windows.Forms

''' <summary>
''' Utilitaires dossiers-fichiers
''' </summary>
''' <remarks></remarks>
Public Class CsFileAndFolder
    ''' <summary>
    ''' Cherche le fichier de données TypeFolder
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetFileNameData(ByVal TypePlotList As TypePlotList) As String
        Dim PathDatas As String
        Dim FileNameData As String
        ' Passing True creates the Datas folder, so the returned file's folder exists even when
        ' the file itself does not.
        PathDatas = GetPathDatas(True)
        FileNameData = String.Empty
        ' For a TypePlotList not listed here, FileNameData stays empty and the Datas folder path
        ' itself is returned.
        Select Case TypePlotList
            Case TypePlotList.FilterKeyTypes
                FileNameData = CsSharedDeclaration.PLOT_FILTERKEY_TYPE_DATAFILENAME
            Case TypePlotList.FolderTypes
                FileNameData = CsSharedDeclaration.PLOT_FOLDERS_TYPE_DATAFILENAME
        End Select
        Return Path.Combine(PathDatas, FileNameData)
    End Function
    ''' <summary>
    ''' retourne le dossier des datas
    ''' </summary>
    ''' <param name="CreateDirectotyIfnotExist">true, créer aussi le dossier si il n'existe pas</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetPathDatas(ByVal CreateDirectotyIfnotExist As Boolean) As String
        Dim PathDatas As String
        ' If the support path comes back empty, Path.Combine gives the relative "Datas", which
        ' resolves against the current directory.
        PathDatas = Path.Combine(CsRegistre.GetBrirorenSupport, "Datas")
        If CreateDirectotyIfnotExist Then
            If Not Directory.Exists(PathDatas) Then
                Directory.CreateDirectory(PathDatas)
            End If
        End If
        Return PathDatas
    End Function

End Class
