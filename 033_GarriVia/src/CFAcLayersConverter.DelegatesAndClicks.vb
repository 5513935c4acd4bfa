' Defines the delegate types for this form's events and handles two of its clicks. Clicking the
' model-list label opens a modal dialog with the file name and version of the database that the
' shared data server is using. Clicking a grid cell toggles that cell's selection, but only in
' rows whose "cLayerName" cell reads "0". Option Compare Text makes string comparisons with = and
' <> ignore case.
Option Compare Text


Imports Infragistics.Win.UltraWinGrid

Imports MelviBex.CsAcDtLayers
Imports TelreNex
Imports TelreNex.CsAcDatasOleDbServer

Partial Public Class CFAcLayersConverter
   Inherits System.Windows.Forms.Form

#Region " Evènements "
   ''' <summary>
   ''' LineTypeName is passed ByRef, so a handler can assign a line type name that the caller then
   ''' reads.
   ''' </summary>
   Public Delegate Sub BtnTypeLineEventHandler(ByVal sender As Object, ByRef LineTypeName As String)
   Public Delegate Sub DataUpdatedEventHandler(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs)
   Public Delegate Sub SetSelectedLayersEventHandler(ByVal sender As Object, ByVal SelectedLayerColl As MelviBex.LayerColl)
   ''' <summary>
   ''' MajLayerSucess is ByRef so a handler can report back whether the layer update succeeded.
   ''' </summary>
   Public Delegate Sub AppliquerEventHandler(ByVal sender As Object, ByRef MajLayerSucess As Boolean)
#End Region

   Private Sub LblListModel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblListModel.Click

      Dim AcDlo As CsAcDatasOleDbServer = CsAcDatasOleDbServer.SharedAcDatasServer
      Dim CFInfosDataBase As New CFInfosDataBase

      With AcDlo
         ' A DataType other than the three listed leaves FileName and VersionDataBase unset on the
         ' dialog.
         Select Case AcDlo.DataType
            Case sTypeDatas.None
               CFInfosDataBase.FileName = "Aucune information"
               CFInfosDataBase.VersionDataBase = "Aucune information"
            Case sTypeDatas.OleDb
               CFInfosDataBase.FileName = .DataBaseName
               CFInfosDataBase.VersionDataBase = .VersionDataBase
            Case sTypeDatas.xml
               ' In XML mode the file shown is the XML data file, not a database name.
               CFInfosDataBase.FileName = .AcLyConvertDataXmlFile
               CFInfosDataBase.VersionDataBase = .VersionDataBase
         End Select
         CFInfosDataBase.ShowDialog()
         ' ShowDialog is modal, so Dispose runs only after the user closes the dialog.
         CFInfosDataBase.Dispose()
         CFInfosDataBase = Nothing
      End With
   End Sub

   Private Sub GridLayers_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles GridLayers.ClickCell
      Dim uGrid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

      ' Only rows whose "cLayerName" text is "0" react, and every other row leaves before any
      ' action.
      If e.Cell.Row.Cells("cLayerName").Text <> "0" Then Exit Sub
      ' Clicks on columns not listed here are ignored.
      Select Case e.Cell.Column.Key
         Case "LayerName", "ItemUse", "CadNorm", "AliasName", "cLayerName"
            uGrid.PerformAction(UltraGridAction.ToggleCellSel)
      End Select

   End Sub

End Class
