Imports System.Data.OleDb
Namespace BrateVia
Public Enum FileSystemEntryType
    File = 0
    Directory = 1
End Enum
Public Enum cTypeList
    LayerName = 0
    AliasName = 1
End Enum 'cTypeList
Public Structure Propreties
    Public Label As String
    Public Data As String
End Structure 'Propreties
''' <summary>
''' None is 0, the default when nothing is assigned.
''' </summary>
Public Enum ObpBtnResult
    None
    AddUR
    RemoveUR
    ' Named by 027's CsObjProperties dialog loop (an empty Case).
    Edit
    Insert
End Enum
End Namespace
