' Handles the events of two pairs of Infragistics grids on the CadNorm form: the Db and Dwg alias
' grids, and the Db and Dwg group-to-alias grids. In the alias grids, deletions are confirmed and
' then marked as pending changes. Selection changes copy the active row's name prefixes and
' category into the m_*Temp fields and the default-prefix boxes. An empty AliasName cannot be left
' unless KeyDown recorded Escape in LastKeyPressed. In the group grids, InitializeLayout
' configures every column before restoring the saved column state, and RefreshGroupeAlias fills
' each row's layer columns from Ds_DbCadNorm.CadNorm_Alias. Option Compare Text makes every =
' comparison of strings below, such as grid names and column keys, case-insensitive.
Option Compare Text

Imports System.Xml
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinEditors
Imports System.Data
Imports TelreNex
Imports MelviBex
Imports MelviBex.CsAcColor
Imports CalriBexInfragisticsShared

Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

#Region "Gestion des Alias"

#Region "Propriétés"

    ''' <summary>
    ''' Asks for confirmation before rows are deleted from either alias grid, and cancels the
    ''' deletion when the user answers No.
    ''' </summary>
    Private Sub GridsAlias_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles _
        GridDbAlias.BeforeRowsDeleted, _
        GridDwgAlias.BeforeRowsDeleted
        Dim gCurrent As UltraGrid = CType(sender, UltraGrid)

        ' The grid's built-in prompt is turned off so that the user sees only the French dialog
        ' below, and is not asked twice.
        e.DisplayPromptMsg = False
        Dim CurrentMsg As String = "Voulez-vous vraiment supprimer "
        Dim CurrentEndMsg As String = " Alias de la liste ?."
        Dim CurrentTitleMsg As String = "Suppression"
        Dim Res As Windows.Forms.DialogResult

        ' The selected row count is placed between the two message fragments. For example, 3
        ' selected rows give "Voulez-vous vraiment supprimer  3 Alias de la liste ?.".
        Res = MessageBox.Show(CurrentMsg & " " & gCurrent.Selected.Rows.Count & CurrentEndMsg, CurrentTitleMsg, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        ' Only No cancels. Yes lets the grid delete the selected rows, and AfterRowsDeleted then
        ' runs.
        If Res = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' After a deletion, sets the change flag of the matching data set by the grid's Name, then
    ''' recolours the grids through ListGridsColor.
    ''' </summary>
    Private Sub GridsAlias_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        GridDbAlias.AfterRowsDeleted, _
        GridDwgAlias.AfterRowsDeleted
        Dim GridName As String = CType(sender, UltraGrid).Name

        ' A sender with any other name sets no flag but still reaches ListGridsColor.
        If GridName = "GridDbAlias" Then
            DataDbChanged = True
        ElseIf GridName = "GridDwgAlias" Then
            DataDwgChanged = True
        End If
        ListGridsColor()
    End Sub

    ''' <summary>
    ''' Follows the selection in either alias grid. It loads the active row's prefixes and category
    ''' into the shared m_*Temp fields, enables the matching delete button while rows are selected,
    ''' and shows the selected count in the status bar.
    ''' </summary>
    Private Sub GridsAlias_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles _
        GridDbAlias.AfterSelectChange, _
        GridDwgAlias.AfterSelectChange
        Dim gCurrent As UltraGrid = CType(sender, UltraGrid)
        Dim gRow As UltraGridRow = gCurrent.ActiveRow

        ' When no row is active, the m_*Temp fields keep the values from the last active row, and
        ' those values are what the text boxes receive below.
        If gRow IsNot Nothing Then
            m_PrefixAliasTemp = GetRowPrefix(gRow.Cells("AliasName").Text)
            m_PrefixCadNormTemp = GetRowPrefix(gRow.Cells("CadNorm").Text)
            m_PrefixLayerTemp = GetRowPrefix(gRow.Cells("LayerName").Text)
            m_FilterCategorieTemp = gRow.Cells("Categorie").Text
        End If

        Dim GridName As String = gCurrent.Name
        If GridName = "GridDbAlias" Then
            If gCurrent.Selected.Rows.Count > 0 Then
                BtnDbDeleteAlias.Enabled = True
                ' The default-prefix boxes follow the selection only while the group-prefix check
                ' box is unchecked. When it is checked, their contents are left unchanged.
                If CkUseDbPrefixGroupe.Checked = False Then
                    ChpDbDefPrefixAlias.Text = m_PrefixAliasTemp
                    ChpDbDefPrefixCadNorm.Text = m_PrefixCadNormTemp
                    ChpDbDefPrefixLayer.Text = m_PrefixLayerTemp
                End If
            Else
                BtnDbDeleteAlias.Enabled = False
            End If
        ElseIf GridName = "GridDwgAlias" Then
            If gCurrent.Selected.Rows.Count > 0 Then
                BtnDwgDeleteAlias.Enabled = True
                If CkUseDwgPrefixGroupe.Checked = False Then
                    ChpDwgDefPrefixAlias.Text = m_PrefixAliasTemp
                    ChpDwgDefPrefixCadNorm.Text = m_PrefixCadNormTemp
                    ChpDwgDefPrefixLayer.Text = m_PrefixLayerTemp
                    ChpDbDefCategorie.Text = m_FilterCategorieTemp
                End If
            Else
                BtnDwgDeleteAlias.Enabled = False
            End If
        End If

        ' For example, 4 selected rows show "4 élément(s) sélectionné(s) dans la liste...".
        StatusBar.Panels("Status").Text = gCurrent.Selected.Rows.Count.ToString & " élément(s) sélectionné(s) dans la liste..."

    End Sub

    ''' <summary>
    ''' Returns the start of a name up to and including its first underscore, or an empty string
    ''' when the name has no underscore. For example, "EL_PRISE_16A" gives "EL_" and "MUR" gives "".
    ''' </summary>
    Private Function GetRowPrefix(ByVal ValueName As String) As String
        Dim ValuePrefix As String = String.Empty
        If ValueName.IndexOf("_") <> -1 Then
            ValuePrefix = ValueName.Substring(0, ValueName.IndexOf("_") + 1)
        End If
        GetRowPrefix = ValuePrefix
    End Function

    ''' <summary>
    ''' Widens the LayerName column of GridDwgAlias so that the visible columns fill the width of
    ''' the grid.
    ''' </summary>
    Private Sub GridDsAlias_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        GridDwgAlias.Resize
        Dim gCurrent As UltraGrid = CType(sender, UltraGrid)
        ' Holds the column count, not a width. A band with no columns is left as it is.
        Dim GwidthDisplay As Integer = gCurrent.DisplayLayout.Bands(0).Columns.Count
        If GwidthDisplay > 0 Then
            Dim Gwidth As Integer = GridDwgAlias.Width
            Dim Gothers As Integer

            ' Adds up the widths of all visible columns except LayerName, because LayerName
            ' receives whatever space remains.
            For Each GCol As UltraGridColumn In gCurrent.DisplayLayout.Bands(0).Columns
                If Not GCol.Hidden And GCol.Key <> "LayerName" Then Gothers += GCol.Width
            Next
            ' A margin of 39 is kept when HasVertScrollBar reports a vertical scroll bar, and 23
            ' otherwise. For example, a grid 800 wide with 500 used by the other columns and no
            ' scroll bar gives 800 - 500 - 23 = 277.
            If HasVertScrollBar(GridDwgAlias) Then
                Gothers = Gwidth - Gothers - 39
            Else
                Gothers = Gwidth - Gothers - 23
            End If
            ' LayerName is resized only when more than 75 would remain. Otherwise it keeps its
            ' current width.
            If Gothers > 75 Then
                gCurrent.DisplayLayout.Bands(0).Columns.Item("LayerName").Width = Gothers
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the dropdown list of a LayerName cell closes, copies the colour, line type and line
    ''' weight of the chosen layer from m_LayerColl into the row, then commits the row.
    ''' </summary>
    Private Sub GridsAlias_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles _
        GridDbAlias.AfterCellListCloseUp, _
        GridDwgAlias.AfterCellListCloseUp
        If e.Cell.Column.Key = "LayerName" Then
            If m_LayerColl.Count > 0 Then
                ' The layer is looked up by the cell's displayed text. If the lookup returns
                ' Nothing, no attributes are copied.
                Dim LayerItem As LayerItem = m_LayerColl.Key(e.Cell.Text)
                ' The copy is skipped when the chosen layer has the same name as the cell's
                ' original value. Reopening the list on the same layer therefore leaves the row's
                ' current colour and line settings untouched.
                If LayerItem IsNot Nothing AndAlso Not LayerItem.LayerName = e.Cell.OriginalValue.ToString Then
                    e.Cell.Row.Cells("ColorIndex").Value = LayerItem.ColorIndex
                    e.Cell.Row.Cells("LineType").Value = LayerItem.LineType
                    e.Cell.Row.Cells("LineWeight").Value = LayerItem.LineWeight
                End If
            End If
            ' Update runs whether or not a layer was found, so the new LayerName is committed in
            ' either case.
            e.Cell.Row.Update()
        End If

    End Sub

    ''' <summary>
    ''' On entering edit mode, clears LastKeyPressed so that an Escape from an earlier edit is not
    ''' read as cancelling this one. For AliasName cells it also keeps the value from before the
    ''' edit in the cell's Tag.
    ''' </summary>
    Private Sub Grids_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        GridDbAlias.AfterEnterEditMode, _
        GridDwgAlias.AfterEnterEditMode
        LastKeyPressed = Keys.None
        Dim gCurrent As UltraGridCell = CType(sender, UltraGrid).ActiveCell
        If gCurrent.Column.Key = "AliasName" Then
            gCurrent.Tag = gCurrent.Value
        End If
    End Sub

    ''' <summary>
    ''' Stops the user from leaving an AliasName data cell of either alias grid while it is empty.
    ''' After Escape, the binding source's pending edit is cancelled without a warning. Otherwise a
    ''' warning is shown and the cell stays in edit mode.
    ''' </summary>
    Private Sub GridsAlias_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles _
        GridDbAlias.BeforeExitEditMode, _
        GridDwgAlias.BeforeExitEditMode
        Dim gCurrent As UltraGrid = CType(sender, UltraGrid)
        If gCurrent.Name = "GridDbAlias" Then
            '------Teste la cellule Active------
            If gCurrent.ActiveCell.Column.Key = "AliasName" Then
                If gCurrent.ActiveCell.IsDataCell Then
                    If gCurrent.ActiveCell.Text = String.Empty Then
                        ' The exit is cancelled in both branches. The Escape branch relies on
                        ' CancelEdit to drop the empty edit instead.
                        e.Cancel = True
                        ' LastKeyPressed is set by the KeyDown handler below. It is reset so that
                        ' a later empty exit warns again unless Escape is pressed again.
                        If LastKeyPressed = Keys.Escape Then
                            BdsDbAlias.CancelEdit()
                            LastKeyPressed = Keys.None
                        Else
                            MessageBox.Show("Cette valeur ne peut pas être Vide !.", "Nom de l'Alias", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                End If
            End If
        ElseIf gCurrent.Name = "GridDwgAlias" Then
            '------Teste la cellule Active------
            If gCurrent.ActiveCell.Column.Key = "AliasName" Then
                ' Cells that are not data cells are not checked, so an empty value is accepted
                ' there.
                If gCurrent.ActiveCell.IsDataCell Then
                    If gCurrent.ActiveCell.Text = String.Empty Then
                        e.Cancel = True
                        If LastKeyPressed = Keys.Escape Then
                            BdsDwgAlias.CancelEdit()
                            LastKeyPressed = Keys.None
                        Else
                            MessageBox.Show("Cette valeur ne peut pas être Vide !.", "Nom de l'Alias", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records each key pressed in either alias grid, so that BeforeExitEditMode can tell an Escape
    ''' cancel from other ways of leaving a cell.
    ''' </summary>
    Private Sub GridDbAlias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        GridDbAlias.KeyDown, _
        GridDwgAlias.KeyDown
        LastKeyPressed = e.KeyCode
    End Sub

#End Region

    ''' <summary>
    ''' Shows at most 20 items at a time in the filter dropdown lists of the alias grids.
    ''' </summary>
    Private Sub Grid_BeforeRowFilterDropDown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowFilterDropDownEventArgs) Handles _
        GridDbAlias.BeforeRowFilterDropDown, _
        GridDwgAlias.BeforeRowFilterDropDown
        e.ValueList.MaxDropDownItems = 20
    End Sub

#End Region

#Region "Gestion des Groupes des Alias"

#Region "GridConfig"

    ''' <summary>
    ''' Shared layout setup for both group-to-alias grids. The column defaults are applied first,
    ''' then the scrolling and fit options and the common appearance. The column state file named
    ''' after the grid is loaded last, after all defaults.
    ''' </summary>
    Private Sub GridGroupeToAlias_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles _
        GridDbGroupeToAlias.InitializeLayout, _
        GridDwgGroupeToAlias.InitializeLayout
        Try
            GridGroupeToAliasInitBand(e.Layout.Bands(0))

            With e.Layout
                .ScrollStyle = ScrollStyle.Immediate
                .ScrollBounds = ScrollBounds.ScrollToFill
                .AutoFitStyle = AutoFitStyle.ExtendLastColumn
            End With

            CsApparence.SetGridAppearance(e.Layout, 0, False)

            Dim gCurrent As UltraGrid = CType(sender, UltraGrid)
            ' For example, GridDbGroupeToAlias reads "GridDbGroupeToAlias.xml".
            LoadGridsColumnsState(e.Layout.Bands(0), gCurrent.Name & ".xml")
        Catch ex As Exception
            ' Any exception in the steps above is shown in a message box rather than passed on,
            ' and the settings applied before the failure stay in place.
            MessageBox.Show("Erreur lors de l'initialisation du Grid" + ControlChars.CrLf + ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the caption, editability, filtering and width of every column in a group-to-alias band.
    ''' Only AliasName is editable, with values from DropDownAlias. The layer attribute columns are
    ''' read-only because RefreshGroupeAlias fills them from the alias table. Each column key named
    ''' here must exist in the band.
    ''' </summary>
    Private Sub GridGroupeToAliasInitBand(ByVal GridBand As UltraGridBand)
        Dim Col As UltraGridColumn

        ' Both grids are set on every call, since the InitializeLayout of either grid calls this
        ' method.
        GridDbGroupeToAlias.UseOsThemes = DefaultableBoolean.False
        GridDwgGroupeToAlias.UseOsThemes = DefaultableBoolean.False

        Col = GridBand.Columns("GroupeName")
        Col.Header.Caption = "Groupe"
        Col.Header.ToolTipText = "Nom du groupe d'Alias"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = True
        Col.Width = 200

        '------Col Alias Name------
        Col = GridBand.Columns("AliasName")
        Col.Header.Caption = "Alias CVS"
        Col.Header.ToolTipText = "Nom de l'Alias correspondant"
        Col.CellActivation = Activation.AllowEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = False
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.SortIndicator = SortIndicator.None
        ' Entries come from the DropDownAlias value list, and a cleared cell is stored as an empty
        ' string rather than a null.
        Col.ValueList = DropDownAlias
        Col.Nullable = Infragistics.Win.UltraWinGrid.Nullable.EmptyString
        Col.Width = 150

        '------Col Calque------

        Col = GridBand.Columns("LayerName")
        Col.Header.Caption = "Nom du calque"
        Col.Header.ToolTipText = "Nom du calque correspondant à l'Alias"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = False
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.SortIndicator = SortIndicator.None
        Col.Width = 200

        '------Col Alias ref ------
        Col = GridBand.Columns("CadNorm")
        Col.Header.Caption = "CadNorm"
        Col.Header.ToolTipText = "Nom du calque correspondant à CadNorm"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = False
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.Width = 150

        '------Col Description------

        Col = GridBand.Columns("Description")
        Col.Header.Caption = "Description"
        Col.Header.ToolTipText = "Description"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = True
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.Width = 150

        '------Col ColorIndex------

        Col = GridBand.Columns("ColorIndex")
        Col.Header.Caption = "Couleur"
        Col.Header.ToolTipText = "Couleur du calque de l'Alias"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = False
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.Width = 75
        ' LockedWidth stops the user from resizing this fixed-width column, and the same applies
        ' to each column below that sets it.
        Col.LockedWidth = True

        '------Col Freeze------

        Col = GridBand.Columns("Freeze")
        Col.Header.Caption = "Gelé"
        Col.Header.ToolTipText = "Gelé"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = False
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.Width = 50
        ' These editor components belong to the form and are shared by both group grids.
        Col.EditorComponent = CheckFreeze
        Col.LockedWidth = True

        '------Col Lock------

        Col = GridBand.Columns("Lock")
        Col.Header.Caption = "Verrouillé"
        Col.Header.ToolTipText = "Verrouillé"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = False
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.Width = 50
        Col.EditorComponent = CheckLocked
        Col.LockedWidth = True

        '------Col LayerOn------

        Col = GridBand.Columns("LayerOn")
        Col.Header.Caption = "Activé"
        Col.Header.ToolTipText = "Activé"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = False
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.Width = 50
        Col.EditorComponent = CheckActive
        Col.LockedWidth = True

        '------Col LineType------

        Col = GridBand.Columns("LineType")
        Col.Header.Caption = "Type de ligne"
        Col.Header.ToolTipText = "Type de ligne"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = False
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.Width = 120
        Col.EditorComponent = TypeLineEditor
        Col.LockedWidth = True

        '------Col LineWeight------

        Col = GridBand.Columns("LineWeight")
        Col.Header.Caption = "Epaisseur de ligne"
        Col.Header.ToolTipText = "Epaisseur de ligne"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = False
        Col.AllowRowFiltering = DefaultableBoolean.True
        Col.Width = 120
        Col.EditorComponent = CbLineWeight
        Col.LockedWidth = True

        ' The bookkeeping columns from here on are hidden and cannot be filtered. Their defaults
        ' fill rows that are added through the grid.
        Col = GridBand.Columns("Modified")
        Col.Header.Caption = "Mofifié"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = True
        Col.AllowRowFiltering = DefaultableBoolean.False
        Col.Width = 60
        Col.LockedWidth = True

        Col = GridBand.Columns("Create")
        Col.Header.Caption = "Create"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = True
        Col.AllowRowFiltering = DefaultableBoolean.False
        Col.Width = 60
        Col.LockedWidth = True
        ' Rows added through the grid are marked "USER".
        Col.DefaultCellValue = "USER"

        Col = GridBand.Columns("Id")
        Col.Header.Caption = "Id"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = True
        Col.AllowRowFiltering = DefaultableBoolean.False
        Col.Width = 60
        Col.LockedWidth = True
        ' The default Id is a GUID string in upper case.
        Col.DefaultCellValue = System.Guid.NewGuid.ToString.ToUpper

        Col = GridBand.Columns("Owner")
        Col.Header.Caption = "Owner"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = True
        Col.AllowRowFiltering = DefaultableBoolean.False
        Col.Width = 60
        Col.LockedWidth = True
        Col.DefaultCellValue = String.Empty

        Col = GridBand.Columns("DoNotDelete")
        Col.Header.Caption = "DoNotDelete"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = True
        Col.AllowRowFiltering = DefaultableBoolean.False
        Col.Width = 60
        Col.LockedWidth = True
        Col.DefaultCellValue = False

        Col = GridBand.Columns("DoNotModify")
        Col.Header.Caption = "DoNotModify"
        Col.CellActivation = Activation.NoEdit
        Col.CellClickAction = CellClickAction.RowSelect
        Col.Hidden = True
        Col.AllowRowFiltering = DefaultableBoolean.False
        Col.Width = 60
        Col.LockedWidth = True
        Col.DefaultCellValue = False


        '------Grid Setup------

        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            .AllowAddNew = AllowAddNew.Default
            .AllowColMoving = AllowColMoving.NotAllowed
            .AllowColSizing = AllowColSizing.Synchronized
            .AllowColSwapping = AllowColSwapping.NotAllowed

            '------Row Selector------
            .RowSizing = RowSizing.AutoFree
            ' AutoFree row sizing lets each row grow up to 5 lines of text.
            .RowSizingAutoMaxLines = 5

            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton

            '------Appearance------
            .SelectedRowAppearance.BackColor = Color.FromArgb(0, 192, 0)
            .SelectedRowAppearance.ForeColor = Color.White
            .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)
            .RowAlternateAppearance.ForeColor = Color.Black

            '------Création d'un filtre sur la grid------
            .AllowRowFiltering = DefaultableBoolean.True
            .FilterUIType = FilterUIType.FilterRow
            .FilterOperandStyle = FilterOperandStyle.Edit
            .FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = FilterOperatorLocation.WithOperand
            .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = FilterOperatorDefaultValue.StartsWith
            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = Color.LightYellow
        End With

    End Sub

#End Region

#Region "Actions sur les Groupes des Alias"

    ''' <summary>
    ''' Every row of either group grid is filled from the alias table when the grid initializes it.
    ''' </summary>
    Private Sub GridDbGroupeToAlias_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles _
        GridDbGroupeToAlias.InitializeRow, _
        GridDwgGroupeToAlias.InitializeRow
        RefreshGroupeAlias(e.Row)
    End Sub

    ''' <summary>
    ''' Fills a group row's layer columns from the first CadNorm_Alias row whose AliasName equals
    ''' the row's alias. When there is no match, the cells keep their values.
    ''' </summary>
    Private Sub RefreshGroupeAlias(ByVal gRow As UltraGridRow)
        Try
            Dim CurrentAlias As String = gRow.Cells("AliasName").Text
            Dim CurrentRow As DsAcCadNorm.CadNorm_AliasRow

            ' Single quotes are doubled for the DataTable.Select filter syntax. For example, AXE'1
            ' becomes the filter "AliasName ='AXE''1'".
            Dim SelectResultRows() As DataRow = Ds_DbCadNorm.CadNorm_Alias.Select("AliasName ='" & CurrentAlias.Replace("'", "''") & "'")
            If SelectResultRows.Length > 0 Then
                CurrentRow = CType(SelectResultRows(0), DsAcCadNorm.CadNorm_AliasRow)
                With gRow
                    .Cells("LayerName").Value = CurrentRow.LayerName
                    .Cells("CadNorm").Value = CurrentRow.CadNorm
                    ' The colour cell shows text from GetStringColorIndex, while its image is a
                    ' bitmap drawn from the raw index.
                    .Cells("ColorIndex").Value = GetStringColorIndex(CurrentRow.ColorIndex)
                    .Cells("ColorIndex").Appearance.Image = MelviBex.CsAcColor.GetColorBitmap(CurrentRow.ColorIndex)
                    .Cells("Freeze").Value = CurrentRow.Freeze
                    .Cells("Lock").Value = CurrentRow.Lock
                    .Cells("LayerOn").Value = CurrentRow.LayerOn
                    .Cells("LineType").Value = CurrentRow.LineType
                    .Cells("LineWeight").Value = CurrentRow.LineWeight
                    .Cells("Description").Value = CurrentRow.Description
                End With
            End If
        Catch ex As Exception
            ' Errors are shown in a message box rather than thrown, so the handler returns
            ' normally and the remaining rows still get initialized.
            MessageBox.Show("Erreur lors de l'actualisation des données !." + ControlChars.CrLf + ex.Message, "RefreshDbGroupeAlias", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enables the delete-group button of the grid that raised the event only while that grid has
    ''' selected rows.
    ''' </summary>
    Private Sub GridGroupeToAlias_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles _
        GridDbGroupeToAlias.AfterSelectChange, _
        GridDwgGroupeToAlias.AfterSelectChange
        Dim gCurrent As UltraGrid = CType(sender, UltraGrid)

        Dim GridName As String = gCurrent.Name
        If GridName = "GridDbGroupeToAlias" Then
            BtnDbDeleteAliasGroupe.Enabled = GridDbGroupeToAlias.Selected.Rows.Count > 0
        ElseIf GridName = "GridDwgGroupeToAlias" Then
            BtnDwgDeleteAliasGroupe.Enabled = GridDwgGroupeToAlias.Selected.Rows.Count > 0
        End If
    End Sub

    ''' <summary>
    ''' Cancelling a cell edit puts m_CellOriginalValue back into the cell and cancels the grid's
    ''' own cancel handling. The restored value therefore comes from that field, not from the grid.
    ''' </summary>
    Private Sub GridGroupeToAlias_BeforeCellCancelUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableCellEventArgs) Handles _
        GridDbGroupeToAlias.BeforeCellCancelUpdate, _
        GridDwgGroupeToAlias.BeforeCellCancelUpdate
        e.Cell.Value = m_CellOriginalValue
        e.Cancel = True
    End Sub

    Private Sub GridGroupeToAlias_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles _
        GridDbGroupeToAlias.AfterCellListCloseUp, _
        GridDwgGroupeToAlias.AfterCellListCloseUp
        Dim gCurrent As UltraGrid = CType(sender, UltraGrid)

        ' An empty choice is ignored. Otherwise the row is committed, the binding source edit is
        ' ended, and the layer columns are refreshed for the newly chosen alias.
        If e.Cell.Text <> String.Empty Then
            e.Cell.Row.Update()

            Dim GridName As String = gCurrent.Name
            If GridName = "GridDbGroupeToAlias" Then
                ' EndEdit commits the pending row edit to the binding source. RefreshGroupeAlias
                ' then rewrites the row's layer columns for the alias now shown.
                BdsDbGroupeToAlias.EndEdit()
                RefreshGroupeAlias(e.Cell.Row)
            ElseIf GridName = "GridDwgGroupeToAlias" Then
                BdsDwgGroupeToAlias.EndEdit()
                RefreshGroupeAlias(e.Cell.Row)
            End If

        End If
    End Sub

    ''' <summary>
    ''' While m_GroupeToAliasAdded is True, the newly activated row is selected and its AliasName
    ''' cell opened for editing, so the user can pick an alias straight away.
    ''' </summary>
    Private Sub GridGroupeToAlias_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        GridDbGroupeToAlias.AfterRowActivate, _
        GridDwgGroupeToAlias.AfterRowActivate
        Dim gCurrent As UltraGrid = CType(sender, UltraGrid)
        If m_GroupeToAliasAdded = True Then
            Dim gRow As UltraGridRow = gCurrent.ActiveRow
            gRow.Selected = True
            gRow.Cells("AliasName").Activate()
            gCurrent.PerformAction(UltraGridAction.EnterEditMode)
        End If
        ' The flag is cleared on every activation, so only the first activation after it is set
        ' opens the editor.
        m_GroupeToAliasAdded = False
    End Sub

#End Region

#End Region


End Class
