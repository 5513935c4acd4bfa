' Drives the right-click menus of the four alias grids on this form. One shared setup routine sets
' item captions, visibility and enablement for the grid the menu belongs to, and one shared click
' handler receives every item's click. The click handler first finds which grid opened the menu
' and applies the three selection commands itself. It then routes the item, by the grid's control
' name, to one of four per-grid routines, which edit rows through the grid or its binding source
' and refresh the views. Groups are filled from a combo box in the add-to-group submenu or from a
' newly created group, two buttons delete group links directly, and the last two handlers relay
' data-server loading messages and progress to the status bar.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Runtime.InteropServices

Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar


Imports MelviBex
Imports RenteNor.RenteNorGlobal

Partial Public Class CFCadNorm
    Inherits Form

#Region "Delegates, events and handlers"

    '***********************************************************************************
    'Context menu 
    '***********************************************************************************

    Private Sub InitCtxGrid(ByVal CtxMenu As ContextMenuStrip, ByVal Grid As UltraGrid)
        ' The same ContextMenuStrip is reconfigured for whichever grid is passed, so every item's
        ' state is reset here rather than kept from a previous grid. States come from the grid's
        ' counts at the moment this runs. Example: a grid with 5 rows and none selected gets
        ' Delete, Duplicate and Find/Replace enabled, while Default prefixes, Add to group and
        ' Change colour stay disabled until the grid-specific block below.
        Dim CtxItem As ToolStripItem

        'Actualise
        CtxItem = CtxMenu.Items.Item("CtxActualise")
        CtxItem.Text = "Actualise"
        CtxItem.Visible = True
        CtxItem.Enabled = True
        'New
        CtxItem = CtxMenu.Items.Item("CtxNew")
        CtxItem.Text = "Nouveau"
        CtxItem.Visible = True
        CtxItem.Enabled = True
        'Delete
        CtxItem = CtxMenu.Items.Item("CtxDel")
        CtxItem.Text = "Supprimer"
        ' Deleting and duplicating are allowed as soon as the grid has any row, even with nothing
        ' selected; the handlers check the selection again before acting.
        CtxItem.Enabled = Grid.Rows.Count > 0
        CtxItem.Visible = True
        'Duplicate
        CtxItem = CtxMenu.Items.Item("CtxDuplicate")
        CtxItem.Text = "Dupliquer"
        CtxItem.Enabled = Grid.Rows.Count > 0
        CtxItem.Visible = True

        'Sélection
        'Aucune sélection
        CtxItem = CtxMenu.Items.Item("CtxSelNone")
        CtxItem.Text = "Aucune Sélection"
        CtxItem.Visible = True
        CtxItem.Enabled = True
        'Tout sélectionner
        CtxItem = CtxMenu.Items.Item("CtxSelAll")
        CtxItem.Text = "Sélectionner Tout"
        CtxItem.Visible = True
        CtxItem.Enabled = True
        'Sélection inverse
        CtxItem = CtxMenu.Items.Item("CtxSelInverse")
        CtxItem.Text = "Sélection Inverse"
        CtxItem.Visible = True
        CtxItem.Enabled = True

        'Prefixe par défaut
        CtxItem = CtxMenu.Items.Item("CtxDefPrefix")
        CtxItem.Text = "Préfixes par défaut"
        CtxItem.Visible = True
        ' These row-level commands act on the selected rows or the active row, so they need at
        ' least one selected row.
        CtxItem.Enabled = Grid.Selected.Rows.Count > 0

        'Ajouter au groupe 
        CtxItem = CtxMenu.Items.Item("CtxAddGroupe")
        CtxItem.Text = "Ajouter au groupe"
        CtxItem.Visible = True
        CtxItem.Enabled = Grid.Selected.Rows.Count > 0

        'Rechercher/Remplacer
        CtxItem = CtxMenu.Items.Item("CtxFindReplace")
        CtxItem.Text = "Rechercher/Remplacer"
        CtxItem.Visible = True
        CtxItem.Enabled = Grid.Rows.Count > 0

        'Change la couleur
        CtxItem = CtxMenu.Items.Item("CtxChangeColor")
        CtxItem.Text = "Change la couleur"
        CtxItem.Visible = True
        CtxItem.Enabled = Grid.Selected.Rows.Count > 0

        'Exporte la sélection
        CtxItem = CtxMenu.Items.Item("CtxExporteSelect")
        CtxItem.Text = "Exporte la sélection"
        ' Export is hidden by default and shown again only for the Db alias grid below.
        CtxItem.Visible = False

        ' Grid-specific overrides run after the defaults, so they win over the generic rules
        ' above. The cast to Control reads the designer name used for the match.
        Select Case DirectCast(Grid, Control).Name

            Case "GridDwgAlias", "GridDbAlias"
                CtxMenu.Items("CtxAddGroupe").Visible = True
                CtxMenu.Items("CtxSep2").Visible = True
                ' On the two alias grids Change colour is forced on, overriding the selection rule
                ' set earlier, so it is available even with no row selected.
                CtxMenu.Items("CtxChangeColor").Enabled = True

                Select Case DirectCast(Grid, Control).Name

                    Case "GridDwgAlias"
                        CtxItem = CtxMenu.Items("CtxAddGroupe")
                        CtxItem.Text = "Ajouter au groupe >>>"
                        ' On the Dwg alias grid, Add to group depends on whether the Dwg group
                        ' list has rows, replacing the selection-based rule.
                        CtxItem.Enabled = LstDwgGroupe.Rows.Count > 0

                    Case "GridDbAlias"
                        CtxMenu.Items("CtxAddGroupe").Text = "Ajouter au groupe >>>"
                        'Exporte la sélection

                        CtxItem = CtxMenu.Items("CtxExporteSelect")
                        CtxItem.Visible = True
                        CtxItem.Enabled = Grid.Rows.Count > 0

                        'Create Combo Listbox
                        Dim CbBoxGroupe As ToolStripComboBox = DirectCast(DirectCast(CtxMenu.Items("CtxAddGroupe"), ToolStripMenuItem).DropDownItems("CtxGrpAliasList"), ToolStripComboBox)
                        CbBoxGroupe.Items.Clear()

                        ' Each row of the Db group binding source adds the value of its first
                        ' column. Rows hidden by a filter on that binding source are not listed.
                        For Each FilterRowView As DataRowView In BdsDbGroupe
                            CbBoxGroupe.Items.Add(FilterRowView.Item(0))
                        Next

                        ' Preselecting the first group means the combo already has a selected item
                        ' when its dropdown closes, which the DropDownClosed handler relies on.
                        If CbBoxGroupe.Items.Count > 0 Then
                            CbBoxGroupe.SelectedIndex = 0
                        End If


                End Select

                'Grille Alias/Groupe
            Case "GridDwgGroupeToAlias", "GridDbGroupeToAlias"
                ' The group-link grids hide the add-to-group item with its separator and disable
                ' colour changes, since those rows are links rather than aliases.
                CtxMenu.Items("CtxAddGroupe").Visible = False
                CtxMenu.Items("CtxSep2").Visible = False
                CtxMenu.Items("CtxChangeColor").Enabled = False

        End Select

    End Sub

    Private Sub ContextMenuStrip_Click(sender As Object, e As EventArgs) Handles _
            CtxActualise.Click, CtxNew.Click, CtxDel.Click, CtxSelAll.Click, CtxSelNone.Click, _
            CtxSelInverse.Click, _
            CtxAddGroupe.Click, CtxDefPrefix.Click, CtxChangeColor.Click, CtxFindReplace.Click, CtxExporteSelect.Click, _
            CtxChangeLineWeigth.Click, CtxChangeLineType.Click, CtxDuplicate.Click

        '--------------------------------------------------------------------
        'Test si SourceControlGrid est un UltragridControl
        '--------------------------------------------------------------------
        Dim CtxItem = DirectCast(sender, ToolStripMenuItem)
        ' The owner is the strip that was opened, which exposes SourceControl, the control that
        ' was right-clicked.
        Dim ContextMenu = DirectCast(CtxItem.Owner, ContextMenuStrip)

        ' The menu may have been opened on the grid itself or on a control hosted inside it, such
        ' as an in-cell editor, so both the source and its parent are tested.
        If TypeOf ContextMenu.SourceControl Is UltraGrid Or TypeOf (ContextMenu.SourceControl.Parent) Is UltraGrid Then
            Dim UgrdCtl As UltraGrid = Nothing

            If TypeOf ContextMenu.SourceControl Is UltraGrid Then
                UgrdCtl = CType(ContextMenu.SourceControl, UltraGrid)
            End If

            ' This test runs second, so when both the source and its parent are grids, the parent
            ' grid is used.
            If TypeOf ContextMenu.SourceControl.Parent Is UltraGrid Then
                UgrdCtl = CType(ContextMenu.SourceControl.Parent, UltraGrid)
            End If

            Dim NameCtxtItem = CtxItem.Name

            ' The selection commands are handled here for every grid. The per-grid routines below
            ' receive them too but have no case for them, so nothing else happens.
            Select Case NameCtxtItem

                Case "CtxSelNone"
                    UgrdCtl.Selected.Rows.Clear()

                Case "CtxSelAll"
                    ' Rows.All returns the top-level rows as an object array; the cast lets them
                    ' be added to the selection in one call.
                    UgrdCtl.Selected.Rows.AddRange(CType(UgrdCtl.Rows.All, UltraGridRow()))

                Case "CtxSelInverse"
                    'Sélection Inverse
                    UgrdCtl.EventManager.AllEventsEnabled = False
                    Dim TestRow As UltraGridRow
                    For Each TestRow In UgrdCtl.Rows
                        ' Rows hidden by a filter keep their selection state, so the inversion
                        ' applies only to rows the user can see.
                        If Not TestRow.IsFilteredOut Then
                            TestRow.Selected = Not (TestRow.Selected)
                        End If
                    Next

                    UgrdCtl.EventManager.AllEventsEnabled = True
            End Select


            ' Dispatch is by control name, so a renamed grid would stop receiving its commands.
            ' The Db and Dwg grids are matched in two separate blocks, and exactly one routine
            ' runs for a known name.
            Select Case DirectCast(UgrdCtl, Control).Name
                Case "GridDbAlias"
                    CtxMenuGridDbAlias(CtxItem, UgrdCtl)

                Case "GridDbGroupeToAlias"
                    CtxMenuGridDbGroupeToAlias(CtxItem, UgrdCtl)
            End Select

            Select Case DirectCast(UgrdCtl, Control).Name
                Case "GridDwgAlias"
                    CtxMenuGridDwgAlias(CtxItem, UgrdCtl)

                Case "GridDwgGroupeToAlias"
                    CtxMenuGridDwgGroupeToAlias(CtxItem, UgrdCtl)
            End Select

        End If
    End Sub

    '***********************************************************************************
    'Menu Grille Db Alias
    '***********************************************************************************

    Private Sub CtxMenuGridDbAlias(ByVal CtxItem As ToolStripMenuItem, ByVal Grid As UltraGrid)
        '--------------------------------------------------------------------
        'Change datasource Db Alias
        '--------------------------------------------------------------------
        Dim CtxName = CtxItem.Name

        Select Case CtxName

            ' The colour lists are rebuilt before the rows are reloaded, so colour cells find
            ' their current values when the grid redraws.
            Case "CtxActualise"
                ListDbColor()
                ListDbCeColor()

                'Datasource
                Grid.Rows.Refresh(RefreshRow.ReloadData)
                Grid.Refresh()

            Case "CtxNew"
                Try
                    ' AddNew on the binding source adds a pending row that the grid shows. Any
                    ' failure, such as a rejected default value, is reported and the grid is left
                    ' unchanged.
                    BdsDbAlias.AddNew()
                Catch ex As Exception
                    MessageBox.Show("Erreur lors d'un nouvel enregistrement !." + vbCrLf + ex.Message, "Nouveau", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case "CtxDel"
                If Grid.Selected.Rows.Count > 0 Then
                    Grid.DeleteSelectedRows()
                End If

            Case "CtxDuplicate"
                If Grid.Selected.Rows.Count > 0 Then
                    ' Filters are cleared before the selected aliases are duplicated. The routine
                    ' then exits at once, skipping the rest of the case block.
                    ClearAllFilters(False)
                    DuplicateDbAlias()
                    Exit Sub
                End If


            Case "CtxDefPrefix"
                ' Default prefixes are taken from the active row, not from the selection.
                ' Unticking the group-prefix option makes the values below the ones in use.
                Dim CurrentRow As UltraGridRow = Grid.ActiveRow

                'Décoche
                CkUseDbPrefixGroupe.Checked = False

                'Récupère les préfixes
                '-----------------------------------------------------------------------------
                m_PrefixAliasTemp = GetRowPrefix(CurrentRow.Cells("AliasName").Text)
                m_PrefixCadNormTemp = GetRowPrefix(CurrentRow.Cells("CadNorm").Text)
                m_PrefixLayerTemp = GetRowPrefix(CurrentRow.Cells("LayerName").Text)
                ' The category is copied as it is, while the three names go through GetRowPrefix.
                ' These form-level temp fields hold the values the other prefix code reads back
                ' from this form.
                m_FilterCategorieTemp = CurrentRow.Cells("Categorie").Text

                'Remplit le champ de saisie
                '-----------------------------------------------------------------------------
                ChpDbDefCategorie.Text = m_FilterCategorieTemp
                ChpDbDefPrefixAlias.Text = m_PrefixAliasTemp
                ChpDbDefPrefixCadNorm.Text = m_PrefixCadNormTemp
                ChpDbDefPrefixLayer.Text = m_PrefixLayerTemp

            Case "CtxAddGroupe"
                Dim ItemRow As Integer = Grid.Selected.Rows.Count

            ' When the layer cell is being edited, its highlighted text is passed as the starting
            ' search text; otherwise the search starts empty. A positive result commits the grid
            ' edits to the data table and marks the Db data as changed.
            Case "CtxFindReplace"
                'Remplit le champ de saisie
                '-----------------------------------------------------------------------------
                If GridDbAlias.ActiveRow.Cells("LayerName").IsInEditMode Then
                    'Cellule active en mode Editmode
                    If FindReplaceDbLayers(GridDbAlias.ActiveRow.Cells("LayerName").SelText) > 0 Then
                        'Update Data datable
                        GridDbAlias.UpdateData()
                        'Active le bouton Enregistrer
                        BtnDbCancelUpdate.Enabled = True
                        DataDbChanged = True
                    End If
                Else
                    'Cellule active non en mode Editmode
                    If FindReplaceDbLayers(String.Empty) > 0 Then
                        'Update Data datable
                        GridDbAlias.UpdateData()
                        'Active le bouton Enregistrer
                        BtnDbCancelUpdate.Enabled = True
                        DataDbChanged = True
                    End If
                End If

            Case "CtxChangeColor"
                If Grid.Selected.Rows.Count > 0 Then
                    ' GetCFAciColor returns a colour index. Only values of 1 or more are applied:
                    ' a result of 3 sets ColorIndex to 3 on every selected row, while 0 or a
                    ' negative value changes nothing.
                    Dim AciColor As Integer = GetCFAciColor(False, False)
                    If AciColor >= 1 Then
                        Grid.EventManager.AllEventsEnabled = False
                        ' UpdateDbDatas runs before the cells are written and while grid events
                        ' are off, so no per-cell change handler fires during the loop.
                        UpdateDbDatas()
                        For Each TestRow As UltraGridRow In Grid.Selected.Rows
                            TestRow.Cells("ColorIndex").Value = AciColor
                        Next
                        Grid.EventManager.AllEventsEnabled = True
                        ' RefreshGridsDb is called with True here, after the colours are written,
                        ' and the cancel-update button is then enabled.
                        RefreshGridsDb(True)

                        'Active le bouton Enregistrer
                        BtnDbCancelUpdate.Enabled = True
                    End If
                End If

            Case "CtxChangeLineType"
                If Grid.Selected.Rows.Count > 0 Then
                    ' The line type can be chosen only in the form display mode; in the other mode
                    ' only a message is shown.
                    Select Case m_FormShowMode
                        Case frmShowMode.DwgMode  'Cadnorme.scr
                            MessageBox.Show("Non disponible en mode Windows", "Change de Type de ligne", MessageBoxButtons.OK)
                        Case frmShowMode.FormMode 'CalriBexWinCNorme.exe
                            'Get linetype
                            RaiseEvent BtnTypeLine(Me, m_LineTypeName)
                            ' The event handler is expected to leave the chosen name in
                            ' m_LineTypeName, which is read back here. An empty name leaves every
                            ' row unchanged, but the Db grids are still refreshed.
                            If m_LineTypeName <> String.Empty Then

                                Grid.EventManager.AllEventsEnabled = False
                                For Each TestRow As UltraGridRow In Grid.Selected.Rows
                                    TestRow.Cells("LineType").Value = m_LineTypeName
                                Next
                                Grid.EventManager.AllEventsEnabled = True
                            End If
                            RefreshGridsDb(False)
                    End Select
                End If

            Case "CtxChangeLineWeigth"
                If Grid.Selected.Rows.Count > 0 Then
                    Dim FormLineW As New CFLineWeightDlg
                    ' The dialog starts at -3. The selected rows change only when it is closed
                    ' with OK.
                    Dim LineWeigthIndex As Integer = -3
                    ' The dialog receives the starting value and is shown modally. The value is
                    ' read back only when the dialog closes with OK.
                    With FormLineW
                        'Get Form Arguments
                        .LineWeigth = LineWeigthIndex
                        'Afficher la forme de manière modale
                        .ShowDialog()
                        If .DialogResult = Windows.Forms.DialogResult.OK Then LineWeigthIndex = .LineWeigth
                    End With

                    ' On any other result no row is written, but the refresh below still runs.
                    If FormLineW.DialogResult = Windows.Forms.DialogResult.OK Then
                        Grid.EventManager.AllEventsEnabled = False
                        For Each TestRow As UltraGridRow In Grid.Selected.Rows
                            TestRow.Cells("LineWeight").Value = LineWeigthIndex
                        Next
                        Grid.EventManager.AllEventsEnabled = True
                    End If
                    RefreshGridsDb(False)
                End If

            Case "CtxExporteSelect"
                If Grid.Selected.Rows.Count > 0 Then
                    ' The export reads the grid itself, and the routine exits right after it.
                    ExporteSelectedList(Grid)
                    Exit Sub
                End If


        End Select
    End Sub

    '***********************************************************************************
    'Menu Grille Db AliasToGroupe
    '***********************************************************************************

    Private Sub CtxMenuGridDbGroupeToAlias(ByVal CtxItem As ToolStripMenuItem, ByVal Grid As UltraGrid)
        '--------------------------------------------------------------------
        'Change datasource Db Alias
        '--------------------------------------------------------------------
        Dim CtxName = CtxItem.Name

        Select Case CtxName

            Case "CtxActualise"
                'Datasource
                Grid.Rows.Refresh(RefreshRow.ReloadData)
                Grid.Refresh()

                ' EndEdit commits any pending row on the binding source. The FireInitializeRow
                ' refresh then raises InitializeRow for each row, so per-row setup runs again on
                ' the reloaded data.
                BdsDbGroupeToAlias.EndEdit()
                GridDbGroupeToAlias.Rows.Refresh(RefreshRow.FireInitializeRow)


            Case "CtxNew"
                Try
                    BdsDbGroupeToAlias.AddNew()
                Catch ex As Exception
                    MessageBox.Show("Erreur lors d'un nouvel enregistrement !." + vbCrLf + ex.Message, "Nouveau", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case "CtxDel"
                If Grid.Selected.Rows.Count > 0 Then
                    ' Rows are deleted through the grid, which removes them from the bound data
                    ' source.
                    Grid.DeleteSelectedRows()
                End If

        End Select
    End Sub

    '***********************************************************************************
    'Menu Grille Dwg Alias
    '***********************************************************************************

    Private Sub CtxMenuGridDwgAlias(ByVal CtxItem As ToolStripMenuItem, ByVal Grid As UltraGrid)
        '--------------------------------------------------------------------
        'Change datasource Dwg Alias
        '--------------------------------------------------------------------
        Dim CtxName = CtxItem.Name

        Select Case CtxName

            Case "CtxActualise"
                ListDwgColor()
                ListDwgCeColor()

                'Datasource
                Grid.Rows.Refresh(RefreshRow.ReloadData)
                Grid.Refresh()

            Case "CtxNew"
                Try
                    BdsDwgAlias.AddNew()
                Catch ex As Exception
                    MessageBox.Show("Erreur lors d'un nouvel enregistrement !." + vbCrLf + ex.Message, "Nouveau", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case "CtxDel"
                If Grid.Selected.Rows.Count > 0 Then
                    Grid.DeleteSelectedRows()
                    ' After deletion on the Dwg alias grid, EndEdit commits the change on its
                    ' binding source.
                    BdsDwgAlias.EndEdit()
                End If

            Case "CtxDefPrefix"
                ' Same prefix capture as the Db alias grid, but with no category and using the Dwg
                ' input fields.
                Dim CurrentRow As UltraGridRow = Grid.ActiveRow

                'Décoche
                '-----------------------------------------------------------------------------
                CkUseDwgPrefixGroupe.Checked = False

                'Récupère les préfixes
                '-----------------------------------------------------------------------------
                m_PrefixAliasTemp = GetRowPrefix(CurrentRow.Cells("AliasName").Text)
                m_PrefixCadNormTemp = GetRowPrefix(CurrentRow.Cells("CadNorm").Text)
                m_PrefixLayerTemp = GetRowPrefix(CurrentRow.Cells("LayerName").Text)

                'Remplit le champ de saisie
                '-----------------------------------------------------------------------------
                ChpDwgDefPrefixAlias.Text = m_PrefixAliasTemp
                ChpDwgDefPrefixCadNorm.Text = m_PrefixCadNormTemp
                ChpDwgDefPrefixLayer.Text = m_PrefixLayerTemp

            Case "CtxAddGroupe"
                Dim ItemRow As Integer = Grid.Selected.Rows.Count

            ' A positive result from the Dwg find/replace commits the grid edits and enables the
            ' Dwg cancel-update button.
            Case "CtxFindReplace"
                'Remplit le champ de saisie
                '-----------------------------------------------------------------------------
                If GridDwgAlias.ActiveRow.Cells("LayerName").IsInEditMode Then
                    'Cellule active en mode Editmode
                    If FindReplaceDwgLayers(GridDwgAlias.ActiveRow.Cells("LayerName").SelText) > 0 Then
                        'Update Data datable
                        GridDwgAlias.UpdateData()
                        'Active le bouton Enregistrer
                        BtnDwgCancelUpdate.Enabled = True
                    End If
                Else
                    'Cellule active non en mode Editmode
                    If FindReplaceDwgLayers(String.Empty) > 0 Then
                        'Update Data datable
                        GridDwgAlias.UpdateData()
                        'Active le bouton Enregistrer
                        BtnDwgCancelUpdate.Enabled = True
                    End If
                End If

            Case "CtxChangeColor"
                If Grid.Selected.Rows.Count > 0 Then
                    Dim AciColor As Integer = GetCFAciColor(False, False)
                    ' Same rule as the Db grid: only a colour index of 1 or more is applied, then
                    ' the Dwg data is updated and the Dwg grids refreshed.
                    If AciColor >= 1 Then
                        Grid.EventManager.AllEventsEnabled = False
                        UpdateDwgDatas()
                        For Each TestRow As UltraGridRow In Grid.Selected.Rows
                            TestRow.Cells("ColorIndex").Value = AciColor
                        Next
                        Grid.EventManager.AllEventsEnabled = True
                        RefreshGridsDwg(True)

                        'Active le bouton Enregistrer
                        BtnDwgCancelUpdate.Enabled = True
                    End If
                End If

            Case "CtxChangeLineType"
                If Grid.Selected.Rows.Count > 0 Then
                    Select Case m_FormShowMode
                        Case frmShowMode.DwgMode  'Cadnorme.scr
                            MessageBox.Show("Non disponible en mode Windows", "Change de Type de ligne", MessageBoxButtons.OK)
                        Case frmShowMode.FormMode 'CalriBexWinCNorme.exe
                            'Get linetype
                            RaiseEvent BtnTypeLine(Me, m_LineTypeName)
                            ' An empty line type name writes nothing. Here the refresh goes to the
                            ' Db grids.
                            If m_LineTypeName <> String.Empty Then

                                Grid.EventManager.AllEventsEnabled = False
                                For Each TestRow As UltraGridRow In Grid.Selected.Rows
                                    TestRow.Cells("LineType").Value = m_LineTypeName
                                Next
                                Grid.EventManager.AllEventsEnabled = True
                            End If
                            RefreshGridsDb(False)
                    End Select
                End If

            Case "CtxChangeLineWeigth"
                If Grid.Selected.Rows.Count > 0 Then
                    Dim FormLineW As New CFLineWeightDlg
                    Dim LineWeigthIndex As Integer = -3
                    With FormLineW
                        'Get Form Arguments
                        .LineWeigth = LineWeigthIndex
                        'Afficher la forme de manière modale
                        .ShowDialog()
                        ' The line weight is read from the dialog only when it returns OK;
                        ' otherwise the starting value stays and no row is written.
                        If .DialogResult = Windows.Forms.DialogResult.OK Then LineWeigthIndex = .LineWeigth
                    End With

                    If FormLineW.DialogResult = Windows.Forms.DialogResult.OK Then
                        Grid.EventManager.AllEventsEnabled = False
                        For Each TestRow As UltraGridRow In Grid.Selected.Rows
                            TestRow.Cells("LineWeight").Value = LineWeigthIndex
                        Next
                        Grid.EventManager.AllEventsEnabled = True
                    End If
                    RefreshGridsDb(False)
                End If

            Case "CtxExporteSelect"
                If Grid.Selected.Rows.Count > 0 Then
                    ' Unlike the Db branch, this export is not followed by an early exit, but no
                    ' statement comes after the Select, so the result is the same.
                    ExporteSelectedList(Grid)
                End If

        End Select
    End Sub

    '***********************************************************************************
    'Menu Grille Dwg Alias To Groupe
    '***********************************************************************************

    Private Sub CtxMenuGridDwgGroupeToAlias(ByVal CtxItem As ToolStripMenuItem, ByVal Grid As UltraGrid)
        '--------------------------------------------------------------------
        'Change datasource Dwg Alias
        '--------------------------------------------------------------------
        Dim CtxName = CtxItem.Name

        Select Case CtxName

            Case "CtxActualise"
                'Datasource
                Grid.Rows.Refresh(RefreshRow.ReloadData)
                Grid.Refresh()

                ' As for the Db link grid, pending edits are committed and InitializeRow fires
                ' again for every row after the reload.
                BdsDwgGroupeToAlias.EndEdit()
                GridDwgGroupeToAlias.Rows.Refresh(RefreshRow.FireInitializeRow)

            Case "CtxNew"
                Try
                    BdsDwgGroupeToAlias.AddNew()
                Catch ex As Exception
                    MessageBox.Show("Erreur lors d'un nouvel enregistrement !." + vbCrLf + ex.Message, "Nouveau", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case "CtxDel"
                If Grid.Selected.Rows.Count > 0 Then
                    Grid.DeleteSelectedRows()
                End If

        End Select
    End Sub

    '***********************************************************************************
    Private Sub BtnDwgDeleteAliasGroupe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
            BtnDwgDeleteAliasGroupe.Click

        ' This button deletes the selected group links without going through the context menu;
        ' nothing happens when no row is selected.
        If GridDwgGroupeToAlias.Selected.Rows.Count > 0 Then
            GridDwgGroupeToAlias.DeleteSelectedRows()
        End If
    End Sub

    '***********************************************************************************
    Private Sub BtnDbDeleteAliasGroupe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
            BtnDbDeleteAliasGroupe.Click

        ' Same direct delete for the Db group-link grid.
        If GridDbGroupeToAlias.Selected.Rows.Count > 0 Then
            GridDbGroupeToAlias.DeleteSelectedRows()
        End If
    End Sub

    '***********************************************************************************
    Private Sub CtxGrpAliasList_DropDownClosed(sender As Object, e As EventArgs) Handles CtxGrpAliasList.DropDownClosed
        ' The handler runs whenever the combo's dropdown closes, even without a new pick. Because
        ' the first group is preselected, closing the list on a non-empty combo still asks whether
        ' to add the selection to that group.
        If DirectCast(sender, ToolStripComboBox).SelectedItem Is Nothing Then Exit Sub
        ' The group name is the text of the chosen item. The selected Db aliases are added only
        ' after the user answers Yes.
        Dim SelectedGroupe As String = DirectCast(sender, ToolStripComboBox).SelectedItem.ToString
        If MessageBox.Show("Voulez-vous ajouter les Alias sélectionnés au groupe " + SelectedGroupe + " ?.",
                           "Ajouter les Alias sélectionnés à un groupe", MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            AddSelGroupe(GridDbAlias, SelectedGroupe)
        End If
    End Sub

    '***********************************************************************************
    Private Sub CtxAddNewGroupe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CtxAddNewGroupe.Click
        Dim SelectedGroupe As String = String.Empty

        ' A new group is offered only when the Db alias grid has rows and some are selected;
        ' otherwise the click does nothing.
        If GridDbAlias.Rows.Count > 0 Then
            If GridDbAlias.Selected.Rows.Count > 0 Then
                ' AddNewDbGroupe returns the new group's name, and an empty string stops the flow.
                ' The selected rows of the Db alias grid are always the ones added, whichever grid
                ' opened the menu.
                SelectedGroupe = AddNewDbGroupe()
                If SelectedGroupe <> String.Empty Then
                    If MessageBox.Show("Voulez-vous ajouter les Alias sélectionnés au groupe " + SelectedGroupe + " ?.",
                               "Ajouter les Alias sélectionnés à un groupe", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        AddSelGroupe(GridDbAlias, SelectedGroupe)
                    End If
                End If
            End If
        End If
    End Sub

    '***********************************************************************************
    Private Sub ObjDataServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjAcDatasServer.DataLoad
        StatusBar.Panels("Status").Text = MsgLoading
        ' DoEvents processes pending window messages so the status text repaints while a long load
        ' is still running.
        Application.DoEvents()
    End Sub

    '***********************************************************************************
    Private Sub ObjDataServer_Progress(ByVal sender As Object, ByVal e As TelreNex.DataServerProgressEventArgs) Handles ObjAcDatasServer.Progress
        Dim lb As Infragistics.Win.UltraWinStatusBar.ProgressBarInfo = StatusBar.Panels("ProgressBar").ProgressBarInfo
        ' An initialising message resets the bar to 0, sets its new range and shows the message.
        ' Later messages only move the value, which is expected to lie within that range.
        If e.InitValue Then
            lb.Value = 0
            lb.Minimum = e.Min
            lb.Maximum = e.Max
            StatusBar.Panels("Status").Text = e.Message
        Else
            lb.Value = e.Value
        End If
        lb = Nothing
        ' Refresh repaints the status bar at once, so progress stays visible during the load.
        StatusBar.Refresh()
    End Sub


#End Region

End Class
