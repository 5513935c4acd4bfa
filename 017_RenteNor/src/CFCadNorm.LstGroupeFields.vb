' Declares two Infragistics drop-down grid combos as working fields of the CFCadNorm form, so the
' form can handle their events.
#Region "Imports"
Imports System
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports MelviBexV2.MelviBex
Imports CalriBexInfragisticsShared.CalriBexInfragistics
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Shared
#End Region

Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

#Region "Déclaration des variables de travail"

    ''' <summary>
    ''' WithEvents ties any Handles clause to whichever combo this field holds, so assigning a new
    ''' instance moves those handlers to it.
    ''' </summary>
    Private WithEvents LstDbGroupe As Infragistics.Win.UltraWinGrid.UltraCombo

    ''' <summary>
    ''' Holds Nothing until a combo is assigned; WithEvents handlers bind the same way as for
    ''' LstDbGroupe.
    ''' </summary>
    Private WithEvents LstDwgGroupe As Infragistics.Win.UltraWinGrid.UltraCombo


#End Region

End Class
