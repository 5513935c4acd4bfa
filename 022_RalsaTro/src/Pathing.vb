Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
''' <summary>
''' classe utilitaire pour la gestion avancée des chemins
''' </summary>
Public NotInheritable Class Pathing

    ''' <summary>
    ''' Fonction :retourne le chemin UNC
    ''' </summary>
    ''' <param name="localname">Chemin local Exemple : F:\Dossier1\Fichier1.txt</param>
    ''' <param name="remoteName">Stringbuilder contenant le chemin UNC</param>
    ''' <param name="length">Int passé par référence de la taille du stringbuilder</param>
    ''' <returns>si ="0", l'opération a réussi</returns>
    ''' <remarks></remarks>
    Declare Unicode Function WNetGetConnection Lib "mpr.dll" ( _
    ByVal localName As String, _
    ByVal remoteName As StringBuilder, _
    ByRef length As Integer) As Integer


    ''' <summary>
    ''' Retourne le chemin UNC d'un chemin donnée
    ''' </summary>
    ''' <param name="OriginalPath">le chemin donné en référence</param>
    ''' <returns>le chemin UNC</returns>
    ''' <remarks></remarks>
    Public Shared Function GetUNCPath(ByVal OriginalPath As String) As String
        ' WNetGetConnection receives size by reference and fills sb. Any nonzero result, a
        ' too-small buffer included, falls back to returning the original path.
        Dim sb As New StringBuilder(512)
        Dim size As Integer = sb.Capacity
        ' look for the ":" 
        If OriginalPath.Length > 2 AndAlso OriginalPath(1) = ":"c Then
            ' drive letter found 
            Dim c As Char = OriginalPath(0)
            ' If the drive is substituted, find out what it is 
            If (c >= "a"c AndAlso c <= "z"c OrElse c >= "A"c AndAlso c <= "Z"c) Then
                ' Only the "X:" drive spec is passed. Result 0 means the drive is a network
                ' connection, while local or unconnected drives return the path unchanged. "F:"
                ' alone is not resolved because Length must exceed 2.
                Dim ErrorCode As Integer = WNetGetConnection(OriginalPath.Substring(0, 2), sb, size)
                If ErrorCode = 0 Then
                    Dim PathInfo As New DirectoryInfo(OriginalPath)
                    ' Example: "F:\Dossier1\Fichier1.txt" on F: mapped to "\\srv\share" leaves
                    ' "Dossier1\Fichier1.txt", giving "\\srv\share\Dossier1\Fichier1.txt".
                    ' GetFullPath also collapses ".." segments.
                    Dim remainingPath As String = Path.GetFullPath(OriginalPath).Substring((Path.GetPathRoot(OriginalPath)).Length)
                    ' TrimEnd with an empty array removes trailing white space.
                    Return Path.Combine(sb.ToString().TrimEnd(New Char(-1) {}), remainingPath)
                End If
            End If
        End If
        Return OriginalPath
    End Function
End Class
