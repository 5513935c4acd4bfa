' Keeps the material grids' derived cells, change flag and footer totals in step with what the
' user edits. AfterCellUpdate reacts to single-cell edits: it recomputes the marked-up quantity
' MQte, fills article details through GetNoArticle and the fields m_ArticleTexteRow and
' m_ArticlePrixRows, and marks positive lengths as pieces. SetSummary and SetSummaryDebitage add
' the summaries keyed "cTotal" and "sTotal" (and "cQte"/"sQte") to a band, and SetSummariesColl
' and both SetColumnTotal overloads later find them again by those keys. SetColumnTotal picks the
' PrixTotal formula from a price option and the markup switch, and the column-chooser handler
' places the chooser dialog according to how the form is shown. With Option Compare Text, string
' comparisons such as the grid-name checks ignore case.
Option Compare Text

#Region " Imports "

Imports TelreNex
Imports LanvoVia.DsMaterielTableAdapters
Imports TelreNex.csMaterielTableAdapters
Imports LanvoVia.CsError
Imports CalriBexAdo
Imports MelviBex
Imports CalriBexFonctions.CsUtilDv
Imports ObnoTia.DsCatalogue
Imports CalriBexDatas.DsAffaires
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinEditors
Imports System.Windows.Forms
Imports CalriBexInfragisticsShared
Imports Infragistics.Shared
Imports ObnoTia
Imports Microsoft.Reporting.WinForms

#End Region

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region


    ''' <summary>
    ''' Evènement AfterCellUpdate
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridAcReference.AfterCellUpdate, _
                                                                                                      GridMateriel.AfterCellUpdate, _
                                                                                                      GridPrefabrication.AfterCellUpdate, _
                                                                                                      GridDebitage.AfterCellUpdate

        'Gestion du flag d'évènement
        GridAcReference.EventManager.AllEventsEnabled = False
        ' Events are switched off on all four grids because this handler writes cells such as
        ' MQte, Majoration and Désignation, and each write would otherwise raise AfterCellUpdate
        ' again and recurse.
        GridMateriel.EventManager.AllEventsEnabled = False
        GridPrefabrication.EventManager.AllEventsEnabled = False
        GridDebitage.EventManager.AllEventsEnabled = False


        ' The empty Catch means a failed conversion (for example CDbl on an empty or DBNull cell)
        ' stops the remaining steps quietly, while cells already written keep their new values.
        Try
            Dim TheGrid As UltraGrid = DirectCast(sender, UltraGrid)
            Dim TheRow As UltraGridRow = e.Cell.Row
            Dim ColKey As String = e.Cell.Column.Key
            Select Case ColKey

                Case "Majoration"
                    ' Majoration is typed as a percentage and stored as a fraction, so 15 becomes
                    ' 0.15; since events are off, this write does not come back here and divide a
                    ' second time.
                    e.Cell.Value = CDbl(e.Cell.Value) / 100

                    ' MQte = Qte × (1 + Majoration): Qte 20 with 0.15 gives 20 + 20 × 0.15 = 23.
                    TheRow.Cells("MQte").Value = CDbl(TheRow.Cells("Qte").Value) + CDbl(TheRow.Cells("Qte").Value) * CDbl(e.Cell.Value)

                Case "Qte"
                    ' A Qte edit recomputes MQte only in these three grids; in GridAcReference,
                    ' changing Qte leaves MQte as it was.
                    Select Case TheGrid.Name
                        Case "GridMateriel", "GridPrefabrication", "GridDebitage"
                            TheRow.Cells("MQte").Value = CDbl(TheRow.Cells("Qte").Value) + CDbl(TheRow.Cells("Qte").Value) * CDbl(TheRow.Cells("Majoration").Value)
                    End Select

                Case "NoArticle"

                    ' An empty article number clears only Désignation; the price, unit and tariff
                    ' cells keep their earlier values, and the Finally block still re-enables
                    ' events after Exit Sub.
                    If e.Cell.Value.ToString = "" Then
                        TheRow.Cells("Désignation").Value = ""
                        Exit Sub

                    End If

                    ' The lookup's result is not returned; the code reads it from the fields
                    ' m_ArticleTexteRow and m_ArticlePrixRows right after this call.
                    GetNoArticle(TheRow.Cells("Tarif").Value.ToString, TheRow.Cells("NoArticle").Value.ToString)

                    ' When no text row is found, none of the article cells change, so the row
                    ' keeps whatever it showed before.
                    If Not m_ArticleTexteRow Is Nothing Then

                        With m_ArticleTexteRow

                            TheRow.Cells("Désignation").Value = .Désignation
                            ' TarifCAN is converted to a short before it is stored in NoTarifCAN.
                            TheRow.Cells("NoTarifCAN").Value = CsStringConverter.ConvertToShort(.TarifCAN, 0, 0)
                            TheRow.Cells("NoCAN").Value = .NoCAN
                            TheRow.Cells("Unité").Value = .Unité

                        End With

                        ' A Nothing price array leaves every price cell untouched, unlike an empty
                        ' array, which resets them below.
                        If Not m_ArticlePrixRows Is Nothing Then

                            ' Only the first price row is used, even when the lookup holds
                            ' several.
                            If m_ArticlePrixRows.Length > 0 Then

                                With TheRow
                                    .Cells("EDV").Value = m_ArticlePrixRows(0).EDV
                                    .Cells("Dimension").Value = m_ArticlePrixRows(0).Dimension
                                    .Cells("PrixNet").Value = m_ArticlePrixRows(0).PrixNet
                                    .Cells("PrixBrut").Value = m_ArticlePrixRows(0).PrixBrut
                                    .Cells("PrixPrefab").Value = m_ArticlePrixRows(0).PrixPrefab
                                End With
                            Else

                                ' With no price row, the prices go to 0 and Dimension to an empty
                                ' string, so PrixTotal formulas based on them give 0.
                                With TheRow
                                    .Cells("EDV").Value = 0
                                    .Cells("Dimension").Value = String.Empty
                                    .Cells("PrixNet").Value = 0
                                    .Cells("PrixBrut").Value = 0
                                    .Cells("PrixPrefab").Value = 0
                                End With

                            End If

                        End If

                    End If

                ' Length edits only set the unit and the section number; the quantity and price
                ' cells are not touched here.
                Case "Longueur"

                    If TheGrid.Name = "GridPrefabrication" Then
                    End If

                    ' In GridDebitage, a positive length makes the row count in pieces ("pce") and
                    ' raises NoTroncon from 0 to 1; a zero or negative length changes nothing.
                    If TheGrid.Name = "GridDebitage" Then
                        If CDbl(e.Cell.Value) > 0 Then

                            With TheRow
                                .Cells("Unité").Value = "pce"
                                If CInt(.Cells("NoTroncon").Value) = 0 Then
                                    .Cells("NoTroncon").Value = 1
                                End If
                            End With

                        End If
                    End If

                    ' GridAcReference follows the same rule as GridDebitage: a positive length
                    ' sets unit "pce" and a section number of at least 1.
                    If TheGrid.Name = "GridAcReference" Then
                        If CDbl(e.Cell.Value) > 0 Then

                            With TheRow
                                .Cells("Unité").Value = "pce"
                                If CInt(.Cells("NoTroncon").Value) = 0 Then
                                    .Cells("NoTroncon").Value = 1
                                End If
                            End With

                        End If
                    End If


            End Select


        Catch ex As Exception

        Finally

            'Réinitialisation du flag d'évènement
            GridAcReference.EventManager.AllEventsEnabled = True
            ' Finally runs after normal completion, after the early Exit Sub and after a swallowed
            ' exception alike, so the grids never stay with their events off.
            GridMateriel.EventManager.AllEventsEnabled = True
            GridPrefabrication.EventManager.AllEventsEnabled = True
            GridDebitage.EventManager.AllEventsEnabled = True


        End Try

    End Sub

    ''' <summary>
    ''' Evènement AfterRowUpdate
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridAcReference.AfterRowUpdate, _
                                                                                                                      GridAcReference.AfterRowInsert, _
                                                                                                                      GridMateriel.AfterRowUpdate, _
                                                                                                                      GridMateriel.AfterRowInsert, _
                                                                                                                      GridPrefabrication.AfterRowUpdate, _
                                                                                                                      GridPrefabrication.AfterRowInsert, _
                                                                                                                      GridObjets.AfterRowUpdate, _
                                                                                                                      GridObjets.AfterRowInsert

        ' DataChanged is raised on both row update and row insert in the grids this handler is
        ' attached to.
        DataChanged = True

    End Sub

    ''' <summary>
    ''' Looks for a RowScrollbarUIElement anywhere in the grid's UI element tree; finding one means
    ''' a vertical row scrollbar is currently shown.
    ''' </summary>
    Public Function HasVertScrollBar(ByVal UG As UltraGrid) As Boolean

        Dim ScrollBar As RowScrollbarUIElement = DirectCast( _
            UG.DisplayLayout.UIElement.GetDescendant(GetType(RowScrollbarUIElement)), RowScrollbarUIElement)

        If Not ScrollBar Is Nothing Then
            Return True
        End If
        Return False

    End Function


    ''' <summary>
    ''' Modifie les propriétés d'affichage des sommes
    ''' </summary>
    ''' <param name="Layout"></param>
    Private Sub SetSummariesProp(ByVal Layout As UltraGridLayout)

        'Set Summary Positions Properties

        Layout.Override.SummaryFooterAppearance.BackColor = Color.White
        ' Only the footer's colours and borders are styled here; the summaries themselves come
        ' from SetSummary or SetSummaryDebitage.
        Layout.Override.SummaryFooterAppearance.BorderColor = Color.DarkGray
        Layout.Override.BorderStyleSummaryFooter = UIElementBorderStyle.Solid

        ' With the caption hidden, the "Totaux : " text set below is not displayed.
        Layout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
        Layout.Override.SummaryFooterCaptionAppearance.BackColor = Color.White
        ' This second BackColor overrides the one just above, so the caption background ends up
        ' DarkGray.
        Layout.Override.SummaryFooterCaptionAppearance.BackColor = Color.DarkGray

        Layout.Bands(0).SummaryFooterCaption = "Totaux : "
        Layout.Override.BorderStyleSummaryFooterCaption = UIElementBorderStyle.Solid


        Layout.Override.SummaryValueAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        Layout.Override.SummaryValueAppearance.BackColor = Color.White
        Layout.Override.SummaryValueAppearance.BorderColor = Color.Red
        Layout.Override.BorderStyleSummaryValue = UIElementBorderStyle.Solid


    End Sub

    ''' <summary>
    ''' Modifie les propriétés des colonnes sommes
    ''' </summary>
    ''' <param name="Layout"></param>
    Private Sub SetSummariesColl(ByVal Layout As UltraGridLayout)

        ' Returns early until the form has loaded; it restyles the "cTotal" and "sTotal" summaries
        ' that SetSummary or SetSummaryDebitage added under those keys.
        If Not m_FormLoaded Then Exit Sub
        'Set Summary Positions Collection
        Dim cSummaryTotal As SummarySettings = Layout.Bands(0).Summaries.Item("cTotal")
        Dim sSummaryTotal As SummarySettings

        With cSummaryTotal

            .Appearance.BackColor = Color.FromArgb(255, 192, 192)
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            ' The display format has no placeholder, so "cTotal" acts as a fixed label placed
            ' under PrixTotal rather than a computed value.
            .DisplayFormat = "Total Brut :"
            .SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            .SummaryPositionColumn = Layout.Bands(0).Columns("PrixTotal")
            .SummaryType = Infragistics.Win.UltraWinGrid.SummaryType.Formula

        End With

        sSummaryTotal = Layout.Bands(0).Summaries.Item("sTotal")

        With sSummaryTotal

            .Appearance.BackColor = Color.White
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            ' Sums PrixTotal with thousands grouping and two decimals, e.g. 1234.5 shows as
            ' 1,234.50, with separators following the current culture.
            .DisplayFormat = "{0:#,##0.00}"
            .SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            .SummaryPositionColumn = Layout.Bands(0).Columns("PrixTotal")
            .SummaryType = Infragistics.Win.UltraWinGrid.SummaryType.Sum


        End With

    End Sub

    ''' <summary>
    ''' Adds a label summary and a sum summary, both on PrixTotal; the keys "cTotal" and "sTotal"
    ''' must exist before SetColumnTotal or SetSummariesColl looks them up.
    ''' </summary>
    Private Sub SetSummary(ByVal Band As Infragistics.Win.UltraWinGrid.UltraGridBand)

        Dim pricecol As Infragistics.Win.UltraWinGrid.UltraGridColumn = Band.Columns("PrixTotal")

        Dim LeftApp As New Infragistics.Win.Appearance

        With LeftApp
            .BackColor = Color.FromArgb(255, 192, 192)
            .TextHAlign = Infragistics.Win.HAlign.Center
        End With


        Dim RightApp As New Infragistics.Win.Appearance

        With RightApp
            .BackColor = Color.White
        End With
        ' Added as Sum and then switched to Formula; its placeholder-free DisplayFormat makes it
        ' show the literal text "Total :".
        Dim cSummary As SummarySettings = Band.Summaries.Add("cTotal", _
                                            Infragistics.Win.UltraWinGrid.SummaryType.Sum, _
                                            pricecol)


        With cSummary
            .DisplayFormat = "Total :"
            .SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            .SummaryType = Infragistics.Win.UltraWinGrid.SummaryType.Formula
            ' Appearance holds the LeftApp object itself, so the TextHAlign set two lines below
            ' changes LeftApp and overrides its Center alignment.
            .Appearance = LeftApp
            .SummaryPositionColumn = pricecol
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Left       'Left aligned

        End With

        Dim sSummary As SummarySettings = Band.Summaries.Add("sTotal", _
                                            Infragistics.Win.UltraWinGrid.SummaryType.Sum, _
                                            pricecol)


        With sSummary
            .DisplayFormat = "{0:#,##0.00}"
            .SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            .SummaryType = Infragistics.Win.UltraWinGrid.SummaryType.Sum
            ' SourceColumn is assigned PrixTotal again, the same column already passed to Add.
            .SourceColumn = Band.Columns("PrixTotal")
            .Appearance = RightApp
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

    End Sub
    ''' <summary>
    ''' Builds the same PrixTotal label and sum as SetSummary, plus a label and a sum for Qte keyed
    ''' "cQte" and "sQte".
    ''' </summary>
    Private Sub SetSummaryDebitage(ByVal Band As Infragistics.Win.UltraWinGrid.UltraGridBand)

        Dim pricecol As Infragistics.Win.UltraWinGrid.UltraGridColumn = Band.Columns("PrixTotal")
        Dim qtecol As Infragistics.Win.UltraWinGrid.UltraGridColumn = Band.Columns("Qte")

        Dim LeftApp As New Infragistics.Win.Appearance

        With LeftApp
            .BackColor = Color.FromArgb(255, 192, 192)
            .TextHAlign = Infragistics.Win.HAlign.Center
        End With


        Dim RightApp As New Infragistics.Win.Appearance

        With RightApp
            .BackColor = Color.White
        End With

        Dim cPriceSummary As SummarySettings = Band.Summaries.Add("cTotal", _
                                            Infragistics.Win.UltraWinGrid.SummaryType.Formula, _
                                            pricecol)

        With cPriceSummary
            .DisplayFormat = "Total :"
            .SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            .SummaryType = Infragistics.Win.UltraWinGrid.SummaryType.Formula
            ' LeftApp is shared with cQteSummary below, so a style change made through either
            ' summary's Appearance shows on both labels.
            .Appearance = LeftApp
            .SummaryPositionColumn = pricecol
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Left       'Left aligned

        End With

        Dim sPriceSummary As SummarySettings = Band.Summaries.Add("sTotal", _
                                            Infragistics.Win.UltraWinGrid.SummaryType.Sum, _
                                            pricecol)

        With sPriceSummary
            .DisplayFormat = "{0:#,##0.00}"
            .SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            .SummaryType = Infragistics.Win.UltraWinGrid.SummaryType.Sum
            .SourceColumn = Band.Columns("PrixTotal")
            .Appearance = RightApp
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With


        ' Unlike the price label, this Formula summary gets no SummaryPositionColumn, and its
        ' SummaryType stays as passed to Add.
        Dim cQteSummary As SummarySettings = Band.Summaries.Add("cQte", _
                                           Infragistics.Win.UltraWinGrid.SummaryType.Formula, _
                                           qtecol)

        With cQteSummary
            .DisplayFormat = "Total :"
            .SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            .Appearance = LeftApp
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Left       'Left aligned
        End With


        Dim sQteSummary As SummarySettings = Band.Summaries.Add("sQte", _
                                                  Infragistics.Win.UltraWinGrid.SummaryType.Sum, _
                                                  qtecol)

        With sQteSummary
            ' Quantities are summed with three decimals, e.g. 12.5 shows as 12.500.
            .DisplayFormat = "{0:0.000}"
            .SummaryPosition = Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn
            .SourceColumn = Band.Columns("Qte")
            .Appearance = RightApp
            .Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        End With

    End Sub

#Region "SetColumnTotal"

    ''' <summary>
    ''' OptIndex chooses the price: 0 net, 1 gross, 2 prefabrication. Any other value only sets the
    ''' two-decimal format. UseMajoration swaps Qte for the marked-up MQte. This overload does
    ''' nothing before the form has loaded.
    ''' </summary>
    Private Sub SetColumnTotal(ByVal Layout As UltraGridLayout, ByVal OptIndex As Integer, ByVal UseMajoration As Boolean)

        If Not m_FormLoaded Then Exit Sub

        Try

            ' Any failed lookup, such as a missing "cTotal" summary or PrixTotal column, drops
            ' into the empty Catch and skips the rest of the settings.
            Dim PriceCol As Infragistics.Win.UltraWinGrid.UltraGridColumn = Layout.Bands(0).Columns("PrixTotal")
            PriceCol.Format = "0.00"

            Select Case OptIndex

                Case 0

                    Layout.Bands(0).Columns("PrixTotal").Header.Caption = "Total Net"
                    Layout.Bands(0).Summaries.Item("cTotal").DisplayFormat = "Total Net :"

                    If UseMajoration Then

                        ' Example: PrixNet 12.40 × MQte 23 gives 285.20, while the Qte form with
                        ' Qte 20 gives 248.00.
                        PriceCol.Formula = "[PrixNet] * [MQte]"
                    Else
                        PriceCol.Formula = "[PrixNet] * [Qte]"
                    End If


                Case 1

                    Layout.Bands(0).Columns("PrixTotal").Header.Caption = "Total Brut"
                    ' The caption and the label text change together, so the header and the footer
                    ' label always name the same price kind.
                    Layout.Bands(0).Summaries.Item("cTotal").DisplayFormat = "Total Brut :"

                    If UseMajoration Then
                        PriceCol.Formula = "[PrixBrut] * [MQte]"

                    Else
                        PriceCol.Formula = "[PrixBrut] * [Qte]"


                    End If

                Case 2


                    Layout.Bands(0).Columns("PrixTotal").Header.Caption = "Total Prefab"
                    Layout.Bands(0).Summaries.Item("cTotal").DisplayFormat = "Total Prefab :"

                    If UseMajoration Then
                        PriceCol.Formula = "[PrixPrefab] * [MQte]"

                    Else

                        PriceCol.Formula = "[PrixPrefab] * [Qte]"


                    End If

            End Select


        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Band overload of the same price choice; unlike the Layout overload, it has no loaded-form
    ''' check, so it also works while the band is being built.
    ''' </summary>
    Private Sub SetColumnTotal(ByVal Band As UltraGridBand, ByVal OptIndex As Integer, ByVal UseMajoration As Boolean)


        Try


            Dim PriceCol As Infragistics.Win.UltraWinGrid.UltraGridColumn = Band.Columns("PrixTotal")
            PriceCol.Format = "0.00"


            Select Case OptIndex

                Case 0

                    Band.Columns("PrixTotal").Header.Caption = "Total Net"
                    Band.Summaries.Item("cTotal").DisplayFormat = "Total Net :"

                    ' The Qte formula set here is always replaced by the If below, which gives the
                    ' same result as the Layout overload.
                    PriceCol.Formula = "[PrixNet] * [Qte]"

                    If UseMajoration Then
                        PriceCol.Formula = "[PrixNet] * [MQte]"
                    Else
                        PriceCol.Formula = "[PrixNet] * [Qte]"

                    End If


                Case 1

                    Band.Columns("PrixTotal").Header.Caption = "Total Brut"
                    Band.Summaries.Item("cTotal").DisplayFormat = "Total Brut :"
                    PriceCol.Formula = "[PrixBrut] * [Qte]"

                    If UseMajoration Then
                        PriceCol.Formula = "[PrixBrut] * [MQte]"
                    Else
                        PriceCol.Formula = "[PrixBrut] * [Qte]"


                    End If

                Case 2


                    Band.Columns("PrixTotal").Header.Caption = "Total Prefab"
                    Band.Summaries.Item("cTotal").DisplayFormat = "Total Prefab :"

                    PriceCol.Formula = "[PrixPrefab] * [Qte]"

                    If UseMajoration Then
                        PriceCol.Formula = "[PrixPrefab] * [MQte]"

                    Else
                        PriceCol.Formula = "[PrixPrefab] * [Qte]"
                    End If

            End Select


        Catch
        End Try
    End Sub

#End Region



    ''' <summary>
    ''' Shared by all listed grids; the dialog is kept in ObjColumnChooser and sized and placed
    ''' before it appears.
    ''' </summary>
    Private Sub Grid_BeforeColumnChooserDisplayed(ByVal sender As Object, _
                          ByVal e As Infragistics.Win.UltraWinGrid.BeforeColumnChooserDisplayedEventArgs) _
                          Handles GridAcReference.BeforeColumnChooserDisplayed, GridMateriel.BeforeColumnChooserDisplayed, _
                                  GridPrefabrication.BeforeColumnChooserDisplayed, GridObjets.BeforeColumnChooserDisplayed, _
                                  GridClients.BeforeColumnChooserDisplayed, _
                                  GridCatalogue.BeforeColumnChooserDisplayed, _
                                  GridDebitage.BeforeColumnChooserDisplayed, _
                                  GridDebitageRegroup.BeforeColumnChooserDisplayed
        ObjColumnChooser = e.Dialog

        ' Only the Modal and MdiChild modes are handled; any other mode leaves the dialog's
        ' default size and position.
        Select Case m_FormShowMode

            Case MelviBex.frmShowMode.Modal

                With ObjColumnChooser
                    .Size = New Size(200, 600)
                    ' Docks the 600-high dialog against the right edge of this form's client area
                    ' with a 5-pixel gap: a client width of 1000 puts it at x = 1000 − 205 = 795.
                    .Location = New Point(Me.ClientSize.Width - (.Size.Width + 5), 0)
                    .DisposeOnClose = DefaultableBoolean.True
                    .StartPosition = FormStartPosition.Manual
                End With

            Case MelviBex.frmShowMode.MdiChild

                With ObjColumnChooser

                    ' The chooser becomes a child of the same MDI parent, so its position is
                    ' measured from the parent's client width rather than this form's.
                    .MdiParent = Me.MdiParent
                    .Size = New Size(200, 600)
                    .Location = New Point(.MdiParent.ClientSize.Width - (.Size.Width + 5), 0)
                    .DisposeOnClose = DefaultableBoolean.True
                    .StartPosition = FormStartPosition.Manual

                End With

        End Select
        'Configure the Column Chooser for multiband support
        With ObjColumnChooser.ColumnChooserControl
            ' Lists columns from every band as check boxes, in the grid's own order, and copies
            ' the source grid's look.
            .MultipleBandSupport = Infragistics.Win.UltraWinGrid.MultipleBandSupport.DisplayColumnsFromAllBands
            .Style = Infragistics.Win.UltraWinGrid.ColumnChooserStyle.AllColumnsWithCheckBoxes

            .SyncLookWithSourceGrid = True

            .DisplayLayout.Appearance.BackColor = SystemColors.Window

            .ColumnDisplayOrder = Infragistics.Win.UltraWinGrid.ColumnDisplayOrder.SameAsGrid
        End With


    End Sub

End Class
