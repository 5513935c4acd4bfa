' Sets up the layer-conversion grid's band and handles its editing events. GridLayersInitBand_0
' configures every column: it hides the bookkeeping columns, binds the visible ones to the form's
' editor controls, and lets a registry flag for the current user hide the attribute columns. The
' handlers check cell values before they are committed, give each new row its own stamp and
' confirm deletions. After a row is updated or deleted they set DataChanged and call
' ListGridsColor. KeyDown stores the last key in LastKeyPressed so that leaving edit mode can tell
' Escape from a normal commit, and Resize gives LayerName whatever width the other visible columns
' leave. Option Compare Text makes every = and Select Case string test in this file
' case-insensitive.
Option Compare Text

Imports MelviBex.CsAcColor
Imports MelviBex.CsDatabase

Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

#Region "Initializations Grids"
    ' ---------------------------------------------------------------------
    Private Sub GridLayersInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)

        ' The registry flag is read before any column is configured because ColorIndex, Freeze,
        ' Lock, LayerOn, LineType and LineWeight copy its Checked value into Hidden below. That
        ' value is copied once, during this call, so a later change to the button does not reach
        ' these columns through this method.
        Me.GridLayers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]

        'Lecture de la base de registre.
        Me.BdnDisplayReduced.Checked = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKCurrentUser, "SSLAYERCONVERTER", "DisplayReduced", False)

        ' colonnes CACHEES.
        With GridBand.Columns("ModelName")
            ' ModelName is hidden and also excluded from the column chooser, so the chooser button
            ' set on the row selector header further down cannot bring it back. It still keeps
            ' filtering enabled.
            .Header.Caption = "Modèle"
            .Header.ToolTipText = "Nom du Modèle"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
            .Width = 75
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]

        End With
        With GridBand.Columns("ItemUse")
            .Hidden = False
            .Header.Caption = "Type"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            ' The DropDownList style, Nullable.Disallow and RevertValueAndRetainFocus work
            ' together. A typed value that is not in CbItemUse, or an empty one, is reverted, and
            ' focus stays in the cell instead of moving on.
            .EditorComponent = Me.CbItemUse
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .Width = 100
            .MinWidth = 100
            .Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
            .InvalidValueBehavior = Infragistics.Win.UltraWinGrid.InvalidValueBehavior.RevertValueAndRetainFocus
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
        End With
        With GridBand.Columns("CadNorm")
            .Header.Caption = "CadNorm"
            .Header.ToolTipText = "CadNorm"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
            .Width = 150
            .MinWidth = 150
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        End With
        ' Colonnes VISIBLES.
        With GridBand.Columns("AliasName")
            .Header.Caption = "Alias CVS"
            .Header.ToolTipText = "Nom de l'Alias converti"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
            .Width = 150
            .MinWidth = 150

            ' AliasName accepts only values from DropDownAlias. AfterEnterEditMode saves the
            ' cell's starting value in its Tag each time editing begins.
            .Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            .ValueList = Me.DropDownAlias

        End With
        With GridBand.Columns("LayerName")
            .Header.Caption = "Nom du calque"
            .Header.ToolTipText = "Nom du calque converti"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .Width = 250
            .MinWidth = 250
            ' LayerName and cLayerName share the CbLayers editor. LayerName is the only column
            ' whose width Grids_Resize recomputes; the 250 set here is just its starting width.
            .EditorComponent = Me.CbLayers
        End With
        With GridBand.Columns("cLayerName")
            .Header.Caption = "Nom du calque à convertir"
            .Header.ToolTipText = "Nom du calque à convertir"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .Width = 250
            .EditorComponent = Me.CbLayers
        End With
        With GridBand.Columns("Description")
            .Header.Caption = "Description"
            .Header.ToolTipText = "Description"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .Width = 150
        End With
        ' Unlike the text columns, a click here selects the cell instead of entering edit mode.
        ' ACIColorList supplies the values, and Grids_CellListSelect adds entries to it when
        ' "Autres" is picked.
        With GridBand.Columns("ColorIndex")
            .Header.Caption = "Couleur"
            .Header.ToolTipText = "Couleur du calque de l'Alias"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            ' These attribute columns start hidden when the reduced display was saved as on.
            .Hidden = Me.BdnDisplayReduced.Checked
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .Width = 75
            .EditorComponent = Me.ACIColorList
            .LockedWidth = True

        End With
        With GridBand.Columns("Freeze")
            .Header.Caption = "Geler"
            .Header.ToolTipText = "Geler"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.[Default]
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = Me.BdnDisplayReduced.Checked
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .Width = 50
            .EditorComponent = Me.CheckFreeze
            .LockedWidth = True

        End With
        With GridBand.Columns("Lock")
            .Header.Caption = "Verrouillé"
            .Header.ToolTipText = "Verrouillé"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.[Default]
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = Me.BdnDisplayReduced.Checked
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .Width = 50
            .EditorComponent = Me.CheckLocked
            .LockedWidth = True

        End With
        With GridBand.Columns("LayerOn")
            .Header.Caption = "Activé"
            .Header.ToolTipText = "Activé"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.[Default]
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = Me.BdnDisplayReduced.Checked
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .Width = 50
            .EditorComponent = Me.CheckActive
            .LockedWidth = True

        End With
        With GridBand.Columns("LineType")
            .Header.Caption = "Type de ligne"
            .Header.ToolTipText = "Type de ligne"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.[Default]
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = Me.BdnDisplayReduced.Checked
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .Width = 120
            .EditorComponent = Me.TypeLineEditor
            .LockedWidth = True

        End With
        With GridBand.Columns("LineWeight")
            .Header.Caption = "Epaisseur de ligne"
            .Header.ToolTipText = "Epaisseur de ligne"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.[Default]
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
            .Hidden = Me.BdnDisplayReduced.Checked
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            .Width = 120
            .EditorComponent = Me.CbLineWeight
            .LockedWidth = True
            ' New rows start with -3 in LineWeight unless AfterCellListCloseUp copies a value from
            ' m_LayerColl.
            .DefaultCellValue = -3

        End With
        'Autres colonnes
        With GridBand.Columns("Modified")
            ' Modified and every column below it share the same settings: hidden, read-only, left
            ' out of the column chooser and not filterable. They only give new rows their starting
            ' values.
            .Header.Caption = "Mofifié"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 60
            .LockedWidth = True
            ' This expression runs once, when the band is set up; Grids_AfterRowInsert then sets
            ' the time each row is added.
            .DefaultCellValue = System.DateTime.Now
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        End With
        With GridBand.Columns("Create")
            .Header.Caption = "Create"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 60
            .LockedWidth = True
            ' Rows added through the grid are marked "USER" in Create.
            .DefaultCellValue = "USER"
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        End With
        With GridBand.Columns("Id")
            .Header.Caption = "Id"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 60
            .LockedWidth = True
            ' The GUID is generated once, here; Grids_AfterRowInsert then gives each row added
            ' from this grid its own Id.
            .DefaultCellValue = System.Guid.NewGuid().ToString().ToUpper()
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        End With
        With GridBand.Columns("Owner")
            .Header.Caption = "Owner"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 60
            .LockedWidth = True
            .DefaultCellValue = String.Empty
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        End With
        With GridBand.Columns("DoNotDelete")
            .Header.Caption = "DoNotDelete"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 60
            .LockedWidth = True
            .DefaultCellValue = False
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        End With
        With GridBand.Columns("DoNotModify")
            .Header.Caption = "DoNotModify"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
            .Width = 60
            .LockedWidth = True
            .DefaultCellValue = False
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        End With
        ' --------------------------------------------------------------------

        With GridBand.Override
            ' --------------------------------------------------------------------
            .AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
            ' Add-new rows are allowed, and the template add-row gets its own prompt and colors
            ' below. Every row the user adds then goes through Grids_AfterRowInsert.
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.[Default]
            .AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
            ' Synchronized sizing keeps the widths of matching columns in step while resizing; the
            ' LockedWidth columns above cannot be resized by the user.
            .AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
            .AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            ' Row Selector.
            .RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.XPThemed
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
            ' Template add-row appearance.
            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            ' Add row appearance.
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            ' Separator.
            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            ' Selected rows.
            .SelectedRowAppearance.BackColor = Color.FromArgb(0, 192, 0)
            .SelectedRowAppearance.ForeColor = Color.White
            ' Filters.
            .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)
            .RowAlternateAppearance.ForeColor = Color.Black
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
            ' The filter row has no operator selector and always uses Contains. Rows are
            ' re-filtered on each change to a filter cell, so typing "ab" keeps only rows whose
            ' value in that column contains "ab". Grids_BeforeCellUpdate returns early for filter
            ' cells, so none of its checks apply to them.
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.None
            .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
            .FilterRowPrompt = String.Empty
            .FilterRowAppearance.BackColor = Color.LightYellow
        End With

    End Sub


#Region "SUPPRESSION & MISE A JOUR"

    ''' <summary>
    ''' Runs once a row's edits are committed, including the commits forced by Row.Update in
    ''' Grids_AfterCellListCloseUp. It marks the data as changed and refreshes the grid colors
    ''' through ListGridsColor.
    ''' </summary>
    Private Sub Grids_AfterRowUpdate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridLayers.AfterRowUpdate
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        DataChanged = True

        ' Update les couleurs des Grids.
        ListGridsColor()

    End Sub

    Private Sub Grids_AfterRowInsert(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridLayers.AfterRowInsert
        ' Each new row gets its own creation time and its own Id.
        e.Row.Cells("Modified").Value = System.DateTime.Now
        e.Row.Cells("Id").Value = System.Guid.NewGuid().ToString().ToUpper()
    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps the cell's previous value. Each rejected case returns at once, so a
    ''' value passes only if no branch rejects it.
    ''' </summary>
    Private Sub Grids_BeforeCellUpdate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridLayers.BeforeCellUpdate
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow = Grid.ActiveRow

        If e.Cell.IsFilterRowCell Then
            Exit Sub
        End If

        Select Case e.Cell.Column.Key
            Case "ColorIndex"
                ' Worked cases: 0 is refused with no message, 300 or -5 shows the range error and
                ' is refused, and 7 is accepted.
                Dim Value As Integer = CType(e.NewValue, Integer)
                ' Si 0 alors oui on laisse le 0 penser à ByLayer.
                If Value = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
                If Value < 1 OrElse Value > 255 Then
                    Dim Message As String = "Cette valeur doit être comprise entre 1 et 255 !."
                    Dim Caption As String = "ACI Color Error"
                    System.Windows.Forms.MessageBox.Show(Message, Caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If
            Case "CeColorIndex"
                Dim Value As Integer = CType(e.NewValue, Integer)
                ' 257 is refused with no message, values from 0 through 256 pass, and anything
                ' else (for example -1 or 300) shows the error and is refused.
                If Value = 257 Then
                    e.Cancel = True
                    Exit Sub
                End If
                If Value < 0 OrElse Value > 256 Then
                    Dim Message As String = "Cette valeur doit être comprise entre 0 et 256 !."
                    Dim Caption As String = "ACI Color Error"
                    System.Windows.Forms.MessageBox.Show(Message, Caption, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    e.Cancel = True
                    Exit Sub
                End If
            Case "cLayerName"
                ' Both a cleared cell (DBNull) and an empty string are refused with the same
                ' message, so cLayerName can never be committed empty.
                If e.NewValue Is DBNull.Value Then
                    e.Cancel = True

                    Dim Message As String = "Cette valeur ne doit pas être Vide !."
                    Dim Caption As String = "Nom du Calque"
                    System.Windows.Forms.MessageBox.Show(Message, Caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If CType(e.NewValue, String) = "" Then
                    Dim Message As String = "Cette valeur ne doit pas être Vide !."
                    Dim Caption As String = "Nom du Calque"
                    System.Windows.Forms.MessageBox.Show(Message, Caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Picking the "Autres" entry (any casing, under Option Compare Text) opens the color picker
    ''' GetCFAciColor. A result of 1 or more is added to ACIColorList with its color bitmap and
    ''' written into the cell; a result below 1 leaves both the list and the cell as they were.
    ''' </summary>
    Private Sub Grids_CellListSelect(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridLayers.CellListSelect

        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        If e.Cell.Text = "Autres" Then
            Dim RetColor As Integer = GetCFAciColor(False, False)
            If RetColor >= 1 Then
                ' All grid events are off while the list and cell change, so writing e.Cell.Value
                ' does not run Grids_BeforeCellUpdate or the other handlers. The only check
                ' applied to RetColor is the >= 1 test above.
                Grid.EventManager.AllEventsEnabled = False
                ' On met à jour la Liste.
                With ACIColorList.Items.Add(RetColor, RetColor.ToString)
                    .Appearance.Image = MelviBex.CsAcColor.GetColorBitmap(RetColor)
                End With
                ' On met à jour la Grille.
                e.Cell.Value = RetColor
                Grid.EventManager.AllEventsEnabled = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Shows its own Yes/No prompt in place of the grid's built-in one, which DisplayPromptMsg
    ''' turns off. With 3 rows selected the text reads "supprimer 3 élément(s)"; answering No
    ''' cancels the deletion of all selected rows.
    ''' </summary>
    Private Sub Grids_BeforeRowsDeleted(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridLayers.BeforeRowsDeleted
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        e.DisplayPromptMsg = False
        Dim Msg As String = "Voulez-vous vraiment supprimer " & Grid.Selected.Rows.Count.ToString & " élément(s) de la liste ?."
        If System.Windows.Forms.MessageBox.Show(Msg, "Suppression", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Runs only after a confirmed deletion. Like Grids_AfterRowUpdate, it marks the data as
    ''' changed and refreshes the grid colors.
    ''' </summary>
    Private Sub Grids_AfterRowsDeleted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLayers.AfterRowsDeleted
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        DataChanged = True

        ' Update les couleurs des Grids.
        ListGridsColor()

    End Sub


    ''' <summary>
    ''' The delete button is enabled only while at least one whole row is selected. Selecting only
    ''' cells gives a count of 0, which disables it and shows "0 élément(s)" in the status bar.
    ''' </summary>
    Private Sub Grids_AfterSelectChange(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridLayers.AfterSelectChange
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow = Grid.ActiveRow

        Me.BdnDeleteItem.Enabled = (Grid.Selected.Rows.Count > 0)

        Me.StatusBar.Panels("Status").Text = Grid.Selected.Rows.Count.ToString & " élément(s) sélectionné(s) dans la liste..."

    End Sub

    ''' <summary>
    ''' Gives LayerName the space the other visible columns leave. It adds up their widths, then
    ''' subtracts that sum and a fixed margin from the grid width: 39 when HasVertScrollBar reports
    ''' a bar, otherwise 23.
    ''' </summary>
    Private Sub Grids_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridLayers.Resize
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        Dim Ret As Integer
        Dim NewWidth As Integer
        If Grid.DisplayLayout.Bands(0).Columns.Count > 0 Then
            Ret = Me.GridLayers.Width
            For Each Colonne As Infragistics.Win.UltraWinGrid.UltraGridColumn In Grid.DisplayLayout.Bands(0).Columns
                If Not Colonne.Hidden And Not Colonne.Key = "LayerName" Then
                    NewWidth += Colonne.Width
                End If
            Next
            If HasVertScrollBar(Me.GridLayers) Then
                ' With the setup widths and reduced display on, the visible columns are ItemUse,
                ' AliasName, cLayerName and Description (100+150+250+150 = 650). A 1000-wide grid
                ' with no scrollbar gives LayerName 1000-650-23 = 327. A 700-wide grid gives 27,
                ' which fails the test below, so LayerName keeps its width.
                NewWidth = Ret - NewWidth - 39
            Else
                NewWidth = Ret - NewWidth - 23
            End If
            ' On rétablit la taille si on a un résultat correct.
            If NewWidth > 75 Then
                Grid.DisplayLayout.Bands(0).Columns("LayerName").Width = NewWidth
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs when a cell's dropdown closes. Every branch ends with Row.Update, which commits the row
    ''' at once and so triggers Grids_AfterRowUpdate without waiting for the user to leave the row.
    ''' </summary>
    Private Sub Grids_AfterCellListCloseUp(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridLayers.AfterCellListCloseUp
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim Item As MelviBex.LayerItem

        Select Case e.Cell.Column.Key.ToUpper
            Case "LAYERNAME"
                If m_LayerColl.Count > 0 Then
                    ' Looks up the chosen text in m_LayerColl. The lookup is skipped when the
                    ' collection is empty, and the row is left alone when no item is found.
                    Item = m_LayerColl.Key(e.Cell.Text)
                    If Not Item Is Nothing Then
                        ' Attributes are copied only when the chosen layer differs from the cell's
                        ' value before this edit. For example, changing "MUR" to "PORTE" copies
                        ' PORTE's color, line type and line weight, while picking "MUR" again (or
                        ' "mur", under text comparison) keeps any attributes the user already
                        ' edited.
                        If Not Item.LayerName = Convert.ToString(e.Cell.OriginalValue) Then
                            e.Cell.Row.Cells("ColorIndex").Value = Item.ColorIndex
                            e.Cell.Row.Cells("LineType").Value = Item.LineType
                            e.Cell.Row.Cells("LineWeight").Value = Item.LineWeight
                        End If
                    End If
                End If
                e.Cell.Row.Update()
            Case "ITEMUSE", "ALIASNAME"
                e.Cell.Row.Update()
        End Select
    End Sub

    Private Sub Grids_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLayers.AfterEnterEditMode
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        ' Clears any key left over from an earlier edit, so that only a key pressed during this
        ' edit can count as Escape in Grids_BeforeExitEditMode.
        LastKeyPressed = Keys.None
        Dim Cell As Infragistics.Win.UltraWinGrid.UltraGridCell = Grid.ActiveCell

        If Cell.Column.Key = "AliasName" Then
            ' Keeps AliasName's value from the moment editing began in the cell's Tag; it is
            ' stored again on each new edit.
            Cell.Tag = Cell.Value
        End If

    End Sub

    ''' <summary>
    ''' Stops the user from leaving an empty data cell in cLayerName. When Escape was the last key,
    ''' the pending edit on BdsModelToListLayers is cancelled with no message. Otherwise a warning
    ''' is shown and the cell stays in edit mode.
    ''' </summary>
    Private Sub Grids_BeforeExitEditMode(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles GridLayers.BeforeExitEditMode
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        Select Case Grid.ActiveCell.Column.Key
            Case "cLayerName"
                If Grid.ActiveCell.IsDataCell AndAlso Grid.ActiveCell.Text = String.Empty Then
                    e.Cancel = True
                    ' Vérifier si la touche appuayée est ESCAPE.
                    If LastKeyPressed = Keys.Escape Then
                        ' On sort de l'édition.
                        BdsModelToListLayers.CancelEdit()
                        LastKeyPressed = Keys.None
                        Exit Sub
                    End If
                    System.Windows.Forms.MessageBox.Show("Cette valeur ne peut pas être Vide !.", "Nom du calque à convertir", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Records each key pressed in the grid. The Escape test in Grids_BeforeExitEditMode relies on
    ''' this handler running before edit mode is left by that same key.
    ''' </summary>
    Private Sub Grids_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLayers.KeyDown
        LastKeyPressed = e.KeyCode
    End Sub

#End Region


#End Region


End Class
