' Lets rows whose cLayerName cell reads "0" be edited by putting the clicking grid into edit mode,
' but only in five listed columns. Also declares the delegate signatures for the form's events.
Option Compare Text

Imports System.Runtime.InteropServices.Marshal
Imports System.Data.Odbc
Imports System.Drawing.SystemColors

Imports Acad = Autodesk.AutoCAD.ApplicationServices.Application

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar

Imports JallaVan
Imports RenteNor
Imports MelviBex
Imports TelreNex
Imports BelnoTia
Imports BriviToShared.KeyStd
Imports BriviToShared.ClasseUtiles
Imports BriviToShared.ClasseUtiles.cDessin
Imports BriviToShared.ClasseUtiles.cException

Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form


#Region "Evènements / Délégués"
    Public Delegate Sub SetSelectedLayersEventHandler(ByVal sender As Object, ByVal SelectedLayerColl As MelviBex.LayerColl)
    Public Delegate Sub DataUpdatedEventHandler(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs)
    ''' <summary>
    ''' LineTypeName and MajLayerSucess are passed by reference, so a handler can write back a value
    ''' that the code raising the event reads after the call.
    ''' </summary>
    Public Delegate Sub BtnTypeLineEventHandler(ByVal sender As Object, ByRef LineTypeName As String)
    Public Delegate Sub AppliquerEventHandler(ByVal sender As Object, ByRef MajLayerSucess As Boolean)


    Private Sub GridLayers_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles GridLayers.ClickCell

        Const METHODE As String = "GridLayers_ClickCell"

        ' The grid comes from sender, so the handler acts on whichever UltraGrid raised the click.
        Dim LeUltraGrid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        'Si cell sup on active le clic
        If e.Cell.Row.Cells.Item("cLayerName").Text = "0" Then
            ' Because of Option Compare Text, both the "0" test and these key matches ignore
            ' letter case, and clicks in any other column do nothing.
            Select Case e.Cell.Column.Key
                Case "LayerName", "ItemUse", "CadNorm", "AliasName", "cLayerName"
                    LeUltraGrid.PerformAction(UltraGridAction.EnterEditMode)
                Case Else
            End Select
        End If

    End Sub


#End Region



End Class 'CFAcLayersConverter
