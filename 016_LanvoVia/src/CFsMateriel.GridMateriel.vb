' Sets up the material grid's layout and reacts to its delete, error and mouse events, with Option
' Compare Text making the file's string comparisons case-insensitive. InitializeLayout sets
' summaries and then captions, styles, defaults, formats and filtering for each band 0 column and
' the band override, and finally titles the grid with its row count, resizes it and resets its
' sort. Deleting rows first asks for a Yes/No confirmation in BeforeRowsDeleted; AfterRowsDeleted
' then retitles the grid, pushes changes to the data source and raises DataChanged. A
' ConstraintException during a data error is checked by ExistNoArticle_Materiel, which looks up
' the active row's NoSortie, Tarif and NoArticle in the sMat_Materiel table. Hovering over the
' grid sets status bar hints, and the four prefabrication options each re-run GridResize on
' GridPrefabrication.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports CalriBexInfragisticsShared

Imports TelreNex.DsDatas.sMat_MaterielDataTable


Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

#Region "Déclarations"

#End Region

#Region "!!! UltraWinGrid MATERIEL !!!!"

    ''' <summary>
    ''' Runs when the grid lays out its bound band. The whole setup sits in one Try, so a column key
    ''' missing from the band throws at that column and skips every later step, including the
    ''' override, title, resize and sort, leaving only the error dialog.
    ''' </summary>
    Private Sub GridMateriel_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridMateriel.InitializeLayout
        Try
            SetSummariesProp(e.Layout)    'Objet(s) Manuellement.
            SetSummariesColl(e.Layout)    'Objet(s) Automatiquement (Tag et Parent)
            SetSummary(e.Layout.Bands(0))

            'Grid Appearance.
            With e.Layout.Bands(0)
                'Ajout ColonneNoSortie.
                With .Columns("NoSortie")
                    ' The column is hidden and also excluded from the column chooser, so the user
                    ' can neither see nor re-show it; a new row gets its NoSortie only from
                    ' DefaultCellValue.
                    .Hidden = True
                    .Header.Caption = "No Sortie"
                    .CellClickAction = CellClickAction.RowSelect
                    .AllowRowFiltering = DefaultableBoolean.True
                    .Width = 100
                    ' Binding_PositionChanged sets it again as another header becomes current.
                    .DefaultCellValue = m_CurNoSortie   'Valeur par défaut = Mat_Entete NoSortie.
                    .ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
                End With
                'Colonne Index.
                .Columns("Index").Hidden = True

                'Colonne NoArticle.
                With .Columns("NoArticle")
                    .Hidden = False
                    .Header.Caption = "No Article"
                    .CellClickAction = CellClickAction.EditAndSelectText

                    'Bouton Image pour Tarif CAN
                    .CellMultiLine = DefaultableBoolean.False
                    ' EditButton keeps the cell as an editable text box but draws a button with
                    ' the GListe image inside it.
                    .Style = ColumnStyle.EditButton
                    .CellButtonAppearance.Image = My.Resources.GListe

                    .AllowRowFiltering = DefaultableBoolean.True
                    .Width = 100
                End With

                'Colonne ObjectType.
                With .Columns("ObjectType")
                    .Header.Caption = "Type d'objet"
                    .Style = ColumnStyle.DropDownValidate
                    .Hidden = True
                    .Width = 175
                    .DefaultCellValue = String.Empty
                    ' Setting SortIndicator adds this column to the band's sorted columns.
                    ' GridMaterielSortColumn clears that collection at the end of
                    ' InitializeLayout, so the ascending sort set here and on Dimension does not
                    ' survive.
                    .SortIndicator = SortIndicator.Ascending

                    .AllowRowFiltering = DefaultableBoolean.True
                    ' These column-level filter settings take precedence over the band override
                    ' below (Edit operand, Custom operator, operator hidden), so this column's
                    ' filter row offers a combo with a visible operator that defaults to Contains.
                    .FilterOperandStyle = FilterOperandStyle.Combo
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    .FilterOperatorLocation = FilterOperatorLocation.WithOperand
                End With

                'Colonne Tarif(Combo)
                'Pas de TagValue pour populer ValueList!
                'Créer DropDown grille associé, puis Sélectionner Combo dans
                'EditorComponent de ColonneTarif.
                With .Columns("Tarif")
                    .Header.Caption = "Tarif"
                    ' DropDownValidate makes the grid check the entered value against the list of
                    ' the editor component assigned below, CbTarif.
                    .Style = ColumnStyle.DropDownValidate
                    .Hidden = False
                    .Width = 175
                    .DefaultCellValue = m_DefTarif
                    .SortIndicator = SortIndicator.Ascending
                    .EditorComponent = CbTarif

                    .AllowRowFiltering = DefaultableBoolean.True
                    .FilterOperandStyle = FilterOperandStyle.Combo
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    .FilterOperatorLocation = FilterOperatorLocation.WithOperand
                End With

                'Colonne NoTarif CAN
                With .Columns("NoTarifCAN")
                    .Header.Caption = "Tarif CAN"
                    ' Disabled activation and RowSelect together mean the cell can't be entered or
                    ' edited; clicking it selects the whole row.
                    .CellActivation = Activation.Disabled
                    .CellClickAction = CellClickAction.RowSelect

                    .Hidden = False
                    .AllowRowFiltering = DefaultableBoolean.True

                    .Width = 65
                    .DefaultCellValue = 426
                    ' Custom format sections are positive;negative;zero. The zero section is an
                    ' empty literal, so 0 shows as a blank cell while 42 shows as "042".
                    .Format = "000;;''"
                End With

                'No CAN.
                With .Columns("NoCAN")
                    .Header.Caption = "No CAN"
                    ' Same read-only setup as NoTarifCAN.
                    .CellActivation = Activation.Disabled
                    .CellClickAction = CellClickAction.RowSelect

                    .Hidden = False
                    .AllowRowFiltering = DefaultableBoolean.True

                    .Width = 65
                    .DefaultCellValue = 0
                    ' Same three-section pattern: 1.5 shows as "001.500" and 0 shows as blank.
                    .Format = "000.000;;''"
                End With

                'Colonne Désignation.
                With .Columns("Désignation")
                    .Hidden = False
                    .CellClickAction = CellClickAction.EditAndSelectText
                    .CellMultiLine = DefaultableBoolean.True

                    .AllowRowFiltering = DefaultableBoolean.True
                    .Width = 200
                    .SortIndicator = SortIndicator.Ascending
                End With

                'Colonne Quantite.
                With .Columns("Qte")
                    .Hidden = False
                    .CellClickAction = CellClickAction.EditAndSelectText
                    .CellMultiLine = DefaultableBoolean.False

                    .Width = 65
                    .Format = "0.000"
                    .CellAppearance.TextHAlign = HAlign.Right
                    .DefaultCellValue = 1
                    .AllowRowFiltering = DefaultableBoolean.True
                    .FilterOperandStyle = FilterOperandStyle.Default
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    ' With the operator hidden and Equals as its default, the filter row for this
                    ' numeric column only keeps rows whose value equals the typed operand.
                    .FilterOperatorLocation = FilterOperatorLocation.Hidden
                End With

                'Majoration Quantité.
                With .Columns("MQte")
                    .Hidden = False
                    ' Unlike Qte and Majoration, which use EditAndSelectText, a click on MQte
                    ' selects the row rather than opening the cell for editing.
                    .CellClickAction = CellClickAction.RowSelect
                    .CellMultiLine = DefaultableBoolean.False

                    .Width = 75
                    .Format = "0.000"
                    .CellAppearance.TextHAlign = HAlign.Right
                    .DefaultCellValue = 1
                    .AllowRowFiltering = DefaultableBoolean.True
                    .FilterOperandStyle = FilterOperandStyle.Default
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    .FilterOperatorLocation = FilterOperatorLocation.Hidden
                End With

                'Taux Majoration Quantité
                With .Columns("Majoration")
                    .Hidden = False
                    .CellClickAction = CellClickAction.EditAndSelectText
                    .CellMultiLine = DefaultableBoolean.False

                    .Width = 75
                    ' The percent format multiplies by 100 for display, so the stored value is a
                    ' fraction: 0.15 shows as "15.00%" and the default 0 as "0.00%".
                    .Format = "0.00%"
                    .CellAppearance.TextHAlign = HAlign.Right
                    .DefaultCellValue = 0
                    .AllowRowFiltering = DefaultableBoolean.True
                    .FilterOperandStyle = FilterOperandStyle.Default
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    .FilterOperatorLocation = FilterOperatorLocation.Hidden
                End With

                'Colonne Unité.
                With .Columns("Unité")
                    .Hidden = False
                    .Header.Caption = "Unité"
                    .AllowRowFiltering = DefaultableBoolean.True
                    .Width = 50
                    ' A row added through the template row starts with "pce" as its unit unless
                    ' the user changes it.
                    .DefaultCellValue = "pce"
                End With

                'Colonne EDV.
                With .Columns("EDV")
                    .Hidden = True
                    .Header.Caption = "EDV"
                    .AllowRowFiltering = DefaultableBoolean.True
                    .Width = 50
                    .DefaultCellValue = 0
                End With

                'Colonne Dimension.
                With .Columns("Dimension")
                    .Hidden = False
                    .Header.Caption = "Dimension"
                    .AllowRowFiltering = DefaultableBoolean.True
                    .Width = 75
                    .DefaultCellValue = String.Empty
                    .SortIndicator = SortIndicator.Ascending
                End With

                'Colonne Prix Net.
                With .Columns("PrixNet")
                    .Hidden = False
                    .Header.Caption = "Prix Net"
                    .Width = 75
                    .DefaultCellValue = 0
                    .CellClickAction = CellClickAction.EditAndSelectText
                    .Format = "0.00"
                    .CellAppearance.TextHAlign = HAlign.Right
                    .AllowRowFiltering = DefaultableBoolean.True
                    .FilterOperandStyle = FilterOperandStyle.Default
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    .FilterOperatorLocation = FilterOperatorLocation.Hidden
                End With

                'Colonne Prix Brut.
                With .Columns("PrixBrut")
                    .Hidden = False
                    .Header.Caption = "Prix Brut"
                    .Width = 75
                    .DefaultCellValue = 0
                    .CellClickAction = CellClickAction.EditAndSelectText
                    .Format = "0.00"
                    .CellAppearance.TextHAlign = HAlign.Right
                    .AllowRowFiltering = DefaultableBoolean.True
                    .FilterOperandStyle = FilterOperandStyle.Default
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    .FilterOperatorLocation = FilterOperatorLocation.Hidden
                End With

                'Colonne Prix Prefab.
                With .Columns("PrixPrefab")
                    .Hidden = False
                    .Header.Caption = "Prix Prefab"
                    .Width = 75
                    .DefaultCellValue = 0
                    .CellClickAction = CellClickAction.EditAndSelectText
                    .Format = "0.00"
                    .CellAppearance.TextHAlign = HAlign.Right
                    .AllowRowFiltering = DefaultableBoolean.True
                    .FilterOperandStyle = FilterOperandStyle.Default
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    .FilterOperatorLocation = FilterOperatorLocation.Hidden
                End With

                'Colonne Prix Total ( .Value).
                With .Columns("PrixTotal")
                    .Hidden = False
                    .Header.Caption = "Total"
                    .Width = 75
                    .DefaultCellValue = 0
                    .CellClickAction = CellClickAction.RowSelect    'Read-Only
                    .Format = "0.00"
                    .CellAppearance.TextHAlign = HAlign.Right
                    .AllowRowFiltering = DefaultableBoolean.True
                    .FilterOperandStyle = FilterOperandStyle.Default
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    .FilterOperatorLocation = FilterOperatorLocation.Hidden
                End With


                'Grid Override.
                With .Override
                    'Style des Rows.
                    .AllowDelete = DefaultableBoolean.True
                    ' TemplateOnBottom keeps an empty template row under the data; typing into it
                    ' creates a real row that is seeded with the DefaultCellValue of each column
                    ' set above.
                    .AllowAddNew = AllowAddNew.TemplateOnBottom
                    .AllowColMoving = AllowColMoving.WithinBand
                    .AllowColSizing = AllowColSizing.Free
                    .AllowColSwapping = AllowColSwapping.WithinBand
                    .RowSizing = RowSizing.AutoFree
                    ' AutoFree sizing lets rows grow to fit multi-line cells such as Désignation,
                    ' but to at most five lines.
                    .RowSizingAutoMaxLines = 5

                    'Row Selectors - Comportement
                    .RowSelectors = DefaultableBoolean.True
                    .RowSelectorStyle = HeaderStyle.XPThemed
                    .RowSizing = RowSizing.AutoFree  'Ajuste automatiquement la hauteur des Rows.

                    ' The row selector header becomes a column chooser button; hidden columns can
                    ' be shown from it, except those with ExcludeFromColumnChooser set, such as
                    ' NoSortie.
                    .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton

                    'Template Add Row Appearance.
                    .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
                    .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
                    .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
                    .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
                    .AddRowAppearance.BackColor = Color.LightYellow
                    .AddRowAppearance.ForeColor = Color.Blue
                    .TemplateAddRowSpacingAfter = -1
                    .TemplateAddRowSpacingBefore = -1

                    'Bottom Band Separator.
                    .SpecialRowSeparator = SpecialRowSeparator.SummaryRow
                    .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

                    'Selected Row Appearance
                    .SelectedRowAppearance.BackColor = Color.Silver

                    'Filter Appearance.
                    .FilterUIType = FilterUIType.FilterRow
                    .FilterOperandStyle = FilterOperandStyle.Edit
                    ' Filters are applied again after each change to a filter cell, not only when
                    ' the user leaves it.
                    .FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
                    .FilterOperatorLocation = FilterOperatorLocation.Hidden
                    .FilterOperatorDropDownItems = FilterOperatorDropDownItems.All
                    .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Custom
                    .FilterRowPrompt = ""
                    .FilterRowAppearance.BackColor = Color.LightYellow
                End With

                'Grid Apparence Return.
                CsApparence.SetGridAppearance(e.Layout, 0, False)
            End With

            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToLastItem

            'Titre de la Grille
            GridMateriel.Text = "Liste Materiel (" & GridMateriel.Rows.Count.ToString & ")"

            'Dimension Auto Largeur de la Grille.
            GridResize(GridMateriel)

            'Ordre de Tri des Colonnes.
            GridMaterielSortColumn()

        Catch ex As Exception
            ' Shown for any exception in the layout setup; the grid stays as far as the setup got
            ' before the failure.
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, _
                             "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the grid's built-in confirmation. The question defaults to No (Button2), so
    ''' pressing Enter keeps the rows. Because the dialog has only Yes and No, Result is always one
    ''' of the two: Yes lets the delete proceed and No cancels it.
    ''' </summary>
    Private Sub GridMateriel_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridMateriel.BeforeRowsDeleted
        '->Empêcher Message Par Défaut.
        e.DisplayPromptMsg = False

        '-> Message Personalisé.
        Dim Result As DialogResult
        ' e.Rows holds every row being deleted, so deleting three selected rows asks about "3
        ' Article(s)".
        Result = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Article(s) ?.", "Supprimer", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If Result = DialogResult.Yes Then
            'Rendre la suppression inéluctable.
            For Each Material As UltraGridRow In e.Rows
                'Rien du tout!
            Next
        End If
        If DialogResult.No = Result Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Runs only after a confirmed delete. The title counts FilteredInRowCount, i.e. only rows
    ''' passing the current filter, whereas InitializeLayout counts every row. With 10 rows of which
    ''' 4 are filtered out, deleting one visible row gives "Liste Materiel (5)".
    ''' </summary>
    Private Sub GridMateriel_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriel.AfterRowsDeleted
        '-> Mise à jour du Status Bar Text Manuel.
        Try
            'Titre de la Grille.
            GridMateriel.Text = "Liste Materiel (" & GridMateriel.Rows.FilteredInRowCount.ToString & ")"

            'DataSource de Object Connu.
            GridMateriel.UpdateData()

            'Update Changed Flag.
            Me.DataChanged = True

        Catch ex As Exception
            MessageBox.Show("Erreur lors de la suppression des Articles" & vbCrLf & vbCrLf & ex.Message, _
                            "GridObjets_AfterRowsDeleted", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub

    Private Sub GridMateriel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriel.MouseHover
        ' One or more selected rows switch the hint to editing; with none selected, the hint lists
        ' add, delete and edit.
        If GridMateriel.Selected.Rows.Count > 0 Then
            StatusBar.Panels("Status").Text = "Editer"
        Else
            StatusBar.Panels("Status").Text = "Ajouter, Supprimer, Editer la Liste"
        End If
    End Sub

    Private Sub GridMateriel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriel.MouseLeave
        ' Clears the hint set by MouseHover so it doesn't stay once the pointer is off the grid.
        StatusBar.Panels("Status").Text = ""
    End Sub

    ''' <summary>
    ''' Chooses how each grid error is reported. For data errors, a ConstraintException is compared
    ''' by type name; under Option Compare Text that comparison ignores case. When
    ''' ExistNoArticle_Materiel finds the key already present, it shows its own message and cancels
    ''' the grid's dialog; otherwise e.Cancel stays False and the grid shows its default one.
    ''' </summary>
    Private Sub GridMateriel_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles GridMateriel.Error
        If e.ErrorType = ErrorType.Data Then
            'En mode Multi-Lines détecter si No Article Existe déjà pour ne pas avoir à
            'retourner en mode Single-Line Edit juste pour afficher le Msg ci-dessous.
            If e.DataErrorInfo.Exception.GetType.Name = "ConstraintException" Then
                'Message Perso au lieu du IDD par Défaut!.
                If ExistNoArticle_Materiel(True) Then e.Cancel = True

            Else
                Debug.Write("DataError: Source of the error is ")

                ' Other data errors suppress the grid's dialog and show the custom message with
                ' the grid's ErrorText instead.
                e.Cancel = True

                ' There was an error operating the bound list manager
                MessageBox.Show(Me, "Entrez une valeur valide pour cette cellule !." & vbCrLf & vbCrLf & _
                                "Détail Erreur Data : " & e.ErrorText, "Entrée non valide", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        ElseIf e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Conversion Then
            'Mask Error(s).
            e.MaskErrorInfo.CancelBeep = True
        Else
            ' Conversion errors only lose their beep, while any other error type is cancelled
            ' without a message.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the active row has pending changes and its key already exists in
    ''' sMat_Materiel; in every other case control reaches End Function and the function returns
    ''' False. Msg decides whether the duplicate message is shown. The active row must be set, as
    ''' DataChanged is read from it without a check.
    ''' </summary>
    Private Function ExistNoArticle_Materiel(Msg As Boolean) As Boolean
        Dim LastRow As UltraGridRow = GridMateriel.ActiveRow

        If LastRow.DataChanged Then
            Dim Ers(2) As Object
            ' The key is built from the cells' displayed text, trimmed, in the order NoSortie,
            ' Tarif, NoArticle.
            Ers(0) = LastRow.Cells("NoSortie").Text.Trim
            Ers(1) = LastRow.Cells("Tarif").Text.Trim
            Ers(2) = LastRow.Cells("NoArticle").Text.Trim

            ' Rows.Contains with an object array searches the table's primary key, matching values
            ' to key columns by position, so the array order must follow the primary key's column
            ' order.
            If Ds_Datas.sMat_Materiel.Rows.Contains(Ers) = True Then
                If Msg Then MessageBox.Show("Cet Article existe déjà !.", _
                                            "No Article", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Called at the end of InitializeLayout. Clearing first drops every sort added during layout;
    ''' the two columns are then added in this order, so rows sort by Tarif first and by Désignation
    ''' within each Tarif. Refresh redraws the grid with the new order.
    ''' </summary>
    Private Sub GridMaterielSortColumn()
        'Ordre de Tri des Colonnes et Grid Sort Ascending.
        Dim tbSortedColumns As SortedColumnsCollection = GridMateriel.DisplayLayout.Bands(0).SortedColumns
        Dim tbBand As UltraGridBand = GridMateriel.DisplayLayout.Bands(0)

        tbSortedColumns.Clear()                                                'Reset
        tbBand.Columns("Tarif").SortIndicator = SortIndicator.Ascending
        tbBand.Columns("Désignation").SortIndicator = SortIndicator.Ascending
        GridMateriel.Refresh()
    End Sub
#End Region

#Region "!!! OPTIONS PERFORMANCES PREFABRICATION !!!"
    ''' <summary>
    ''' The sender is not used: a change to any of the four options, checked or unchecked, re-runs
    ''' GridResize on GridPrefabrication, not on GridMateriel.
    ''' </summary>
    Private Sub OptPcolCAN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptPColPrixPrefab.CheckedChanged, OptPColPrixBrut.CheckedChanged, OptPColPrixNet.CheckedChanged, OptPcolCAN.CheckedChanged
        'Va afficher ou cacher une colonne de la grille Prefabrication Selon Option choisie.
        GridResize(GridPrefabrication)
    End Sub
#End Region

End Class
