Imports RenteNor
Imports SSAwCadManaged
Imports MelviBex
Imports BelnoTia
Imports DorriRias
Imports System.Data.OleDb.OleDbType
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Runtime
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinStatusBar
Imports SSAwInfragisticsShared
Imports GaldaNex
Imports Infragistics.Win.UltraWinListView
Imports System.Windows.Forms
Imports System
Imports System.ComponentModel

Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region


End Class
