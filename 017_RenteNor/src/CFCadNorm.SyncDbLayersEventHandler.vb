' Declares, within the partial form class, a delegate type for handlers that receive a sender
' object and a string value.
Imports System
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports MelviBex
Imports TelreNex
Imports VB = Microsoft.VisualBasic

Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

    Public Delegate Sub SyncDbLayersEventHandler(ByVal sender As Object, ByVal Value As String)


End Class
