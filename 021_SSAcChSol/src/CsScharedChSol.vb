' Finds drawing files, opens a drawing in the running AutoCAD session, and supplies display format
' strings keyed by field name. GetChSolEtiFileName reads a folder and a file name from the local
' registry, falling back to the application path and a standard name, and passes them to
' GetDwgFile. If that finds nothing, it retries in the support root folder. Option Compare Text
' makes the = comparisons case-insensitive.
Option Compare Text

Imports MelviBex
Imports MelviBex.CsFileFolder
Imports MelviBex.CsRegistre
Imports Autodesk.AutoCAD.ApplicationServices

Public Class CsScharedChSol

  Public Shared Function GetDwgFile(ByVal FilePath As String, ByVal FileName As String) As String
    Try
      ' Only one doubled suffix is removed, e.g. "plan.dwg.dwg" becomes "plan.dwg", while "plan"
      ' gets ".dwg" added on the next line.
      If FileName.EndsWith(".dwg.dwg", StringComparison.OrdinalIgnoreCase) Then FileName = FileName.Substring(0, FileName.Length - 4)
      If FileName.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) = False Then FileName &= ".dwg"
      If FilePath = String.Empty Then FilePath = GetRacineSupportFolderPath()
      ' A relative name is checked against the current working directory, so a file found there
      ' wins over the support folder.
      If System.IO.File.Exists(FileName) Then Return FileName '## Test si c est un chemin complet 

      FileName = System.IO.Path.Combine(FilePath, FileName)
      If System.IO.File.Exists(FileName) Then Return FileName 'Le fichier existe dans le répertoire support

      ' An empty result tells callers that neither location holds the file.
      Return String.Empty
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      Return String.Empty
    End Try
  End Function
  Public Shared Function GetChSolEtiFileName() As String
    Dim AppPath As String = GetAppPath()
    Dim PathSp As String = GetRacineSupportFolderPath()

    Dim PathEtiquette As String = GetRegSZ(RegRootKey.ROOT_LOCAL, "SSCHSOL", "EtiquettePath", AppPath, False)
    Dim FileNameEtiquette As String = GetRegSZ(RegRootKey.ROOT_LOCAL, "SSCHSOL", "EtiquetteName", "SSEtiChSol_Standard", False)
    Dim DwgFileEtiquette As String = GetDwgFile(PathEtiquette, FileNameEtiquette)
    If System.IO.File.Exists(DwgFileEtiquette) = False Then DwgFileEtiquette = GetDwgFile(PathSp, FileNameEtiquette)
    Return DwgFileEtiquette
  End Function
  Public Shared Function OpenDwgFile(ByVal DwgName As String) As Document

    Try
      If System.IO.File.Exists(DwgName) Then
        Dim CurDoc As DocumentCollection = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager
        For Each xDoc As Document In CurDoc

          ' A drawing that is already open also returns Nothing, so callers cannot tell this case
          ' from a missing file.
          If xDoc.Name = DwgName Then
            Return Nothing
          End If
        Next

        ' The second argument False opens the drawing for writing, not read-only.
        Return CurDoc.Open(DwgName, False)

      End If
    Catch ex As Autodesk.AutoCAD.Runtime.Exception
      MessageBox.Show("Open Dwg File Error :" & vbCrLf & vbCrLf & ex.Message, "Open Dwg File", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return Nothing
    End Try
    Return Nothing
  End Function

  ''' <summary>
  ''' A new dictionary is built on each call. Each format has three sections, for positive, negative
  ''' and zero, so "{0:#.#;-;-}" shows 12.34 as "12.3" and zero as "-".
  ''' </summary>
  Public Shared Function GetDataFormatDictionary() As Dictionary(Of String, String)
    Return New Dictionary(Of String, String) From {
{"LDEPART", "{0:#.##;-;-}"},
{"LFIN", "{0:#.#;-;-}"},
{"LHORIZONTAL", "{0:#.#;-;-}"},
{"LTOTALE", "{0:#0;-;-}"},
{"UR", "{0:#;-;-}"},
{"DIEXT", "{0:#.#;-;-}"},
{"LOCALNAME", ""},
{"AREA", ""},
{"NOBOUCLE", ""},
{"NOCOLON", ""},
{"NOCOLEC", ""},
{"NB_ZI", "{0:0;-;-}"},
{"LONG_ZI", "{0:#.##;-;-}"},
{"ECART_ZI", "{0:#;-;-}"},
{"NB_ZE", "{0:0;-;-}"},
{"LONG_ZE", "{0:#.##;-;-}"},
{"ECART_ZE", "{0:#;-;-}"},
{"DEBIT", "{0:#0.##;-;-}"},
{"REGLAGE", "{0:#0.##;-;-}"}
}

  End Function
End Class
