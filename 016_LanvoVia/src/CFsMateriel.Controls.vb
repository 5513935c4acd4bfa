' Handles the catalogue grid on the materials form. It sets up the grid's columns and filter row,
' updates the status bar when the mouse hovers over or leaves the grid, and turns the selected
' catalogue rows into new Materiel or Prefabrication rows when a row is double-clicked. The
' double-click handler picks a target by m_PreviousActiveTabKey. Each AddNew method walks the
' selection and skips articles already present for m_CurNoSortie. It then builds a row through
' GetNewArticleMat or GetNewArticlePref, which read m_ArticleTexteRow and m_ArticlePrixRows after
' calling GetNoArticle, adds the row to Ds_Datas and sets DataChanged. Option Compare Text makes
' the string comparisons here, including the Select Case on tab keys, ignore case.
Option Compare Text

Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports MelviBex.CsCommande
Imports MelviBex.CsStringConverter
Imports MelviBex.CsReportResult
Imports TelreNex.DsCatalogue
Imports TelreNex.DsDatas

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the tooltip only when the cell's tooltip item is an sMaterielLtToolTipProvider, so
    ''' tooltip items of other types stay attached to the element.
    ''' </summary>
    Private Sub GridClients_MouseLeaveElement(ByVal sender As Object, ByVal e As UIElementEventArgs) Handles GridClients.MouseLeaveElement
        If TypeOf (e.Element) Is CellUIElement AndAlso TypeOf (e.Element.ToolTipItem) Is sMaterielLtToolTipProvider Then
            e.Element.ToolTipItem = Nothing
        End If
    End Sub

    Private Sub GridCatalogue_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridCatalogue.AfterSelectChange
        If (GridCatalogue.Selected.Rows.Count > 0) Then
        End If
    End Sub


    ''' <summary>
    ''' GridResize does the resizing for this grid.
    ''' </summary>
    Private Sub GridCatalogue_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCatalogue.Resize
        GridResize(GridCatalogue)
    End Sub

    ''' <summary>
    ''' Column setup runs first, then scrolling, auto-fit and the shared appearance. An exception at
    ''' any step skips the steps after it and is reported in a message box, so the grid keeps
    ''' whatever layout was applied up to that point.
    ''' </summary>
    Private Sub GridCatalogue_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridCatalogue.InitializeLayout
        Try
            GridCatalogueInitBand_0(e.Layout.Bands(0))
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToLastItem
            ' ExtendLastColumn stretches the last visible column to fill the remaining width,
            ' which works alongside the fixed and minimum widths set per column.
            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
            CalriBexInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & ControlChars.CrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    ''' <summary>
    ''' Configures every catalogue column by key. The visible columns (NoArticle, NoCAN,
    ''' Désignation, Libellé, Unité) and most hidden ones are read-only, and a click on them selects
    ''' the whole row, which is the selection the double-click handler and the AddNew methods read.
    ''' The hidden key and description columns set last leave CellActivation and CellClickAction at
    ''' the band defaults.
    ''' </summary>
    Private Sub GridCatalogueInitBand_0(ByVal GridBand As UltraGridBand)
        GridCatalogue.UseOsThemes = DefaultableBoolean.[False]
        With GridBand.Columns("Tarif")
            .Header.Caption = "Tarif"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.[False]
            ' Tarif stays hidden but is still read from each selected row's cells when articles
            ' are added, so it must remain in the band.
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 100
        End With

        ' NoArticle is shown and, together with Tarif, identifies the article copied into the
        ' target tables.
        With GridBand.Columns("NoArticle")
            .Header.Caption = "NoArticle"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.[False]
            .Hidden = False
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 100
        End With

        With GridBand.Columns("TarifSSIV")
            .Header.Caption = "Tarif SSIV"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 150
        End With

        With GridBand.Columns("NoSSIV")
            .Header.Caption = "NoSSIV"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 150
        End With

        With GridBand.Columns("EDVSSIV")
            .Header.Caption = "EDV SSIV"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 100
        End With

        With GridBand.Columns("TarifCAN")
            .Header.Caption = "Tarif CAN"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 100
        End With

        ' NoCAN is locked to a single width of 75 by setting Width, MinWidth and MaxWidth alike,
        ' so users cannot resize it.
        With GridBand.Columns("NoCAN")
            .Header.Caption = "NoCAN"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = False
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 75
            .MinWidth = 75
            .MaxWidth = 75
            ' Three-section .NET numeric format: positive values get at least three integer digits
            ' and exactly three decimals, so 12.5 shows as 012.500, while negative values and zero
            ' show as an empty cell.
            .Format = "000.000;'';''"
        End With

        With GridBand.Columns("NoFabriquant")
            .Header.Caption = "NoFabriquant"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 100
        End With

        ' Désignation and Libellé have minimum widths, so auto-fit and user sizing cannot shrink
        ' them below 300 and 200 pixels.
        With GridBand.Columns("Désignation")
            .Header.Caption = "Désignation"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = False
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 300
            .MinWidth = 300
        End With

        With GridBand.Columns("Libellé")
            .Header.Caption = "Libellé"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = False
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 200
            .MinWidth = 200
        End With

        ' Unité is fixed at 50 pixels in the same way as NoCAN.
        With GridBand.Columns("Unité")
            .Header.Caption = "Unité"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = False
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 50
            .MinWidth = 50
            .MaxWidth = 50
        End With

        With GridBand.Columns("Indice1")
            .Header.Caption = "Indice 1"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 50
        End With

        With GridBand.Columns("Indice2")
            .Header.Caption = "Indice 2"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 50
        End With

        With GridBand.Columns("Indice3")
            .Header.Caption = "Indice 3"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 50
        End With

        With GridBand.Columns("ArticlePourcent")
            .Header.Caption = "Article Pourcent"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 50
        End With

        With GridBand.Columns("Symbole")
            .Header.Caption = "Symbole"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 50
        End With

        With GridBand.Columns("Vue")
            .Header.Caption = "Vue"
            .CellActivation = Activation.NoEdit
            .CellClickAction = CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 50
        End With

        ' The ID columns are hidden and also excluded from row filtering, while the other hidden
        ' descriptive columns stay filterable.
        With GridBand.Columns("UnitéId")
            .Hidden = True
            .Header.Caption = "UnitéId"
            .AllowRowFiltering = DefaultableBoolean.[False]
            .Width = 50
        End With

        With GridBand.Columns("GenreMatérielID")
            .Hidden = True
            .Header.Caption = "GenreMatérielID"
            .AllowRowFiltering = DefaultableBoolean.[False]
            .Width = 50
        End With

        With GridBand.Columns("GenreMatériel")
            .Hidden = True
            .Header.Caption = "Genre Matériel"
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 75
        End With

        With GridBand.Columns("NoUSGBS")
            .Hidden = True
            .Header.Caption = "No USGBS"
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 75
        End With

        With GridBand.Columns("NoST")
            .Hidden = True
            .Header.Caption = "No ST"
            .AllowRowFiltering = DefaultableBoolean.[True]
            .Width = 75
        End With

        ' Band-wide behaviour: users cannot delete or add rows, and they can move, swap and resize
        ' columns only within this band. Column sizing is synchronised across rows, and rows
        ' auto-size up to five lines of text.
        With GridBand.Override
            .AllowDelete = DefaultableBoolean.[False]
            .AllowAddNew = AllowAddNew.No
            .AllowColMoving = AllowColMoving.WithinBand
            .AllowColSizing = AllowColSizing.Synchronized
            .AllowColSwapping = AllowColSwapping.WithinBand
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement
            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(CType((CType(245, Byte)), Integer), CType((CType(250, Byte)), Integer), CType((CType(255, Byte)), Integer))
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            .SpecialRowSeparator = SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            ' Filtering uses a filter row above the data. The filter re-evaluates on each
            ' keystroke, the operator selector is hidden and the default operator is StartsWith,
            ' so typing AB in the NoArticle filter cell keeps only the rows whose article number
            ' begins with AB.
            .AllowRowFiltering = DefaultableBoolean.[True]
            .FilterUIType = FilterUIType.FilterRow
            .FilterOperandStyle = FilterOperandStyle.Combo
            .FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = FilterOperatorLocation.Hidden
            .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = FilterOperatorDefaultValue.StartsWith
            ' An empty prompt leaves the filter row blank instead of showing instruction text.
            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = Color.LightYellow
        End With
    End Sub

    ''' <summary>
    ''' Replaces the grid's own delete prompt with a French Yes/No question whose default button is
    ''' No, so pressing Enter declines. The row count goes into the message: three selected rows
    ''' give "supprimer 3 Catalogue(s)".
    ''' </summary>
    Private Sub GridCatalogue_BeforeRowsDeleted(sender As Object, e As BeforeRowsDeletedEventArgs) Handles GridCatalogue.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        Dim ret As DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Catalogue(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If ret = Windows.Forms.DialogResult.Yes Then
            For Each GridRow In e.Rows

            Next
        End If
        ' Only an explicit No cancels. Any other result lets the grid carry on with the deletion.
        If ret = Windows.Forms.DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The status hint depends on the selection: with at least one row selected it shows "Editer",
    ''' otherwise the browse and delete hint.
    ''' </summary>
    Private Sub GridCatalogue_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCatalogue.MouseHover
        If GridCatalogue.Selected.Rows.Count > 0 Then
            StatusBar.Panels("Status").Text = "Editer"
        Else
            StatusBar.Panels("Status").Text = "Consulter, Supprimer dans la Liste"
        End If
    End Sub

    ''' <summary>
    ''' Clears the hint set on hover so it does not linger after the pointer leaves the grid.
    ''' </summary>
    Private Sub GridCatalogue_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCatalogue.MouseLeave
        StatusBar.Panels("Status").Text = ""
    End Sub

    ''' <summary>
    ''' The tab recorded in m_PreviousActiveTabKey decides which list receives the selected
    ''' articles. Because of Option Compare Text the keys match regardless of case, and any other
    ''' key makes the double-click do nothing.
    ''' </summary>
    Private Sub GridCatalogue_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs) Handles GridCatalogue.DoubleClickRow
        Select Case m_PreviousActiveTabKey
            Case "Reference"
                AddNewArticlesReference()

            Case "Materiel"
                AddNewArticlesMateriel()

            Case "Prefabrication"
                AddNewArticlesPrefabrication()
        End Select
    End Sub

    ''' <summary>
    ''' Returns Nothing when no catalogue row is selected, when m_ArticleTexteRow is Nothing after
    ''' GetNoArticle, or when an exception occurs, which is also shown to the user. The selection
    ''' only gates the call: the article copied is the one named by the Tarif and NoArticle
    ''' arguments. The returned row is detached, and the caller must add it to sMat_Materiel.
    ''' </summary>
    Private Function GetNewArticleMat(ByVal Tarif As String, ByVal NoArticle As String) As sMat_MaterielRow
        GetNewArticleMat = Nothing
        If GridCatalogue.Selected.Rows.Count > 0 Then
            Dim GridRow As UltraGridRow = GridCatalogue.Selected.Rows(0)
            Try
                GetNoArticle(Tarif, NoArticle)
                ' Text data comes from m_ArticleTexteRow. TarifCAN and NoCAN go through
                ' ConvertDBNullOrEmpty with 0 as the fallback, and Désignation and Unité are
                ' converted with ToString.
                If m_ArticleTexteRow IsNot Nothing Then

                    Dim myNewRow As sMat_MaterielRow = CType(Ds_Datas.sMat_Materiel.NewRow, sMat_MaterielRow)
                    With myNewRow
                        .NoSortie = m_CurNoSortie
                        .Tarif = Tarif
                        .NoArticle = NoArticle
                        ' Index comes from GetNewMatIndex for the current sortie before the row is
                        ' added, so every call yields the index from the table's state at that
                        ' moment.
                        .Index = GetNewMatIndex(m_CurNoSortie)
                        .NoTarifCAN = ConvertDBNullOrEmpty(Of Short)(m_ArticleTexteRow("TarifCAN"), 0)
                        .NoCAN = ConvertDBNullOrEmpty(Of Single)(m_ArticleTexteRow("NoCAN"), 0)
                        .Désignation = m_ArticleTexteRow("Désignation").ToString
                        .Unité = m_ArticleTexteRow("Unité").ToString
                        .NoTarifCAN = ConvertDBNullOrEmpty(Of Short)(m_ArticleTexteRow("TarifCAN"), 0)
                        .NoCAN = ConvertDBNullOrEmpty(Of Single)(m_ArticleTexteRow("NoCAN"), 0)
                        ' A new line always starts with a quantity of 1 and a PrixTotal of 0.
                        .Qte = 1
                        .Désignation = m_ArticleTexteRow("Désignation").ToString
                        .Unité = m_ArticleTexteRow("Unité").ToString
                        ' Price fields come from the first entry of m_ArticlePrixRows only. When
                        ' that array is Nothing or empty, EDV, Dimension and the prices keep
                        ' whatever the new row had by default.
                        If m_ArticlePrixRows IsNot Nothing Then
                            If m_ArticlePrixRows.Length > 0 Then
                                .EDV = CType(m_ArticlePrixRows(0).EDV, Integer)
                                .Dimension = m_ArticlePrixRows(0).Dimension
                                .PrixNet = m_ArticlePrixRows(0).PrixNet
                                .PrixBrut = m_ArticlePrixRows(0).PrixBrut
                                .PrixPrefab = m_ArticlePrixRows(0).PrixPrefab
                                .PrixTotal = 0
                            End If
                        End If
                    End With
                    GetNewArticleMat = myNewRow
                End If
            Catch ex As Exception
                MessageBox.Show("Erreur lors d'un Nouvel Article !." & ControlChars.CrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Adds every selected catalogue row to the Materiel list for m_CurNoSortie. Example: with
    ''' three rows selected, one of which already exists, the user gets one warning, two rows are
    ''' added and the status reads "2 Article(s) ajouté(s) à la liste Materiel...". Afterwards the
    ''' Materiel tab is selected and GridMateriel leaves edit mode.
    ''' </summary>
    Private Sub AddNewArticlesMateriel()
        Dim addItems As Integer
        ' BdsEntete stops raising list-change events for the whole batch. The switch happens
        ' before Try so that the Finally block can always turn events back on and refresh the
        ' currency manager, even after an error.
        BdsEntete.RaiseListChangedEvents = False
        Try
            If GridCatalogue.Selected.Rows.Count > 0 Then
                Dim GridEnum As RowEnumerator = GridCatalogue.Selected.Rows.GetEnumerator
                While GridEnum.MoveNext
                    Dim GridRow As UltraGridRow = CType(GridEnum.Current, UltraGridRow)
                    ' Values are read from the cells' display Text, so they reach the key check
                    ' and the new row exactly as the grid shows them.
                    If ExistMateriel(m_CurNoSortie, GridRow.Cells("Tarif").Text, GridRow.Cells("NoArticle").Text) = False Then
                        Dim myNewRow As sMat_MaterielRow = GetNewArticleMat(GridRow.Cells("Tarif").Text, GridRow.Cells("NoArticle").Text)
                        If myNewRow IsNot Nothing Then
                            ' If an exception happens here or in the check above, the outer Catch
                            ' ends the loop. Rows added before it stay in the table, and the tab
                            ' switch and status update are skipped.
                            Ds_Datas.sMat_Materiel.Rows.Add(myNewRow)
                            DataChanged = True
                            addItems += 1
                        End If
                    Else
                        MessageBox.Show("l'Article No <" & GridRow.Cells("NoArticle").Text & "> existe déjà !." & ControlChars.CrLf & "il ne sera pas ajouté à la liste Materiel.", "Ajouter des Articles", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End While
                Tab.Tabs("Materiel").Selected = True
                StatusBar.Panels("Status").Text = addItems.ToString & " Article(s) ajouté(s) à la liste Materiel..."
                GridMateriel.PerformAction(UltraGridAction.ExitEditMode)
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur c'est produite lors de l'ajout d'Articles !." & ControlChars.CrLf & ex.Message, "AddNewArticlesMateriel", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            ' Refreshing the currency manager after events are back on lets controls bound to
            ' BdsEntete pick up the changes made while notifications were off.
            BdsEntete.CurrencyManager.Refresh()
            BdsEntete.RaiseListChangedEvents = True
        End Try
    End Sub

    ''' <summary>
    ''' DataRowCollection.Contains with an array of key values requires sMat_Materiel to have a
    ''' primary key of exactly three columns in the order NoSortie, Tarif, NoArticle. Otherwise it
    ''' throws instead of returning False.
    ''' </summary>
    Private Function ExistMateriel(ByVal NoSortie As String, ByVal Tarif As String, ByVal NoArticle As String) As Boolean
        ExistMateriel = Ds_Datas.sMat_Materiel.Rows.Contains(New Object() {NoSortie, Tarif, NoArticle})
    End Function

    ''' <summary>
    ''' Works like GetNewArticleMat but builds a row for sMat_Prefabrication. It takes its Index
    ''' from GetNewPrfIndex and also stores NoTroncon, and it returns Nothing under the same
    ''' conditions.
    ''' </summary>
    Private Function GetNewArticlePref(ByVal Tarif As String, ByVal NoArticle As String, ByVal NoTroncon As Integer) As sMat_PrefabricationRow
        GetNewArticlePref = Nothing
        If GridCatalogue.Selected.Rows.Count > 0 Then
            Dim GridRow As UltraGridRow = GridCatalogue.Selected.Rows(0)
            Try
                GetNoArticle(Tarif, NoArticle)
                If m_ArticleTexteRow IsNot Nothing Then

                    Dim myNewRow As sMat_PrefabricationRow = CType(Ds_Datas.sMat_Prefabrication.NewRow, sMat_PrefabricationRow)
                    With myNewRow
                        .NoSortie = m_CurNoSortie
                        .Tarif = Tarif
                        .NoArticle = NoArticle
                        .Index = GetNewPrfIndex(m_CurNoSortie)
                        .NoTarifCAN = ConvertDBNullOrEmpty(Of Short)(m_ArticleTexteRow("TarifCAN"), 0)
                        .NoCAN = ConvertDBNullOrEmpty(Of Single)(m_ArticleTexteRow("NoCAN"), 0)
                        .Désignation = m_ArticleTexteRow("Désignation").ToString
                        .Unité = m_ArticleTexteRow("Unité").ToString
                        .NoTarifCAN = ConvertDBNullOrEmpty(Of Short)(m_ArticleTexteRow("TarifCAN"), 0)
                        .NoCAN = ConvertDBNullOrEmpty(Of Single)(m_ArticleTexteRow("NoCAN"), 0)
                        .Qte = 1
                        .Désignation = m_ArticleTexteRow("Désignation").ToString
                        .Unité = m_ArticleTexteRow("Unité").ToString
                        ' NoTroncon is the only field set here that the Materiel variant does not
                        ' have.
                        .NoTroncon = NoTroncon
                        If m_ArticlePrixRows IsNot Nothing Then
                            If m_ArticlePrixRows.Length > 0 Then
                                .EDV = CType(m_ArticlePrixRows(0).EDV, Integer)
                                .Dimension = m_ArticlePrixRows(0).Dimension
                                .PrixNet = m_ArticlePrixRows(0).PrixNet
                                .PrixBrut = m_ArticlePrixRows(0).PrixBrut
                                .PrixPrefab = m_ArticlePrixRows(0).PrixPrefab
                                .PrixTotal = 0
                            End If
                        End If
                    End With
                    GetNewArticlePref = myNewRow
                End If
            Catch ex As Exception
                MessageBox.Show("Erreur lors d'un Nouvel Article !." & ControlChars.CrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try
        End If
    End Function

    ''' <summary>
    ''' Mirrors AddNewArticlesMateriel for the Prefabrication list. It uses the same event
    ''' suspension, duplicate warning, counter, tab switch and final refresh.
    ''' </summary>
    Private Sub AddNewArticlesPrefabrication()
        Dim addItems As Integer
        BdsEntete.RaiseListChangedEvents = False
        Try
            If GridCatalogue.Selected.Rows.Count > 0 Then
                Dim GridEnum As RowEnumerator = GridCatalogue.Selected.Rows.GetEnumerator
                While GridEnum.MoveNext
                    Dim GridRow As UltraGridRow = CType(GridEnum.Current, UltraGridRow)
                    ' The same troncon value 0 goes to both the existence check and the new row,
                    ' so the duplicate test and the row that gets added refer to the same troncon.
                    If ExistPrefabrication(m_CurNoSortie, GridRow.Cells("Tarif").Text, GridRow.Cells("NoArticle").Text, 0) = False Then
                        Dim myNewRow As sMat_PrefabricationRow = GetNewArticlePref(GridRow.Cells("Tarif").Text, GridRow.Cells("NoArticle").Text, 0)
                        If myNewRow IsNot Nothing Then
                            Ds_Datas.sMat_Prefabrication.Rows.Add(myNewRow)
                            DataChanged = True
                            addItems += 1
                        End If
                    Else
                        MessageBox.Show("l'Article No <" & GridRow.Cells("NoArticle").Text & "> existe déjà !." & ControlChars.CrLf & "il ne sera pas ajouté à la liste Prefabrication.", "Ajouter des Articles", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End While
                ' The Prefabrication tab is selected even when no row was added, and the status
                ' then reports 0 articles.
                Tab.Tabs("Prefabrication").Selected = True
                StatusBar.Panels("Status").Text = addItems.ToString & " Article(s) ajouté(s) à la liste Prefabrication..."
                GridPrefabrication.PerformAction(UltraGridAction.ExitEditMode)
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur c'est produite lors de l'ajout d'Articles !." & ControlChars.CrLf & ex.Message, "AddNewArticlesPrefabrication", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            ' Runs on success or failure, so the binding source never stays muted after this
            ' method.
            BdsEntete.CurrencyManager.Refresh()
            BdsEntete.RaiseListChangedEvents = True
        End Try
    End Sub

End Class
