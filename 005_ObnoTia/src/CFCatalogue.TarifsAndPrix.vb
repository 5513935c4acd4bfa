' Manages tarifs, units and price rows in the catalogue data set behind the form, with m_Tarif as
' the current tarif that article lookups and price recalculation share. CreateNewTarif adds the
' tarif to Article_Tarifs and to TblListCatalogue, makes it current, then calls SetDefautUnité,
' which uses ExistUnité to add any missing units numbered 0 to 20. PrixAdds gives a price row to
' articles that have none, and RecalculePrix recomputes the gross price of the current tarif's
' price rows. Both show progress in the status bar and set DataChanged. Option Compare Text makes
' the string comparisons here, such as Select Case on button keys, case-insensitive.
Option Compare Text

Partial Public Class CFCatalogue
    Inherits System.Windows.Forms.Form

    Public Delegate Sub DataUpdatedEventHandler(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs)
    ''' <summary>
    ''' The arguments carry the name of a tarif, through LoadCatalogueEndEventArgs.
    ''' </summary>
    Public Delegate Sub LoadCatalogueEventHandler(ByVal sender As Object, ByVal e As LoadCatalogueEndEventArgs)

    ''' <summary>
    ''' PageUp and PageDown move through the articles bound to BdsTarifToTexte. Return moves focus
    ''' to the designation field, and Escape puts back the value stored in the control's Tag.
    ''' </summary>
    Private Sub ChpNoArticle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChpNoArticle.KeyDown
        Select Case e.KeyCode
            Case Keys.PageUp
                BdsTarifToTexte.MovePrevious()
            Case Keys.PageDown
                BdsTarifToTexte.MoveNext()
            Case Keys.Return
                ChpDésignation.Select()
            Case Keys.Escape
                ChpNoArticle.Value = ChpNoArticle.Tag
        End Select
    End Sub

    Private Sub ChpNoArticle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpNoArticle.Validated
    End Sub

    ''' <summary>
    ''' Finds the article by the table's two-part key, in the order current tarif then article
    ''' number. If no row matches, m_Désignation, m_Libellé and m_Unité keep their previous values.
    ''' </summary>
    Public Sub GetNoArticle(ByVal NoArticle As String)
        Dim RowTexte As TelreNex.DsCatalogue.Article_TexteRow = CType(Ds_Catalogue.Article_Texte.Rows.Find(New Object() {m_Tarif, NoArticle}), TelreNex.DsCatalogue.Article_TexteRow)
        If Not RowTexte Is Nothing Then
            m_Désignation = RowTexte.Désignation
            m_Libellé = RowTexte.Libellé
            m_Unité = RowTexte.Unité
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when Article_Tarifs exists and every step succeeds. If an exception
    ''' happens after the first Rows.Add, the Article_Tarifs row stays in the table, a message box
    ''' is shown, and the function returns False.
    ''' </summary>
    Public Function CreateNewTarif(ByVal Tarif As String, ByVal Information As String, ByVal NoTarif As String, ByVal URL As String) As Boolean
        Dim Result As Boolean
        Try
            If Not Ds_Catalogue.Article_Tarifs Is Nothing Then
                Dim RowInsert As TelreNex.DsCatalogue.Article_TarifsRow = CType(Ds_Catalogue.Article_Tarifs.NewRow, TelreNex.DsCatalogue.Article_TarifsRow)
                RowInsert.Tarif = Tarif
                RowInsert.Information = Information
                RowInsert.NoTarif = NoTarif
                RowInsert.URL = URL
                ' A new tarif gets list id 0 and the current year as a Short, for example 2024
                ' when run that year.
                RowInsert.IdList = 0
                RowInsert.IdYear = CShort(Date.Now.Year)
                Ds_Catalogue.Article_Tarifs.Rows.Add(RowInsert)
                Dim RowInsertList As TelreNex.DsCatalogue.TblListCatalogueRow = CType(Ds_Catalogue.TblListCatalogue.NewRow, TelreNex.DsCatalogue.TblListCatalogueRow)
                ' The Article_Tarifs columns are copied by name: TblListCatalogue holds them in
                ' another order (DataBaseName third).
                For Each Col As DataColumn In Ds_Catalogue.Article_Tarifs.Columns
                    RowInsertList(Col.ColumnName) = RowInsert(Col)
                Next
                ' DataBaseName is set after the column copy, from m_BaseName.
                RowInsertList.DataBaseName = m_BaseName
                Ds_Catalogue.TblListCatalogue.Rows.Add(RowInsertList)
                CbTarif.Refresh()
                ' The new tarif becomes the current one used by GetNoArticle and RecalculePrix,
                ' and the current row of BdsTarif, which MnuDeleteTarif removes.
                m_Tarif = Tarif
                SetBdsTarif(Tarif)
                ' Ensures that units 0 to 20 exist for the new tarif's articles.
                SetDefautUnité()
                DataChanged = True
                Result = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la création d'un Tarif !." & Chr(13) & Chr(10) & ex.Message, "Error CreateNewTarif", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Adds a row only for numbers that ExistUnité does not find, so existing rows and their labels
    ''' are never overwritten. Any exception is swallowed, which stops the loop and keeps the units
    ''' added up to that point.
    ''' </summary>
    Private Sub SetDefautUnité()
        Try
            If Not Ds_Catalogue.Article_Unité Is Nothing Then
                For NoUnité As Integer = 0 To 20
                    If ExistUnité(NoUnité) = False Then
                        Dim RowInsert As TelreNex.DsCatalogue.Article_UnitéRow = CType(Ds_Catalogue.Article_Unité.NewRow, TelreNex.DsCatalogue.Article_UnitéRow)
                        With RowInsert
                            .NoUnité = CType(NoUnité, Int16)
                            Select Case NoUnité
                                Case 0
                                    .Unité = String.Empty
                                Case 1
                                    .Unité = "m"
                                Case 2
                                    .Unité = "m2"
                                Case 3
                                    .Unité = "m3"
                                Case 4
                                    .Unité = "kg"
                                Case 5
                                    .Unité = "gr"
                                Case 6
                                    .Unité = "pce"
                                Case 7
                                    .Unité = "l"
                                Case 8
                                    .Unité = "h"
                                Case 9
                                    .Unité = "%"
                                Case 10
                                    .Unité = "bloc"
                                Case 11
                                    .Unité = "mm"
                                Case 12
                                    .Unité = "cm"
                                Case 13
                                    .Unité = "km"
                                Case 14
                                    .Unité = "Paire"
                                Case 15
                                    .Unité = "Unité"
                                Case 16
                                    .Unité = "Roul."
                                Case 17
                                    .Unité = "Stk"
                                Case 18
                                    .Unité = "litre"
                                Case 19
                                    .Unité = "bidon"
                                Case 20
                                    .Unité = "-"
                            End Select
                        End With
                        Ds_Catalogue.Article_Unité.Rows.Add(RowInsert)
                    End If
                Next NoUnité
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rows.Contains searches the primary key, so NoUnité must be the key of Article_Unité. The
    ''' result is False when the table is missing or empty, or when an exception occurs, because the
    ''' function's default value is returned.
    ''' </summary>
    Private Function ExistUnité(ByVal NoUnité As Integer) As Boolean
        Try
            If Not Ds_Catalogue.Article_Unité Is Nothing AndAlso Ds_Catalogue.Article_Unité.Rows.Count > 0 Then
                Return Ds_Catalogue.Article_Unité.Rows.Contains(NoUnité)
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Looks at every Article_Texte row, whatever its tarif. Each article with no child price rows
    ''' gets one, copying Tarif and NoArticle from the article and using the EDV and NoTabelle
    ''' passed in. Returns True only if the table has rows and no exception occurs.
    ''' </summary>
    Private Function PrixAdds(ByVal Tarif As String, ByVal EDV As Short, ByVal NoTabelle As Short) As Boolean
        StatusBar.Panels("Status").Text = "Veuillez patienter, recalcule les Prix..."
        Try
            If Ds_Catalogue.Article_Texte.Rows.Count > 0 Then
                Dim ArtRow As TelreNex.DsCatalogue.Article_TexteRow
                Dim Cp As Integer = 0
                With StatusBar.Panels("ProgressBar").ProgressBarInfo
                    .Minimum = 0
                    ' With Maximum equal to the row count, the bar is full after the last row.
                    .Maximum = Ds_Catalogue.Article_Texte.Rows.Count
                    .Value = 0
                End With
                For Each ArtRow In Ds_Catalogue.Article_Texte.Rows
                    If ArtRow.GetArticle_PrixRows().Length = 0 Then
                        Dim RowInsert As TelreNex.DsCatalogue.Article_PrixRow = CType(Ds_Catalogue.Article_Prix.NewRow, TelreNex.DsCatalogue.Article_PrixRow)
                        RowInsert.Tarif = ArtRow.Tarif
                        RowInsert.NoArticle = ArtRow.NoArticle
                        RowInsert.EDV = EDV
                        RowInsert.NoTabelle = NoTabelle
                        Ds_Catalogue.Article_Prix.Rows.Add(RowInsert)
                    End If
                    Cp += 1
                    StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = Cp
                    ' The loop runs on the UI thread, so the bar is redrawn on each step to show
                    ' progress.
                    StatusBar.Refresh()
                Next ArtRow
                DataChanged = True
                PrixAdds = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors l'addition d'un prix !." & Chr(13) & Chr(10) & ex.Message, "PrixAdd", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' These resets are outside the Try, so the status text and bar are cleared even after an
        ' error.
        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
    End Function

    Private Function RecalculePrix() As Boolean
        Try
            ' Single quotes in the tarif name are doubled so the filter string stays valid. For
            ' example, O'Brien becomes 'O''Brien'.
            Dim RowsPrix As TelreNex.DsCatalogue.Article_PrixRow() = CType(Ds_Catalogue.Article_Prix.Select("Tarif='" & Replace(m_Tarif, "'", "''") & "'"), TelreNex.DsCatalogue.Article_PrixRow())
            If RowsPrix.Length > 0 Then
                Dim Cp As Integer = 0
                With StatusBar.Panels("ProgressBar").ProgressBarInfo
                    .Minimum = 0
                    .Maximum = RowsPrix.Length
                    .Value = 0
                End With
                Dim NoTabelle As Integer = CInt(CbRecalculePrix.Value)
                Dim ChangeTabelle As Boolean = CkSetNoTabelle.Checked
                Dim NewNoEdv As Short = CShort(ChpRecalculePrix_NoEDV.Value)
                Dim ChangeNoEDV As Boolean = CkSetEDV.Checked
                Dim NewRowTabelle As TelreNex.DsCatalogue.Article_TabellesRow = Nothing
                ' Looks up the chosen table number for the current tarif. If no table matches,
                ' ChangeTabelle is turned off, so factors keep their values and NewRowTabelle is
                ' never read while it is Nothing.
                Dim RowsTabelles As TelreNex.DsCatalogue.Article_TabellesRow() = CType(Ds_Catalogue.Article_Tabelles.Select("Tarif='" & Replace(m_Tarif, "'", "''") & "' And NoTabelle=" & NoTabelle.ToString), TelreNex.DsCatalogue.Article_TabellesRow())
                If RowsTabelles.Length > 0 Then
                    NewRowTabelle = RowsTabelles(0)
                Else
                    ChangeTabelle = False
                End If
                Dim PrixRow As TelreNex.DsCatalogue.Article_PrixRow
                For Each PrixRow In RowsPrix
                    ' The factor and EDV are replaced before the gross price is computed, so the
                    ' new price uses the new factor.
                    If ChangeTabelle Then PrixRow.FacteurMatériel = NewRowTabelle.MFmFacteur
                    If ChangeNoEDV Then PrixRow.EDV = NewNoEdv
                    ' Gross price is the material part plus the labour part. For example, PrixNet
                    ' 10 × factor 1.5 + PrixHeure 60 × TempsMontage 0.5 = 15 + 30 = 45.
                    PrixRow.PrixBrut = PrixRow.PrixNet * PrixRow.FacteurMatériel + PrixRow.PrixHeure * PrixRow.TempsMontage
                    Cp += 1
                    StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = Cp
                    StatusBar.Refresh()
                Next PrixRow
                DataChanged = True
                RecalculePrix = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors du calcule des prix !." & Chr(13) & Chr(10) & ex.Message, "RecalculePrix", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Only the progress bar is reset here, in every case, because the line is outside the Try.
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
    End Function

    Private Sub CkSetEDV_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkSetEDV.CheckedChanged
    End Sub

    ''' <summary>
    ''' Copies the EDV of the chosen Article_Dimension row into the field that RecalculePrix reads
    ''' when CkSetEDV is checked.
    ''' </summary>
    Private Sub CbTarifToDimension_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbTarifToDimension.SelectionChanged
        Dim tmpcb As Infragistics.Win.UltraWinEditors.UltraComboEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraComboEditor)
        Dim ValoLigne As TelreNex.DsCatalogue.Article_DimensionRow
        ' A selection without an item or list object resets the EDV field to 0.
        If tmpcb.SelectedItem IsNot Nothing AndAlso tmpcb.SelectedItem.ListObject IsNot Nothing Then
            ValoLigne = CType(CType(tmpcb.SelectedItem.ListObject, DataRowView).Row, TelreNex.DsCatalogue.Article_DimensionRow)
            ChpRecalculePrix_NoEDV.Value = ValoLigne.EDV
        Else
            ChpRecalculePrix_NoEDV.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Whenever the tarif binding list changes, each non-empty table or dimension combo is reset to
    ''' its first item.
    ''' </summary>
    Private Sub BdsTarif_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsTarif.ListChanged
        If CbDefNoTabelle.Items.Count > 0 Then CbDefNoTabelle.SelectedIndex = 0
        If CbRecalculePrix.Items.Count > 0 Then CbRecalculePrix.SelectedIndex = 0
        If CbDefNoTabelle.Items.Count > 0 Then CbDefNoTabelle.SelectedIndex = 0
        If CbTarifToDimension.Items.Count > 0 Then CbTarifToDimension.SelectedIndex = 0
        If CbTabelleAddPrix.Items.Count > 0 Then CbTabelleAddPrix.SelectedIndex = 0
    End Sub
End Class

''' <summary>
''' Gives the form's editor buttons tooltips based on each button's key.
''' </summary>
Friend Class EditorButtonToolTipProvider
    Implements Infragistics.Win.IToolTipItem

    Public Sub New()
    End Sub

    Private Function GetToolTipInfo(ByVal mousePosition As Point, ByVal element As Infragistics.Win.UIElement, ByVal previousToolTipElement As Infragistics.Win.UIElement, ByVal toolTipInfoDefault As Infragistics.Win.ToolTipInfo) As Infragistics.Win.ToolTipInfo Implements Infragistics.Win.IToolTipItem.GetToolTipInfo

        Dim button As Infragistics.Win.UltraWinEditors.EditorButton
        Dim key As String

        ' Elements that are not part of an EditorButton have a null context, and for them the
        ' default tooltip is returned unchanged.
        button = TryCast(element.GetContext(GetType(Infragistics.Win.UltraWinEditors.EditorButton), False), Infragistics.Win.UltraWinEditors.EditorButton)

        If Not button Is Nothing Then

            key = button.Key

            ' Keys other than these three keep the default tooltip text.
            Select Case key
                Case "BtnListTarif"
                    toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour actualiser la liste des Catalogues"
                Case "BtnListUnité"
                    toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour la liste des Unités"
                Case "BtnSetTabelles"
                    toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour appliquer la tabelle sélectionnée"
            End Select
        End If

        Return toolTipInfoDefault
    End Function
End Class

#Region "EventArgs"
''' <summary>
''' Event data for LoadCatalogueEventHandler. The tarif name is set in the constructor and can be
''' changed later through the property.
''' </summary>
Public Class LoadCatalogueEndEventArgs
    Inherits EventArgs

    Dim m_TarifName As String
    Public Sub New(ByVal TarifName As String)
        Me.m_TarifName = TarifName
    End Sub

    Public Property TarifName() As String
        Get
            Return m_TarifName
        End Get
        Set(ByVal Value As String)
            m_TarifName = Value
        End Set
    End Property
End Class
#End Region
