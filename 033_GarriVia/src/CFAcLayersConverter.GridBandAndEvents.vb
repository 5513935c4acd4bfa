' Sets up the single band of the GridLayers grid, which lists layer conversion rows, and handles
' the grid's events to validate edits, confirm deletions, size columns and flag changes.
' GridLayersInitBand_0 has to run on the band before editing starts, because it attaches the
' drop-down editors and default cell values that the event handlers rely on. After a row is
' committed or deleted, DataChanged is set and ListGridsColor is called. LastKeyPressed is written
' by Grids_KeyDown, reset in Grids_AfterEnterEditMode and read by Grids_BeforeExitEditMode to tell
' an Escape apart from other ways of leaving a cell. With Option Compare Text, the string
' comparisons here ignore case, including those against "Autres", empty text and layer names.
Option Compare Text

#Region ".Net"
Imports System.ComponentModel

#End Region
#Region "Autodesk"
Imports Autodesk
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

#End Region
#Region "SSAWin"
Imports SSAcCom
Imports SSAcCom.SSAcApp

Imports MelviBexDwgUpgrader
Imports MelviBex
Imports MelviBex.CsRegistre
Imports MelviBex.CsPrefixeValue
Imports MelviBex.InfosBasic
Imports MelviBex.AppContext
Imports MelviBex.CsAcApp
Imports MelviBex.CsAcColor
Imports MelviBex.CsBoite
Imports MelviBex.CsDialog
Imports MelviBex.CsDialog.AcTabs
Imports MelviBex.CsDwg
Imports MelviBex.CsFichier
Imports MelviBex.CsLayers
Imports MelviBex.mdlGestLayers
Imports MelviBex.CsSort
Imports MelviBex.CsString
Imports MelviBex.CsWindows
Imports JallaVan.CsGraphic

#End Region
#Region "Infragistics"
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
#End Region


Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

#Region "     Ctrls ..."

#End Region

    ''' <summary>
    ''' Configures each column of the band by its key: caption, editor, visibility, width and
    ''' filtering. Then it sets band-wide overrides for adding, sizing, appearance and the filter
    ''' row. Every key used here is expected to exist in the band's columns.
    ''' </summary>
    Private Sub GridLayersInitBand_0(ByVal GridBand As UltraGridBand)
        Dim _oGrid As Infragistics.Win.UltraWinGrid.UltraGridColumn
        '=====================================================================
        GridLayers.UseOsThemes = DefaultableBoolean.False
        ' Read before the columns are set up, because ColorIndex, Freeze, Lock, LayerOn, LineType
        ' and LineWeight take their Hidden state from this check box. The value False is passed as
        ' the fallback, which gives the full view.
        BdnDisplayReduced.Checked = GetRegBOOL(RegRootKey.IRK_Local, _
                                               "SSLAYERCONVERTER", _
                                               "DisplayReduced", _
                                               False)
        ' ModelName
        ' --------
        _oGrid = GridBand.Columns("ModelName")
        _oGrid.Header.Caption = "Modèle"
        _oGrid.Header.ToolTipText = "Nom du Modèle"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.EditAndSelectText
        _oGrid.CellMultiLine = DefaultableBoolean.False
        ' Hidden and kept out of the column chooser, so the user cannot show it, but row filtering
        ' on it stays allowed.
        _oGrid.Hidden = True
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.SortIndicator = SortIndicator.None
        _oGrid.Width = 75
        _oGrid.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
        ' ItemUse
        ' -------
        _oGrid = GridBand.Columns("ItemUse")
        _oGrid.Hidden = False
        _oGrid.Header.Caption = "Type"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.EditAndSelectText
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.AllowRowFiltering = DefaultableBoolean.False
        ' Edited through CbItemUse as a pick-only list. Null is refused, and an invalid entry is
        ' reverted to the previous value while the selection is kept.
        _oGrid.EditorComponent = CbItemUse
        _oGrid.Style = ColumnStyle.DropDownList
        _oGrid.Width = 100
        _oGrid.MinWidth = 100
        _oGrid.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        _oGrid.InvalidValueBehavior = InvalidValueBehavior.RevertValueAndRetainSelection
        _oGrid.SortIndicator = SortIndicator.None
        ' CADNORM
        ' -------
        _oGrid = GridBand.Columns("CadNorm")
        _oGrid.Header.Caption = "CadNorm"
        _oGrid.Header.ToolTipText = "CadNorm"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.EditAndSelectText
        _oGrid.CellMultiLine = DefaultableBoolean.False
        ' Like ModelName, hidden and kept out of the column chooser.
        _oGrid.Hidden = True
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.SortIndicator = SortIndicator.None
        _oGrid.Width = 150
        _oGrid.MinWidth = 150
        _oGrid.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
        ' AliasName
        ' ---------
        _oGrid = GridBand.Columns("AliasName")
        _oGrid.Header.Caption = "Alias CVS"
        _oGrid.Header.ToolTipText = "Nom de l'Alias converti"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.EditAndSelectText
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.Hidden = False
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.SortIndicator = SortIndicator.None
        _oGrid.Width = 150
        _oGrid.MinWidth = 150
        ' With DropDownList and the DropDownAlias value list, only aliases from that list can be
        ' entered.
        _oGrid.Style = ColumnStyle.DropDownList
        _oGrid.ValueList = DropDownAlias
        ' LayerName
        ' ---------
        _oGrid = GridBand.Columns("LayerName")
        _oGrid.Header.Caption = "Nom du calque"
        _oGrid.Header.ToolTipText = "Nom du calque converti"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.EditAndSelectText
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.Hidden = False
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.Width = 250
        _oGrid.MinWidth = 250
        ' Shares CbLayers with cLayerName. This width is only the starting value, because
        ' Grids_Resize gives LayerName whatever width the other visible columns leave free.
        _oGrid.EditorComponent = CbLayers
        ' cLayerName
        ' ----------
        _oGrid = GridBand.Columns("cLayerName")
        _oGrid.Header.Caption = "Nom du calque à convertir"
        _oGrid.Header.ToolTipText = "Nom du calque à convertir"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.EditAndSelectText
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.Hidden = False
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.Width = 250
        _oGrid.EditorComponent = CbLayers
        ' Description
        ' -----------
        _oGrid = GridBand.Columns("Description")
        _oGrid.Header.Caption = "Description"
        _oGrid.Header.ToolTipText = "Description"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.EditAndSelectText
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.Hidden = False
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.Width = 150
        ' ColorIndex
        ' ----------
        _oGrid = GridBand.Columns("ColorIndex")
        _oGrid.Header.Caption = "Couleur"
        _oGrid.Header.ToolTipText = "Couleur du calque de l'Alias"
        _oGrid.CellActivation = Activation.AllowEdit
        ' CellSelect makes a click select the colour cell instead of placing a text caret in it.
        _oGrid.CellClickAction = CellClickAction.CellSelect
        _oGrid.CellMultiLine = DefaultableBoolean.False
        ' This column and the attribute columns below are hidden together when the reduced display
        ' is on.
        _oGrid.Hidden = BdnDisplayReduced.Checked
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.Width = 75
        ' ACIColorList is shared by all rows, so a colour that Grids_CellListSelect adds to it
        ' becomes available in every row's list.
        _oGrid.EditorComponent = ACIColorList
        _oGrid.LockedWidth = True
        ' Freeze
        ' ------
        _oGrid = GridBand.Columns("Freeze")
        _oGrid.Header.Caption = "Geler"
        _oGrid.Header.ToolTipText = "Geler"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.Default
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.Hidden = BdnDisplayReduced.Checked
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.Width = 50
        _oGrid.EditorComponent = CheckFreeze
        _oGrid.LockedWidth = True
        ' Lock
        ' ----
        _oGrid = GridBand.Columns("Lock")
        _oGrid.Header.Caption = "Verrouillé"
        _oGrid.Header.ToolTipText = "Verrouillé"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.Default
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.Hidden = BdnDisplayReduced.Checked
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.Width = 50
        _oGrid.EditorComponent = CheckLocked
        _oGrid.LockedWidth = True
        ' LayerOn
        ' -------
        _oGrid = GridBand.Columns("LayerOn")
        _oGrid.Header.Caption = "Activé"
        _oGrid.Header.ToolTipText = "Activé"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.Default
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.Hidden = BdnDisplayReduced.Checked
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.Width = 50
        _oGrid.EditorComponent = CheckActive
        _oGrid.LockedWidth = True
        ' LineType
        ' --------
        _oGrid = GridBand.Columns("LineType")
        _oGrid.Header.Caption = "Type de ligne"
        _oGrid.Header.ToolTipText = "Type de ligne"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.Default
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.Hidden = BdnDisplayReduced.Checked
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.Width = 120
        _oGrid.EditorComponent = TypeLineEditor
        _oGrid.LockedWidth = True
        ' LineWeight
        ' ----------
        _oGrid = GridBand.Columns("LineWeight")
        _oGrid.Header.Caption = "Epaisseur de ligne"
        _oGrid.Header.ToolTipText = "Epaisseur de ligne"
        _oGrid.CellActivation = Activation.AllowEdit
        _oGrid.CellClickAction = CellClickAction.Default
        _oGrid.CellMultiLine = DefaultableBoolean.False
        _oGrid.Hidden = BdnDisplayReduced.Checked
        _oGrid.AllowRowFiltering = DefaultableBoolean.True
        _oGrid.Width = 120
        _oGrid.EditorComponent = CbLineWeight
        _oGrid.LockedWidth = True
        ' New rows start with -3 as their line weight.
        _oGrid.DefaultCellValue = -3

        ' Modified, Create, Id, Owner, DoNotDelete and DoNotModify are bookkeeping columns. They
        ' are disabled, hidden and excluded from the column chooser, so the user can neither see
        ' nor edit them, and only their default values or code fill them.
        _oGrid = GridBand.Columns("Modified")
        _oGrid.Header.Caption = "Mofifié"
        _oGrid.CellActivation = Activation.Disabled
        _oGrid.CellClickAction = CellClickAction.RowSelect
        _oGrid.Hidden = True
        _oGrid.AllowRowFiltering = DefaultableBoolean.False
        _oGrid.Width = 60
        _oGrid.LockedWidth = True
        ' Set once here; Grids_AfterRowInsert gives each new row the time it is added.
        _oGrid.DefaultCellValue = DateTime.Now
        _oGrid.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

        _oGrid = GridBand.Columns("Create")
        _oGrid.Header.Caption = "Create"
        _oGrid.CellActivation = Activation.Disabled
        _oGrid.CellClickAction = CellClickAction.RowSelect
        _oGrid.Hidden = True
        _oGrid.AllowRowFiltering = DefaultableBoolean.False
        _oGrid.Width = 60
        _oGrid.LockedWidth = True
        ' Rows added through the grid are marked "USER" as their creator.
        _oGrid.DefaultCellValue = "USER"
        _oGrid.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

        _oGrid = GridBand.Columns("Id")
        _oGrid.Header.Caption = "Id"
        _oGrid.CellActivation = Activation.Disabled
        _oGrid.CellClickAction = CellClickAction.RowSelect
        _oGrid.Hidden = True
        _oGrid.AllowRowFiltering = DefaultableBoolean.False
        _oGrid.Width = 60
        _oGrid.LockedWidth = True
        ' Set once here; Grids_AfterRowInsert gives each new row its own Id.
        _oGrid.DefaultCellValue = Guid.NewGuid.ToString.ToUpper
        _oGrid.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

        _oGrid = GridBand.Columns("Owner")
        _oGrid.Header.Caption = "Owner"
        _oGrid.CellActivation = Activation.Disabled
        _oGrid.CellClickAction = CellClickAction.RowSelect
        _oGrid.Hidden = True
        _oGrid.AllowRowFiltering = DefaultableBoolean.False
        _oGrid.Width = 60
        _oGrid.LockedWidth = True
        _oGrid.DefaultCellValue = String.Empty
        _oGrid.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

        _oGrid = GridBand.Columns("DoNotDelete")
        _oGrid.Header.Caption = "DoNotDelete"
        _oGrid.CellActivation = Activation.Disabled
        _oGrid.CellClickAction = CellClickAction.RowSelect
        _oGrid.Hidden = True
        _oGrid.AllowRowFiltering = DefaultableBoolean.False
        _oGrid.Width = 60
        _oGrid.LockedWidth = True
        ' New rows may be deleted and modified unless code sets these flags.
        _oGrid.DefaultCellValue = False
        _oGrid.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

        _oGrid = GridBand.Columns("DoNotModify")
        _oGrid.Header.Caption = "DoNotModify"
        _oGrid.CellActivation = Activation.Disabled
        _oGrid.CellClickAction = CellClickAction.RowSelect
        _oGrid.Hidden = True
        _oGrid.AllowRowFiltering = DefaultableBoolean.False
        _oGrid.Width = 60
        _oGrid.LockedWidth = True
        _oGrid.DefaultCellValue = False
        _oGrid.ExcludeFromColumnChooser = ExcludeFromColumnChooser.True

        ' Applies to the whole band. Deleting is allowed, columns can be neither moved nor
        ' swapped, and resizing one column is synchronised across rows.
        With GridBand.Override
            ' AllowDelete
            ' ------------
            .AllowDelete = DefaultableBoolean.True
            ' AllowAddNew
            ' ---------------
            .AllowAddNew = AllowAddNew.Default
            ' AllowColMoving:	   NotAllowed
            ' ---------------
            .AllowColMoving = AllowColMoving.NotAllowed
            ' AllowColSizing
            ' ---------------
            .AllowColSizing = AllowColSizing.Synchronized
            ' AllowColSwaping:	   NotAllowed
            ' -----------------
            .AllowColSwapping = AllowColSwapping.NotAllowed
            ' RowSizing
            ' ----------
            .RowSizing = RowSizing.AutoFree
            ' Rows grow in height to fit their content, but only up to 5 lines.
            .RowSizingAutoMaxLines = 5

            ' RowSelectors:     Yes
            ' --------------
            .RowSelectors = DefaultableBoolean.True
            ' RowSelectorsStyle
            ' ------------------
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            ' RowSizing
            ' ----------
            .RowSizing = RowSizing.AutoFree
            ' RowSelectorHeaderStyle
            ' ------------------------
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
            ' TemplateAddRowAppearance
            ' ------------------------------
            .TemplateAddRowPromptAppearance.ForeColor = System.Drawing.Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
            ' AddRowAppearance
            ' ------------------------------------------
            .AddRowAppearance.BackColor = System.Drawing.Color.LightYellow
            .AddRowAppearance.ForeColor = System.Drawing.Color.Blue
            ' Both values are -1, so no extra spacing is placed before or after the template
            ' add-row.
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            ' SpecialRowSeparator
            ' ----------------
            .SpecialRowSeparator = SpecialRowSeparator.SummaryRow
            ' SpecialRowSeparatorAppearance
            ' ---------------------------------------
            .SpecialRowSeparatorAppearance.BackColor = System.Drawing.Color.Maroon

            ' SelectedRowAppearance
            ' ------------------------------------------
            .SelectedRowAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
            .SelectedRowAppearance.ForeColor = System.Drawing.Color.White

            ' RowAlternateAppearance
            ' Forecolor:            Black
            '----------------------------------
            .RowAlternateAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            .RowAlternateAppearance.ForeColor = System.Drawing.Color.Black

            ' AllowFilterRow
            ' ----------------------------------
            .AllowRowFiltering = DefaultableBoolean.True
            ' Filtering is done through a filter row. The operator is hidden and fixed to
            ' StartsWith, and the rows are refiltered on every change of a filter cell, so typing
            ' "Ca" keeps only rows whose value in that column starts with "Ca".
            .FilterUIType = FilterUIType.FilterRow
            .FilterOperandStyle = FilterOperandStyle.Edit
            .FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = FilterOperatorLocation.Hidden
            .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = FilterOperatorDefaultValue.StartsWith
            ' The filter row shows no prompt text.
            .FilterRowPrompt = ""
            ' FilterRowAppearance
            ' BackColor:    LightYellow
            ' ----------------------------------
            .FilterRowAppearance.BackColor = System.Drawing.Color.LightYellow
        End With
    End Sub
    ''' <summary>
    ''' Runs once a row's edits are committed, including commits forced by Row.Update in
    ''' Grids_AfterCellListCloseUp. It marks the data as changed and refreshes the grid colours
    ''' through ListGridsColor.
    ''' </summary>
    Private Sub Grids_AfterRowUpdate(ByVal sender As Object, _
                                     ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) _
                                     Handles GridLayers.AfterRowUpdate
        Dim _oGridSender As UltraGrid

        _oGridSender = CType(sender, UltraGrid)
        DataChanged = True
        Call ListGridsColor()
    End Sub
    ''' <summary>
    ''' Each new row gets its own creation time and its own Id.
    ''' </summary>
    Private Sub Grids_AfterRowInsert(ByVal sender As Object, _
                                     ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) _
                                     Handles GridLayers.AfterRowInsert
        ' Without these two assignments, every row added in one session would share the single
        ' timestamp and Id fixed when the band was set up.
        e.Row.Cells("Modified").Value = DateTime.Now
        e.Row.Cells("Id").Value = Guid.NewGuid.ToString.ToUpper
    End Sub
    ''' <summary>
    ''' Validates a cell value before it is stored, and setting e.Cancel keeps the old value. Filter
    ''' row cells are skipped, so filter text is never checked against these rules.
    ''' </summary>
    Private Sub Grids_BeforeCellUpdate(ByVal sender As Object, _
                                       ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) _
                                       Handles GridLayers.BeforeCellUpdate
        Dim _oGridSender As UltraGrid
        Dim _oActiveRow As UltraGridRow
        Dim _szEntryError As String
        Dim _iValue As Integer

        _oGridSender = CType(sender, UltraGrid)
        _oActiveRow = _oGridSender.ActiveRow

        If e.Cell.IsFilterRowCell Then
            Exit Sub
        End If

        Select Case e.Cell.Column.Key
            Case "ColorIndex"
                ' A null colour and a colour of 0 are refused silently. Any other value outside 1
                ' to 255 is refused with a message, so 300 shows the error and 12 is accepted.
                If e.NewValue Is DBNull.Value Then
                    e.Cancel = True
                    Exit Sub
                End If
                _iValue = CInt(e.NewValue)
                If _iValue = 0 Then
                    e.Cancel = True
                    Exit Sub
                End If
                If _iValue < 1 OrElse _iValue > 255 Then
                    _szEntryError = "Cette valeur doit être comprise entre 1 et 255 !."
                    MessageBox.Show(_szEntryError, "ACI Color Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If
            ' CeColorIndex accepts 0 to 256. The value 257 is refused silently, and anything else
            ' out of range is refused with a message, so -1 shows the error and 256 passes.
            Case "CeColorIndex"
                _iValue = CInt(e.NewValue)
                If _iValue = 257 Then
                    e.Cancel = True
                    Exit Sub
                End If
                If _iValue < 0 OrElse _iValue > 256 Then
                    _szEntryError = "Cette valeur doit être comprise entre 0 et 256 !."
                    MessageBox.Show(_szEntryError, "ACI Color Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If
            Case "cLayerName"
                ' An empty layer name, whether null or an empty string, is refused with a message
                ' and the previous value is kept.
                If e.NewValue Is DBNull.Value Then
                    e.Cancel = True
                    _szEntryError = "Cette valeur ne doit pas être Vide !."
                    MessageBox.Show(_szEntryError, "Nom du Calque", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    If CStr(e.NewValue) = "" Then
                        _szEntryError = "Cette valeur ne doit pas être Vide !."
                        MessageBox.Show(_szEntryError, "Nom du Calque", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
        End Select

    End Sub
    ''' <summary>
    ''' When the list item chosen reads "Autres", the colour picker from GetCFAciColor is opened. A
    ''' result below 1 leaves the cell as it was.
    ''' </summary>
    Private Sub Grids_CellListSelect(ByVal sender As Object, _
                                     ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) _
                                     Handles GridLayers.CellListSelect
        Dim _oGridSender As UltraGrid
        Dim _iAciColor As Integer

        _oGridSender = CType(sender, UltraGrid)

        If e.Cell.Text = "Autres" Then
            _iAciColor = GetCFAciColor(False, False)
            If _iAciColor < 1 Then
                Exit Sub
            End If

            ' Grid events are switched off while the colour is added to the list and written into
            ' the cell. As a result, writing the value raises no grid event,
            ' Grids_BeforeCellUpdate included, and events are switched back on right after.
            _oGridSender.EventManager.AllEventsEnabled = False

            ' The picked colour is added to the list with its number as text and a colour swatch
            ' as image, so it can be shown and chosen again.
            ACIColorList.Items.Add(_iAciColor, _iAciColor.ToString).Appearance.Image = GetColorBitmap(_iAciColor)
            e.Cell.Value = _iAciColor

            _oGridSender.EventManager.AllEventsEnabled = True
        End If
    End Sub
    ''' <summary>
    ''' Replaces the grid's own delete prompt with a French yes/no question that shows how many rows
    ''' are selected. With 3 rows selected it asks about "3 élément(s)", and answering No cancels
    ''' the deletion.
    ''' </summary>
    Private Sub Grids_BeforeRowsDeleted(ByVal sender As Object, _
                                        ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) _
                                        Handles GridLayers.BeforeRowsDeleted
        Dim _oGridSender As UltraGrid
        Dim szMsg As String
        Dim szMsgtitre As String

        _oGridSender = CType(sender, UltraGrid)

        e.DisplayPromptMsg = False
        'Voulez-vous vraiment supprimer les ? .
        szMsg = "Voulez-vous vraiment supprimer "
        szMsgtitre = "Suppression"
        If MessageBox.Show(szMsg & _oGridSender.Selected.Rows.Count.ToString & " élément(s) de la liste ?.",
                           szMsgtitre,
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question,
                           MessageBoxDefaultButton.Button1) = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' After rows are removed, the data is marked as changed and the grid colours are refreshed, in
    ''' the same way as after a row update.
    ''' </summary>
    Private Sub Grids_AfterRowsDeleted(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles GridLayers.AfterRowsDeleted
        Dim _oGridSender As UltraGrid

        _oGridSender = CType(sender, UltraGrid)
        DataChanged = True
        Call ListGridsColor()
    End Sub
    ''' <summary>
    ''' The delete button is enabled only while at least one row is selected. The status bar shows
    ''' how many rows are selected, for example "2 élément(s) sélectionné(s)…" for two rows.
    ''' </summary>
    Private Sub Grids_AfterSelectChange(ByVal sender As Object, _
                                        ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) _
                                        Handles GridLayers.AfterSelectChange
        Dim _oGridSender As UltraGrid
        Dim _RowSelected As UltraGridRow

        _oGridSender = CType(sender, UltraGrid)
        _RowSelected = _oGridSender.ActiveRow
        BdnDeleteItem.Enabled = (_oGridSender.Selected.Rows.Count > 0)
        StatusBar.Panels("Status").Text = _oGridSender.Selected.Rows.Count.ToString & " élément(s) sélectionné(s) dans la liste..."
    End Sub
    ''' <summary>
    ''' Gives LayerName the grid width not used by the other visible columns. The check on the
    ''' column count skips resizes that happen before the band has any columns.
    ''' </summary>
    Private Sub Grids_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles GridLayers.Resize
        Dim _oGridSender As UltraGrid
        Dim oGridCol1 As UltraGridColumn
        Dim oEnumGridcol As ColumnEnumerator
        Dim wGridWidth As Integer
        Dim wColumsWidth As Integer
        Dim iWidth As Integer

        _oGridSender = CType(sender, UltraGrid)
        If _oGridSender.DisplayLayout.Bands(0).Columns.Count > 0 Then

            wGridWidth = GridLayers.Width

            oEnumGridcol = _oGridSender.DisplayLayout.Bands(0).Columns.GetEnumerator
            While oEnumGridcol.MoveNext
                oGridCol1 = CType((oEnumGridcol.Current), UltraGridColumn)

                ' LayerName is left out of the sum because its width is the one being computed.
                ' Hidden columns take no space, so they are left out as well.
                If oGridCol1.Hidden = False And _
                    oGridCol1.Key <> "LayerName" Then
                    wColumsWidth += oGridCol1.Width
                End If
            End While

            ' Correction agrandissement/rétrécissement de la grille.
            ' -----------------------------------------------------
            If HasVertScrollBar(GridLayers) Then
                iWidth = wGridWidth - wColumsWidth - 39
            Else
                iWidth = wGridWidth - wColumsWidth - 23
            End If

            ' we must sized LayerName
            ' -----------------------
            If iWidth > 75 Then _
            _oGridSender.DisplayLayout.Bands(0).Columns("LayerName").Width = iWidth

        End If
    End Sub
    ''' <summary>
    ''' Runs when a cell's drop-down list closes, and commits the row at once instead of waiting for
    ''' the user to leave it. That commit raises Grids_AfterRowUpdate.
    ''' </summary>
    Private Sub Grids_AfterCellListCloseUp(ByVal sender As Object, _
                                           ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) _
                                           Handles GridLayers.AfterCellListCloseUp
        Dim _oGridSender As UltraGrid
        Dim _oLayerItem As LayerItem

        _oGridSender = CType(sender, UltraGrid)

        Select Case e.Cell.Column.Key
            Case "LayerName"
                If m_LayerColl.Count > 0 Then
                    ' The chosen layer is looked up by the cell text in m_LayerColl. If it is
                    ' found and its name differs from the cell's original value, its colour, line
                    ' type and line weight are copied into the row. Because of Option Compare
                    ' Text, a choice that differs from the old name only in case copies nothing.
                    _oLayerItem = m_LayerColl.Key(e.Cell.Text)
                    If _oLayerItem IsNot Nothing Then
                        If _oLayerItem.LayerName <> (e.Cell.OriginalValue.ToString) Then
                            e.Cell.Row.Cells("ColorIndex").Value = _oLayerItem.ColorIndex
                            e.Cell.Row.Cells("LineType").Value = _oLayerItem.LineType
                            e.Cell.Row.Cells("LineWeight").Value = _oLayerItem.LineWeight
                        End If
                    End If
                End If
                e.Cell.Row.Update()
            ' These two columns are committed as soon as a value is picked, without copying any
            ' other cells.
            Case "ItemUse", "AliasName"
                e.Cell.Row.Update()
        End Select

    End Sub
    Private Sub Grids_AfterEnterEditMode(ByVal sender As Object, _
                                         ByVal e As System.EventArgs) _
                                         Handles GridLayers.AfterEnterEditMode

        Dim _oGridSender As UltraGrid
        Dim _CellSender As Infragistics.Win.UltraWinGrid.UltraGridCell

        ' Clears any key recorded before this edit, so an Escape pressed earlier is not taken for
        ' a cancel when this edit ends.
        LastKeyPressed = Keys.None
        _oGridSender = CType(sender, UltraGrid)
        _CellSender = _oGridSender.ActiveCell
        ' For AliasName, the cell's value at the start of the edit is kept in its Tag.
        If _CellSender.Column.Key = "AliasName" Then _CellSender.Tag = _CellSender.Value
    End Sub
    ''' <summary>
    ''' Keeps an empty cLayerName data cell in edit mode, while filter row cells are excluded by
    ''' IsDataCell. If Escape was the last key pressed, the pending edit on BdsModelToListLayers is
    ''' cancelled without a message. Otherwise a warning is shown. Leaving the cell is cancelled in
    ''' both cases.
    ''' </summary>
    Private Sub Grids_BeforeExitEditMode(ByVal sender As Object,
                                         ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) _
                                         Handles GridLayers.BeforeExitEditMode
        Dim _oGridSender As UltraGrid
        Dim szMsg As String
        Dim szTitle As String

        _oGridSender = CType(sender, UltraGrid)
        If _oGridSender.ActiveCell.Column.Key = "cLayerName" Then
            If _oGridSender.ActiveCell.IsDataCell Then
                If _oGridSender.ActiveCell.Text = String.Empty Then
                    e.Cancel = True

                    If LastKeyPressed = Keys.Escape Then
                        BdsModelToListLayers.CancelEdit()
                        LastKeyPressed = Keys.None
                        Exit Sub
                    End If

                    szMsg = "Cette valeur ne peut pas être Vide !."
                    szTitle = "Nom du calque à convertir"
                    MessageBox.Show(szMsg, szTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Records the last key for Grids_BeforeExitEditMode, which treats Escape differently from
    ''' other ways of leaving a cell.
    ''' </summary>
    Private Sub Grids_KeyDown(sender As Object, e As KeyEventArgs) Handles GridLayers.KeyDown
        LastKeyPressed = e.KeyCode
    End Sub
End Class
