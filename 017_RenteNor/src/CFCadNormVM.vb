' Defines two enumerations: one picks an export target (alias list, drawing or file), the other
' whether a group dialog creates, edits or duplicates.
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.Win32
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports MelviBex
Imports TelreNex
Imports VB = Microsoft.VisualBasic

#Region "Enumerations"

Public Enum CadNormExportTo
    ToListDwgAlias
    ToDrawing
    ToFile
End Enum

Public Enum CdmDlgMode
    NewGroupe
    EditGroupe
    DuplicateGroupe
End Enum


#End Region
