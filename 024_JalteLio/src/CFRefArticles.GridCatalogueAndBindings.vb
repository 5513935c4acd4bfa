' Sets up and runs the catalogue and reference-editing side of the CFRefArticles form, with Option
' Compare Text making every string "=" and Select Case test below case-insensitive. GridCatalogue
' gets its columns and filter row in InitializeLayout, and the Désignation column is re-widened on
' each resize. A double-clicked catalogue row is handed to AddNewArticle with m_DefTarif. Two
' BindingSources drive the rest: their PositionChanged handlers keep m_CurListInsertRow and
' m_CurArticleRow current and push defaults into GridArticle. Their BindingComplete events raise
' DataChanged, which enables the navigator's save button until UpdateDatas succeeds or the user
' cancels.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports TelreNex
Imports CalriBexInfragisticsShared

Partial Public Class CFRefArticles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the default tarif in both tarif combos. When m_DefTarif is empty or matches no row,
    ''' the first row is selected instead.
    ''' </summary>
    Private Sub SetDefTarif()

        Dim IsDefTarifSelected As Boolean

        Dim TarifChargé As Boolean

        ' Only reports each catalogue row's Loaded flag on the console; TarifChargé ends up
        ' holding the last row's flag and nothing in this method reads it.
        If Ds_Catalogue.TblListCatalogue.Count > 0 Then
            Dim mtarif As DsCatalogue.TblListCatalogueRow
            For Each mtarif In Ds_Catalogue.TblListCatalogue
                TarifChargé = mtarif.Loaded
                Console.WriteLine("Tarif " & mtarif.Tarif.ToString & " chargé : " & mtarif.Loaded.ToString)
            Next

        End If

        If Not CbDefTarif.Rows Is Nothing Then

            ' Every row whose Tarif text equals m_DefTarif is selected, ignoring case, so
            ' duplicates would all be selected.
            If Not m_DefTarif = String.Empty Then
                For Each arow As Infragistics.Win.UltraWinGrid.UltraGridRow In CbDefTarif.Rows
                    If arow.Cells("Tarif").Value.ToString = m_DefTarif Then
                        arow.Selected = True
                        IsDefTarifSelected = True
                    End If
                Next
            End If
            ' Falls back to the first row only when the rows exist and no match was found.
            If Me.CbDefTarif.Rows.Count > 0 And Not IsDefTarifSelected Then
                Me.CbDefTarif.Rows(0).Selected = True
            End If

        End If

        ' IsDefTarifSelected is not reset before this block, so a match in CbDefTarif also
        ' suppresses CbTarif's fallback. For example, with m_DefTarif "B" present only in
        ' CbDefTarif, CbTarif ends with no row selected.
        If Not CbTarif.Rows Is Nothing Then

            If Not m_DefTarif = String.Empty Then
                For Each arow As Infragistics.Win.UltraWinGrid.UltraGridRow In Me.CbTarif.Rows
                    If arow.Cells("Tarif").Value.ToString = m_DefTarif Then
                        arow.Selected = True
                        IsDefTarifSelected = True
                    End If
                Next
            End If
            If Me.CbTarif.Rows.Count > 0 And Not IsDefTarifSelected Then
                Me.CbTarif.Rows(0).Selected = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Remembers the key of the tab being left so GridCatalogue_DoubleClickRow can test where the
    ''' user came from. It is left unchanged when there was no previous tab.
    ''' </summary>
    Private Sub Tab_ActiveTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.ActiveTabChangedEventArgs) Handles TabMain.ActiveTabChanged

        If Not e.PreviousActiveTab Is Nothing Then
            m_PreviousActiveTabKey = e.PreviousActiveTab.Key
        End If

    End Sub

#Region " Grid Catalogue Events "

    ''' <summary>
    ''' Configures band 0's columns first, then layout-wide scrolling and fit, then the shared
    ''' appearance from CsApparence. Any exception on the way is shown in a message box instead of
    ''' propagating out of the grid event.
    ''' </summary>
    Private Sub GridCatalogue_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridCatalogue.InitializeLayout

        Try
            GridCatalogueInitBand_0(e.Layout.Bands(0))
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            ' ScrollToLastItem lets the grid scroll until the last row reaches the top, and
            ' ExtendLastColumn stretches the last visible column over leftover width.
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

            'Apparence de la grid
            CsApparence.SetGridAppearance(e.Layout, 0, False)

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & ControlChars.CrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Columns are addressed by key, so each key here must exist in the bound catalogue table.
    ''' Every configured column is read-only with whole-row selection on click, so a click selects a
    ''' row, which the double-click and hover handlers read through Selected.Rows.
    ''' </summary>
    Private Sub GridCatalogueInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)

        GridCatalogue.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]

        'Définition des colonnes de la grid

        '#################################
        'Titre et EditStyle des colonnes 
        '###############################''

        'Titre    
        With GridBand.Columns("Tarif")
            .Header.Caption = "Tarif"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            ' Tarif stays hidden but filterable; its value is still read by SetDefTarif through
            ' the combos and fills the GridArticle default in SetDefautCellValues.
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns("NoArticle")
            .Header.Caption = "NoArticle"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
        End With

        'Titre    
        With GridBand.Columns("TarifSSIV")
            .Header.Caption = "Tarif SSIV"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 150
        End With

        'Titre    
        With GridBand.Columns("NoSSIV")
            .Header.Caption = "NoSSIV"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 150
        End With

        'Titre    
        With GridBand.Columns("EDVSSIV")
            .Header.Caption = "EDV SSIV"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
        End With

        'Titre    
        With GridBand.Columns("TarifCAN")
            .Header.Caption = "Tarif CAN"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
        End With

        'Titre    
        With GridBand.Columns("NoCAN")
            .Header.Caption = "NoCAN"

            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 75
            .MinWidth = 75
            .MaxWidth = 75
            ' A three-section .NET numeric format of positive, negative and zero: 12.5 shows as
            ' "012.500", while zero and negative values render as empty text.
            .Format = "000.000;'';''"
        End With

        'Titre    
        With GridBand.Columns("NoFabriquant")
            .Header.Caption = "NoFabriquant"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
        End With

        'Titre    
        With GridBand.Columns("Désignation")
            .Header.Caption = "Désignation"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            ' Désignation gets a 300 minimum, which GridResize also uses as the floor below which
            ' it stops changing the width.
            .Width = 300
            .MinWidth = 300
        End With

        'Titre    
        With GridBand.Columns("Libellé")
            .Header.Caption = "Libellé"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 200
            .MinWidth = 200
        End With

        'Titre    
        With GridBand.Columns("Unité")
            .Header.Caption = "Unité"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
            .MinWidth = 50
            .MaxWidth = 50
        End With

        'Titre    
        With GridBand.Columns("Indice1")
            .Header.Caption = "Indice 1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
        End With

        'Titre    
        With GridBand.Columns("Indice2")
            .Header.Caption = "Indice 2"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
        End With

        'Titre    
        With GridBand.Columns("Indice3")
            .Header.Caption = "Indice 3"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
        End With

        'Titre    
        With GridBand.Columns("ArticlePourcent")
            .Header.Caption = "Article Pourcent"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
        End With

        'Titre    
        With GridBand.Columns("Symbole")
            .Header.Caption = "Symbole"

            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
        End With

        'Titre    
        With GridBand.Columns("Vue")
            .Header.Caption = "Vue"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
        End With

        'Titre    
        With GridBand.Columns("UnitéId")
            .Hidden = True
            .Header.Caption = "UnitéId"
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
        End With

        'Titre    
        With GridBand.Columns("GenreMatérielID")
            .Hidden = True
            .Header.Caption = "GenreMatérielID"
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
        End With

        'Titre    
        With GridBand.Columns("GenreMatériel")
            .Hidden = True
            .Header.Caption = "Genre Matériel"
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 75
        End With

        'Titre    
        With GridBand.Columns("NoUSGBS")
            .Hidden = True
            .Header.Caption = "No USGBS"
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 75
        End With

        'Titre    
        With GridBand.Columns("NoST")
            .Hidden = True
            .Header.Caption = "No ST"
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 75
        End With

        ' Band-level rules: no adding or deleting rows, columns may be resized but not moved or
        ' swapped.
        With GridBand.Override
            .AllowDelete = DefaultableBoolean.False
            .AllowAddNew = AllowAddNew.No
            .AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
            .AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
            .AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
            ' AutoFree sizing lets rows grow with their content, limited to five lines by the next
            ' setting.
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            'Apparence de la grid
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            'Apparence de la grid
            .AllowRowFiltering = DefaultableBoolean.True
            ' A filter row replaces the header filter icons. The hidden operator always defaults
            ' to StartsWith, and rows are re-filtered on every keystroke, so typing "AB" in
            ' NoArticle keeps only articles starting with "ab" in any case.
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.UseColumnEditor
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = Color.LightYellow
        End With

    End Sub
    ''' <summary>
    ''' Puts a usage hint in the status panel whenever the catalogue grid gains focus.
    ''' </summary>
    Private Sub GridCatalogue_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCatalogue.Enter

        StatusBar.Panels("Status").Text = "Sélectionnez dans la liste des Articles, Double Click pour ajouter..."

    End Sub
    Private Sub GridCatalogue_AfterSelectChange(ByVal sender As Object, _
       ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) _
    Handles GridCatalogue.AfterSelectChange

        Dim iCount As Integer = GridCatalogue.Selected.Rows.Count

    End Sub

    Private Sub GridCatalogue_Resize(sender As Object, e As EventArgs) Handles GridCatalogue.Resize

        GridResize(GridCatalogue)

    End Sub

    ''' <summary>
    ''' The status text depends on whether a catalogue row is currently selected.
    ''' </summary>
    Private Sub GridCatalogue_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCatalogue.MouseHover

        If GridCatalogue.Selected.Rows.Count > 0 Then
            StatusBar.Panels("Status").Text = "Editer"
        Else
            StatusBar.Panels("Status").Text = "Consulter, Supprimer dans la Liste"

        End If

    End Sub

    ''' <summary>
    ''' Clears the status panel so the hover text does not linger after the mouse leaves the grid.
    ''' </summary>
    Private Sub GridCatalogue_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCatalogue.MouseLeave

        StatusBar.Panels("Status").Text = ""

    End Sub

    ''' <summary>
    ''' Only the first selected row is used, even when several are selected. A double-click with
    ''' nothing selected adds nothing.
    ''' </summary>
    Private Sub GridCatalogue_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridCatalogue.DoubleClickRow

        If GridCatalogue.Selected.Rows.Count > 0 Then
            Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow = GridCatalogue.Selected.Rows(0)

            ' Uses the cells' displayed Text, so NoArticle and Désignation are passed as formatted
            ' in the grid, together with the form's default tarif.
            AddNewArticle(m_DefTarif, Row.Cells("NoArticle").Text, Row.Cells("Désignation").Text)

        End If

        If m_PreviousActiveTabKey = "Reference" Then

        End If

    End Sub

    ''' <summary>
    ''' Gives the Désignation column all the width the other visible columns leave free. For
    ''' example, a 900-pixel grid whose other visible columns total 425 (100, 75, 200 and 50), with
    ''' no vertical scrollbar, gets 900 - 425 - 23 = 452 for Désignation.
    ''' </summary>
    Private Sub GridResize(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid)

        If Grid.Name = "GridCatalogue" Then

            Dim GridCaBand As Infragistics.Win.UltraWinGrid.UltraGridBand
            Dim GridCaColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim GridCaWidth As Integer
            GridCaBand = Grid.DisplayLayout.Bands(0)
            GridCaWidth = Grid.Width

            ' Skips the work while the band has no columns yet, since the lookup of Désignation
            ' needs the columns to exist.
            If GridCaBand.Columns.Count > 0 Then

                Dim nMinWidth As Integer = GridCaBand.Columns("Désignation").MinWidth

                Dim columnEnumeratorCA As Infragistics.Win.UltraWinGrid.ColumnEnumerator = GridCaBand.Columns.GetEnumerator()

                While columnEnumeratorCA.MoveNext()

                    GridCaColumn = columnEnumeratorCA.Current

                    If GridCaColumn.Hidden = False Then

                        If Not GridCaColumn.Key = "Désignation" Then

                            ' Hidden columns and Désignation itself are excluded from the width
                            ' already taken.
                            GridCaWidth -= GridCaColumn.Width

                        End If

                    End If
                End While

                ' A larger margin of 38 is kept when a vertical row scrollbar is present, 23
                ' otherwise.
                If HasVertScrollBar(Grid) Then
                    GridCaWidth -= 38
                Else
                    GridCaWidth -= 23
                End If

                ' When the remainder is at or below Désignation's minimum (300), the column keeps
                ' its current width and the grid may scroll horizontally.
                If GridCaWidth > 0 And GridCaWidth > nMinWidth Then
                    GridCaBand.Columns("Désignation").Width = GridCaWidth
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Detects a vertical scrollbar by searching the grid's UI element tree for a
    ''' RowScrollbarUIElement. It returns True only when one is found.
    ''' </summary>
    Public Function HasVertScrollBar(UG As Infragistics.Win.UltraWinGrid.UltraGrid) As Boolean
        Dim scrollBarUI As Infragistics.Win.UltraWinGrid.RowScrollbarUIElement = CType(UG.DisplayLayout.UIElement.GetDescendant(GetType(Infragistics.Win.UltraWinGrid.RowScrollbarUIElement)), Infragistics.Win.UltraWinGrid.RowScrollbarUIElement)
        If scrollBarUI Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region " Navigator List Insert "

    ''' <summary>
    ''' Dispatches the navigator buttons by item name. Cancel discards the pending edit, Save writes
    ''' through UpdateDatas, and the three Ref buttons re-filter the symbol list through the
    ''' FilterRef event.
    ''' </summary>
    Private Sub NavigatorTexte_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BdnListInsert.ItemClicked

        ' The status text is captured before any branch changes it, so the filter branches can
        ' restore it after refreshing.
        Dim PreviousStatus As String = StatusBar.Text
        Select Case e.ClickedItem.Name

            Case "BdnEscItem"
                CancelEdit()

            ' DataChanged follows UpdateDatas' result, so the save button stays enabled when
            ' saving failed. The files list is then re-sorted to place updated rows.
            Case "BdnSaveItem"

                'Update Datas
                If UpdateDatas() Then
                    DataChanged = False
                Else 'Datas not updated
                    DataChanged = True
                End If


                GridFilesList.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)

                StatusBar.Text = "Sélectionnez dans la liste de symboles, et éditer la liste des Références de symbole..."

            Case "BdnRef_As"

                ' TabMain is disabled while FilterRef handlers run, which happens synchronously
                ' inside RaiseEvent. The grid caption is then set to the filter just applied
                ' before the tabs are re-enabled and the old status text comes back.
                TabMain.Enabled = False

                StatusBar.Text = "Actualise la liste des Symboles..."

                RaiseEvent FilterRef(Me, FilterFile.AsRef)

                GridFilesList.Text = "Liste des symboles (avec Références)"

                TabMain.Enabled = True

                StatusBar.Text = PreviousStatus

            Case "BdnRef_No"

                TabMain.Enabled = False

                StatusBar.Text = "Actualise la liste des Symboles..."

                RaiseEvent FilterRef(Me, FilterFile.NoRef)

                GridFilesList.Text = "Liste des symboles (sans Références)"

                TabMain.Enabled = True

                StatusBar.Text = PreviousStatus

            Case "BdnRef_All"

                TabMain.Enabled = False

                StatusBar.Text = "Actualise la liste des Symboles..."

                RaiseEvent FilterRef(Me, FilterFile.AllRef)

                GridFilesList.Text = "Liste des symboles"

                TabMain.Enabled = True

                StatusBar.Text = PreviousStatus

        End Select

    End Sub

    ''' <summary>
    ''' Discards the uncommitted edit on BdsListInsert's current item. DataChanged is left as it
    ''' was.
    ''' </summary>
    Private Sub CancelEdit()

        BdsListInsert.CancelEdit()


    End Sub

    ''' <summary>
    ''' Besides storing the flag, the setter keeps BdnSaveItem enabled exactly while there are
    ''' unsaved changes. BindingComplete, the save paths and BtnCancel all drive it.
    ''' </summary>
    Public Property DataChanged() As Boolean

        Get
            Return m_DataChanged

        End Get
        Set(ByVal Value As Boolean)

            m_DataChanged = Value

            ' The button is only touched when its state differs, avoiding redundant enable
            ' changes.
            If Not BdnSaveItem.Enabled = m_DataChanged Then
                BdnSaveItem.Enabled = m_DataChanged

            End If

        End Set

    End Property
#End Region

#Region "Navigation Trame"

#End Region

#Region "Binding Data Events"
    Private Sub BdsInsertToReference_AddingNew(ByVal sender As System.Object, ByVal e As System.ComponentModel.AddingNewEventArgs) Handles BdsInsertToReference.AddingNew

        ' Commits the current item's pending edit before the new reference row is created. Any
        ' error is reported in a message box and the add continues without it.
        Try
            'Add New Atache File
            Dim dv As DataView = CType(Me.BdsInsertToReference.List, DataView)
            ' The row comes from the bound DataView: the BindingSource calls its AddNew when no
            ' object is handed back (one handed back would be added to the view a second time).

            Me.BdsInsertToReference.EndEdit()

        Catch ex As Exception
            MessageBox.Show("Erreur lors d'une nouvelle référence !." & ControlChars.CrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Shared by both BindingSources. A successful write from a bound control into the data source,
    ''' on an editable binding context, marks the form as changed.
    ''' </summary>
    Private Sub BindingComplete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BdsListInsert.BindingComplete,
        BdsInsertToReference.BindingComplete
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate Then
            If e.BindingCompleteState = BindingCompleteState.Success _
               And e.Binding.Control.BindingContext.IsReadOnly = False Then
                DataChanged = True
            End If
        End If

        ' Any binding that does not complete successfully, whether reading or writing, shows its
        ' error text in a message box.
        If Not e.BindingCompleteState = BindingCompleteState.Success Then
            MessageBox.Show("partNumberBinding: " & e.ErrorText)
        End If

    End Sub

    ''' <summary>
    ''' Asks whether to save when changes are pending. On Yes with a successful UpdateDatas the flag
    ''' is cleared; on No or a failed save it stays True and the save button stays enabled.
    ''' </summary>
    Private Sub DataModified()
        'Une saisie à été effectuer dans une des TextBox
        '****************************************
        'Demande de sauvegarder les modifications
        '****************************************
        If (DataChanged = True) Then
            If MessageBox.Show("Des Modifications ont été apportées aux Références de symbole !." & ControlChars.CrLf & "Voulez-vous les sauvegardées ?.", "Références de symbole", _
                               MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Question, _
                               MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then


                'Update Datas
                If UpdateDatas() Then
                    DataChanged = False

                Else 'Datas not updated

                End If

            End If
        End If
    End Sub


#End Region

#Region "Datasource Events"

    ''' <summary>
    ''' Tracks the current list-insert row, or Nothing when the list is empty, and refreshes
    ''' GridArticle's defaults from it.
    ''' </summary>
    Private Sub BdsListInsert_PositionChanged(sender As Object, e As EventArgs) Handles BdsListInsert.PositionChanged

        m_CurListInsertRow = Nothing
        'Get the new current BindingSource
        Dim BindingSource As BindingSource = CType(sender, BindingSource)
        'Check The Count Rows and get current Row
        If BindingSource.Count > 0 Then
            Dim Row As DataRowView = CType(BindingSource.Current, DataRowView)
            m_CurListInsertRow = CType(Row.Row, DsPinsert.Pins_ListInsertRow)

        End If

        ' Runs even when the list is empty; SetDefautCellValues then leaves the previous defaults
        ' untouched.
        SetDefautCellValues()

    End Sub

    ''' <summary>
    ''' Resets the principal checkbox to unchecked and disabled, then reloads it from the current
    ''' reference row when there is one.
    ''' </summary>
    Private Sub BdsInsertToReference_PositionChanged(sender As Object, e As EventArgs) Handles BdsInsertToReference.PositionChanged
        m_CurArticleRow = Nothing
        CkSetNoPrincipal.Enabled = False
        CkSetNoPrincipal.Checked = False
        'Get the new current BindingSource
        Dim BindingSource As BindingSource = CType(sender, BindingSource)
        'Check The Count Rows and get current Row
        If BindingSource.Position >= 0 Then
            Dim Row As DataRowView = CType(BindingSource.Current, DataRowView)
            m_CurArticleRow = CType(Row.Row, DsPinsert.pIns_Reference_ArticleRow)

            ' A newly added row becomes principal only when no row in the binding source is
            ' already flagged NoPrincipal, so the first reference added is principal by default.
            If Row.IsNew Then
                m_CurArticleRow.NoPrincipal = Not AsNoPrincipal()

            End If

            ' Once a row is principal the checkbox is disabled. It can be ticked on a
            ' non-principal row but not unticked on the principal one.
            CkSetNoPrincipal.Checked = m_CurArticleRow.NoPrincipal
            CkSetNoPrincipal.Enabled = Not m_CurArticleRow.NoPrincipal

        End If

        ' Called after the checkbox update so GridArticle's NoPrincipal default matches the row
        ' just shown.
        SetDefautCellValues()

    End Sub

    ''' <summary>
    ''' Sets the values that new GridArticle rows start with: folder and drawing name from the
    ''' current list-insert row, the default tarif, and the principal checkbox state. Nothing
    ''' changes while no list-insert row is current.
    ''' </summary>
    Private Sub SetDefautCellValues()

        If Not m_CurListInsertRow Is Nothing Then
            GridArticle.DisplayLayout.Bands(0).Columns("FolderPath").DefaultCellValue = m_CurListInsertRow.FolderPath
            GridArticle.DisplayLayout.Bands(0).Columns("DwgName").DefaultCellValue = m_CurListInsertRow.DwgName
            GridArticle.DisplayLayout.Bands(0).Columns("Tarif").DefaultCellValue = m_DefTarif
            GridArticle.DisplayLayout.Bands(0).Columns("NoPrincipal").DefaultCellValue = CkSetNoPrincipal.Checked

        End If

    End Sub

    ''' <summary>
    ''' Returns True when any row in BdsInsertToReference has NoPrincipal set. With no rows, or none
    ''' flagged, the function's default False is returned.
    ''' </summary>
    Private Function AsNoPrincipal() As Boolean

        ' Every row is visited, including the one being added, and the scan does not stop at the
        ' first match.
        For Each row As DataRowView In BdsInsertToReference
            If CType(row("NoPrincipal"), Boolean) = True Then
                AsNoPrincipal = True
            End If

        Next

    End Function

#End Region

    ''' <summary>
    ''' Handles both dialog buttons by name: Cancel drops the changed flag and OK leaves it as is.
    ''' In every case SetRegValues runs afterwards.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click, BtnOK.Click

        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnOK"

            Case "BtnCancel"
                DataChanged = False

            Case "BtnSave"

                UpdateDatas()
                StatusBar.Text = "Sélectionnez dans la liste de symbole, et éditer la liste des Articles..."

        End Select

        ' Runs after the Select Case for either button.
        SetRegValues()

    End Sub

End Class
