' Drives the form's group-to-alias grids, alias color combos and layer-name find/replace, for two
' parallel data sets: Dwg (Ds_DwgCadNorm) and Db (Ds_DbCadNorm). The Db and Dwg grid events share
' handlers, which tell the grids apart by the sender. KeyDown stores the last key in
' LastKeyPressed, and BeforeExitEditMode reads it to tell an Escape abandon from a normal exit.
' AddSelGroupe copies selected aliases into CadNorm_Groupe_Alias and raises DataDwgChanged or
' DataDbChanged. The List*Color methods rebuild the four color combos from fixed entries plus the
' distinct indexes in CadNorm_Alias. Option Compare Text makes VB string operators such as = and
' Select Case ignore case, but not String methods like StartsWith or Replace.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports RenteNor.CsGlobal
Imports RenteNor.CsGridParam
Imports RenteNor.CsActivity
Imports MelviBex
Imports MelviBex.CsSql
Imports MelviBex.CsText
Imports CalriBexInfragisticsShared
Imports MelviBex.CsGxModule
Imports TelreNex

Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

#Region "Fields & Class Object"

#End Region

#Region "GridsProperties"

    ''' <summary>
    ''' Runs when a cell enters edit mode. It clears LastKeyPressed so that a key pressed before
    ''' this edit cannot pass as the Escape checked on exit. It also stores the cell's text in
    ''' m_CellOriginalValue.
    ''' </summary>
    Private Sub GridGroupeToAlias_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDbGroupeToAlias.AfterEnterEditMode, GridDwgGroupeToAlias.AfterEnterEditMode
        LastKeyPressed = Keys.None
        Dim aGrid As UltraGrid = DirectCast(sender, UltraGrid)
        m_CellOriginalValue = aGrid.ActiveCell.Text
    End Sub

    ''' <summary>
    ''' Stops the user leaving an AliasName cell empty. Setting e.Cancel keeps the cell in edit
    ''' mode, whether the edit is then abandoned through the binding source or a warning is shown.
    ''' </summary>
    Private Sub GridGroupeToAlias_BeforeExitEditMode(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles GridDbGroupeToAlias.BeforeExitEditMode, GridDwgGroupeToAlias.BeforeExitEditMode
        Dim aGrid As UltraGrid = DirectCast(sender, UltraGrid)

        ' A forced exit cannot be cancelled, so validation is skipped entirely.
        If Not e.ForceExit Then
            ' Under Option Compare Text this key comparison ignores case.
            If aGrid.ActiveCell.Column.Key = "AliasName" Then
                ' Only data cells are validated, so cells that are not data cells may stay empty.
                If aGrid.ActiveCell.IsDataCell Then
                    If aGrid.ActiveCell.Text = String.Empty Then
                        e.Cancel = True
                        ' Escape as the last key means the user is abandoning the edit. The
                        ' pending edit on the sending grid's binding source (BdsDbGroupeToAlias
                        ' or BdsDwgGroupeToAlias) is cancelled instead of showing the warning,
                        ' and the key is reset so the next exit is judged afresh.
                        If LastKeyPressed = Keys.Escape Then
                            If aGrid Is GridDbGroupeToAlias Then
                                BdsDbGroupeToAlias.CancelEdit()
                            Else
                                BdsDwgGroupeToAlias.CancelEdit()
                            End If
                            LastKeyPressed = Keys.None
                        Else
                            MessageBox.Show("Cette valeur ne peut pas être Vide !.", "Nom de l'Alias", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        Return
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by both grids. The edit-exit handler reads LastKeyPressed, so this handler must run
    ''' before the exit for Escape to be recognised.
    ''' </summary>
    Private Sub GridGroupeToAlias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridDbGroupeToAlias.KeyDown, GridDwgGroupeToAlias.KeyDown
        LastKeyPressed = e.KeyCode
    End Sub

    ''' <summary>
    ''' Adds the AliasName of every selected row in the source grid to the group-to-alias table of
    ''' the matching data set. It skips pairs that already exist, then switches to the group tab,
    ''' flags the data as changed and reports the count. The grid is recognised by its Name; any
    ''' other name adds nothing and still shows the "no alias added" message.
    ''' </summary>
    Private Sub AddSelGroupe(ByVal Grid As UltraGrid, ByVal GroupeName As String)
        Dim RowCount As Integer
        Dim AliasName As String = String.Empty
        Dim DtGroupe_Alias As DsAcCadNorm.CadNorm_Groupe_AliasDataTable
        Dim CurrString As String = String.Empty
        Dim DwgRow As DsAcCadNorm.CadNorm_Groupe_AliasRow
        Dim DbRow As DsAcCadNorm.CadNorm_Groupe_AliasRow

        Try
            If Grid.Selected.Rows.Count > 0 Then
                CurrString = Grid.Name
                Select Case CurrString
                    Case "GridDwgAlias"
                        ' Dwg source: the group comes from the GroupeName argument.
                        For Each SearchRow As UltraGridRow In Grid.Selected.Rows
                            AliasName = SearchRow.Cells("AliasName").Text
                            DtGroupe_Alias = Ds_DwgCadNorm.CadNorm_Groupe_Alias

                            ' Contains with an object array searches by primary key, so the
                            ' table's key must be (GroupeName, AliasName) in that order. Without a
                            ' primary key it throws, and the Catch below reports it. The same
                            ' alias selected twice is added once, because the second lookup finds
                            ' the first row.
                            If Not DtGroupe_Alias.Rows.Contains(New Object() {GroupeName, AliasName}) Then
                                DwgRow = DtGroupe_Alias.NewRow
                                DwgRow.GroupeName = GroupeName
                                DwgRow.AliasName = AliasName
                                DtGroupe_Alias.Rows.Add(DwgRow)
                                RowCount += 1
                            End If
                            DtGroupe_Alias = Nothing
                        Next
                        TabDwg.Tabs("DwgGroupe").Selected = True
                        ' The changed flag is raised only if at least one row was really added.
                        If RowCount > 0 Then DataDwgChanged = True

                    Case "GridDbAlias"
                        ' Db source: the GroupeName argument is replaced by the current text of
                        ' LstDbGroupe, and that value is also used in the message.
                        GroupeName = LstDbGroupe.Text
                        For Each SearchRow As UltraGridRow In Grid.Selected.Rows
                            AliasName = SearchRow.Cells("AliasName").Text
                            DtGroupe_Alias = Ds_DbCadNorm.CadNorm_Groupe_Alias

                            If Not DtGroupe_Alias.Rows.Contains(New Object() {GroupeName, AliasName}) Then
                                DbRow = DtGroupe_Alias.NewRow
                                DbRow.GroupeName = GroupeName
                                DbRow.AliasName = AliasName
                                DtGroupe_Alias.Rows.Add(DbRow)
                                RowCount += 1
                            End If
                            DtGroupe_Alias = Nothing
                        Next
                        TabDb.Tabs("DbGroupe").Selected = True
                        If RowCount > 0 Then DataDbChanged = True
                End Select
                ' Lets pending UI messages, such as the tab switch, run before the modal message
                ' box appears.
                Application.DoEvents()

                ' The wording depends on the count. For example, selecting 3 aliases of which 1
                ' already exists adds 2, and the plural message "2 Alias ont été ajoutés" is
                ' shown.
                If RowCount = 0 Then MessageBox.Show("Aucun Alias a été ajouté au groupe " + GroupeName, "Ajout d'Alias au groupe", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If RowCount = 1 Then MessageBox.Show(RowCount.ToString + " Alias a été ajouté au groupe " + GroupeName, "Ajout d'Alias au groupe", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If RowCount > 1 Then MessageBox.Show(RowCount.ToString + " Alias ont été ajoutés au groupe " + GroupeName, "Ajout d'Alias au groupe", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'ajout d'alias dans le groupe en cours !.", "AddSelGroupe", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the alias drop-down read-only. Its filter row is re-evaluated on every keystroke, and
    ''' the hidden operator means typed text filters with the default StartsWith. The shared
    ''' appearance from CsApparence is applied after these overrides.
    ''' </summary>
    Private Sub DropDownAlias_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles DropDownAlias.InitializeLayout
        With e.Layout.Override
            .AllowDelete = DefaultableBoolean.False
            .AllowAddNew = AllowAddNew.No
            .AllowColMoving = AllowColMoving.NotAllowed
            .AllowColSizing = AllowColSizing.Synchronized
            .AllowColSwapping = AllowColSwapping.NotAllowed
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
            .SelectedRowAppearance.BackColor = Color.FromArgb(0, 192, 0)
            .SelectedRowAppearance.ForeColor = Color.White
            .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)
            .RowAlternateAppearance.ForeColor = Color.Black

            .AllowRowFiltering = DefaultableBoolean.True
            .FilterUIType = FilterUIType.FilterRow
            .FilterOperandStyle = FilterOperandStyle.Combo
            .FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
            ' With the operator column hidden the user cannot change the operator, so
            ' FilterOperatorDefaultValue decides how the filter matches.
            .FilterOperatorLocation = FilterOperatorLocation.Hidden
            .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = FilterOperatorDefaultValue.StartsWith
            .FilterRowPrompt = String.Empty
            .FilterRowAppearance.BackColor = Color.LightYellow
        End With
        CsApparence.SetGridAppearance(e.Layout, 0, False)
    End Sub

    ''' <summary>
    ''' Shows a color swatch in each row's ColorIndex cell. It expects a value convertible to
    ''' Integer in every row.
    ''' </summary>
    Private Sub DropDownAlias_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles DropDownAlias.InitializeRow
        e.Row.Cells("ColorIndex").Appearance.Image = CsAcColor.GetColorBitmap(CType(e.Row.Cells("ColorIndex").Value, Integer))
    End Sub

    ''' <summary>
    ''' Opens the ACI color dialog, which is created on first use and then reused, with the
    ''' ByLayer/ByBlock buttons enabled as asked. It returns the chosen ACIColor on OK; any other
    ''' dialog result returns 0.
    ''' </summary>
    Private Function GetCFAciColor(ByVal ByLayerEnabled As Boolean, ByVal ByBlockEnabled As Boolean) As Integer
        Dim IntColor As Integer = 0
        If ObjCFACIColor Is Nothing Then ObjCFACIColor = New CFAciColor

        With ObjCFACIColor
            .BtnByBlock.Enabled = ByBlockEnabled
            .BtnByLayer.Enabled = ByLayerEnabled
            .ShowDialog(Me)

            ' After ShowDialog, the result is read from the dialog form's DialogResult property.
            Select Case .DialogResult
                Case DialogResult.OK
                    IntColor = .ACIColor
            End Select
        End With
        Return IntColor
    End Function

    ''' <summary>
    ''' Scans only ACIDwgColorList for an item whose DataValue equals the index. If nothing matches,
    ''' or the scan throws, the Function's default False is returned.
    ''' </summary>
    Private Function ExistColor(ByVal IntColorIndex As Integer) As Boolean
        Try
            For Cnt As Integer = 0 To (ACIDwgColorList.Items.Count - 1)
                If CType(ACIDwgColorList.Items(Cnt).DataValue, Integer) = IntColorIndex Then
                    Return True
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds all four color combos from the current data sets. Each list is built on its own, so
    ''' the order of these calls does not matter.
    ''' </summary>
    Private Sub ListGridsColor()
        ListDwgColor()
        ListDwgCeColor()
        ListDbColor()
        ListDbCeColor()
    End Sub

    ''' <summary>
    ''' Gives the French name for indexes 1 to 7, matching the combo captions. Any other index,
    ''' including 0 and values above 7, comes back as its number, so 3 gives "Vert" and 42 gives
    ''' "42".
    ''' </summary>
    Private Function GetStringColorIndex(ByVal ColorIndex As Integer) As String
        Dim ColorString As String = ColorIndex.ToString
        Select Case ColorIndex
            Case 0
                ColorString = ColorIndex.ToString
            Case 1
                ColorString = "Rouge"
            Case 2
                ColorString = "Jaune"
            Case 3
                ColorString = "Vert"
            Case 4
                ColorString = "Cyan"
            Case 5
                ColorString = "Bleu"
            Case 6
                ColorString = "Magenta"
            Case 7
                ColorString = "Blanc"
        End Select
        Return ColorString
    End Function

    ''' <summary>
    ''' Builds ACIDwgColorList in this order: fixed entries 1 to 7, then each distinct ColorIndex
    ''' above 7 found in CadNorm_Alias in ascending order, then 0 "Autres" last.
    ''' </summary>
    Private Sub ListDwgColor()
        'ComboEditor Initialize
        'ValueList
        Dim ColorIndex As Integer
        Dim oCE_ColorList As UltraComboEditor
        Dim DtTrigrammeBc As DataTable

        Try
            oCE_ColorList = Me.ACIDwgColorList
            With oCE_ColorList
                .Items.Clear()

                .Items.Add(1, "Rouge")
                .Items.Add(2, "Jaune")
                .Items.Add(3, "Vert")
                .Items.Add(4, "Cyan")
                .Items.Add(5, "Bleu")
                .Items.Add(6, "Magenta")
                .Items.Add(7, "Blanc")

                If Ds_DwgCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                    Dim DV As New DataView(Ds_DwgCadNorm.CadNorm_Alias)
                    ' ToTable(True, ...) keeps distinct values only, and sorting the view before
                    ' ToTable fixes their order. For example, values 1, 12, 3, 12, 250 give 1, 3,
                    ' 12, 250, of which 12 and 250 are added.
                    Dim DvDistinct As DataView = DV.ToTable(True, "ColorIndex").DefaultView
                    DvDistinct.Sort = "ColorIndex"
                    DtTrigrammeBc = DvDistinct.ToTable

                    For Each oRow As DataRow In DtTrigrammeBc.Rows

                        ' A DBNull ColorIndex cannot convert to Integer here. The Catch then shows
                        ' the error, and the list ends without the trailing "Autres" item.
                        ColorIndex = oRow.Item("ColorIndex")
                        If ColorIndex > 7 Then

                            Dim Item As New ValueListItem(ColorIndex, ColorIndex.ToString)
                            If Not .Items.Contains(Item) Then
                                .Items.Add(Item)
                            End If
                        End If

                    Next
                End If
                ' 0 is the value of the "Autres" entry, which later gets the ImageList1 picture
                ' instead of a color bitmap.
                .Items.Add(0, "Autres")
            End With

        Catch ex As System.Exception
            MessageBox.Show("List Color Error : " + vbCrLf + ex.Message, "ListColor")
        End Try

        'Image Assign
        For i As Integer = 0 To (ACIDwgColorList.Items.Count - 1)
            ColorIndex = ACIDwgColorList.Items(i).DataValue
            If ColorIndex = 0 Then
                ACIDwgColorList.Items(i).Appearance.Image = Me.ImageList1.Images(0)
            Else
                Try
                    ACIDwgColorList.Items(i).Appearance.Image = CsAcColor.GetColorBitmap(ColorIndex)
                Catch ex As Exception
                    ACIDwgColorList.Items(i).Appearance.Image = CsAcColor.GetColorBitmap(ColorIndex)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds CeDwgColorList in this order: 256 DUCALQUE and 0 DUBLOC, then 1 to 7, then distinct
    ''' CeColorIndex values from 8 to 254 in ascending order, then 257 "Autres".
    ''' </summary>
    Private Sub ListDwgCeColor()
        Dim ColorIndex As Integer
        Dim oCE_ColorList As UltraComboEditor
        Dim DtTrigrammeBc As DataTable
        Dim DbRow As DataRow

        Try
            oCE_ColorList = Me.CeDwgColorList
            With oCE_ColorList
                .Items.Clear()

                .Items.Add(256, "DUCALQUE")
                .Items.Add(0, "DUBLOC")
                .Items.Add(1, "Rouge")
                .Items.Add(2, "Jaune")
                .Items.Add(3, "Vert")
                .Items.Add(4, "Cyan")
                .Items.Add(5, "Bleu")
                .Items.Add(6, "Magenta")
                .Items.Add(7, "Blanc")

                If Ds_DwgCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                    Dim DV As New DataView(Ds_DwgCadNorm.CadNorm_Alias)
                    Dim DvDistinct As DataView = DV.ToTable(True, "CeColorIndex").DefaultView
                    DvDistinct.Sort = "CeColorIndex"
                    DtTrigrammeBc = DvDistinct.ToTable

                    For Each DbRow In DtTrigrammeBc.Rows
                        ' A null CeColorIndex is treated as 256, DUCALQUE, which already has a
                        ' fixed entry.
                        If DbRow("CeColorIndex") Is System.DBNull.Value Then
                            ColorIndex = 256
                        Else
                            ColorIndex = DbRow("CeColorIndex")
                        End If

                        ' Only values 8 to 254 are appended. For example, null, 5, 30 and 255 give
                        ' 256, 5, 30 and 255, and only 30 is added.
                        If ColorIndex > 7 And ColorIndex < 255 Then

                            Dim Item As New ValueListItem(ColorIndex, ColorIndex.ToString)
                            If Not .Items.Contains(Item) Then
                                .Items.Add(Item)
                            End If
                        End If

                    Next
                End If
                ' 257 lies outside the appended range, so it uniquely marks the "Autres" entry.
                .Items.Add(257, "Autres")
            End With

        Catch ex As System.Exception
            MessageBox.Show("List Color Error : " + vbCrLf + ex.Message, "ListColor")
        End Try

        'Image Assign
        For i As Integer = 0 To (CeDwgColorList.Items.Count - 1)
            ColorIndex = CeDwgColorList.Items(i).DataValue
            Select Case ColorIndex
                ' DUCALQUE and DUBLOC get no image, "Autres" gets the ImageList1 picture and real
                ' colors get a bitmap.
                Case 0, 256
                    CeDwgColorList.Items(i).Appearance.Image = Nothing
                Case 257
                    CeDwgColorList.Items(i).Appearance.Image = Me.ImageList1.Images(0)
                Case Else
                    Try
                        CeDwgColorList.Items(i).Appearance.Image = CsAcColor.GetColorBitmap(ColorIndex)
                    Catch ex As Exception
                        CeDwgColorList.Items(i).Appearance.Image = CsAcColor.GetColorBitmap(ColorIndex)
                    End Try
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Builds ACIDbColorList the same way as ListDwgColor, but from Ds_DbCadNorm.CadNorm_Alias.
    ''' </summary>
    Private Sub ListDbColor()
        'ComboEditor Initialize
        'ValueList
        Dim ColorIndex As Integer
        Dim oCE_ColorList As UltraComboEditor
        Dim DtTrigrammeBc As DataTable

        Try
            oCE_ColorList = Me.ACIDbColorList
            With oCE_ColorList
                .Items.Clear()

                .Items.Add(1, "Rouge")
                .Items.Add(2, "Jaune")
                .Items.Add(3, "Vert")
                .Items.Add(4, "Cyan")
                .Items.Add(5, "Bleu")
                .Items.Add(6, "Magenta")
                .Items.Add(7, "Blanc")

                If Ds_DbCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                    Dim DV As New DataView(Ds_DbCadNorm.CadNorm_Alias)
                    Dim DvDistinct As DataView = DV.ToTable(True, "ColorIndex").DefaultView
                    DvDistinct.Sort = "ColorIndex"
                    DtTrigrammeBc = DvDistinct.ToTable

                    For Each oRow As DataRow In DtTrigrammeBc.Rows

                        ColorIndex = oRow.Item("ColorIndex")
                        If ColorIndex > 7 Then

                            Dim Item As New ValueListItem(ColorIndex, ColorIndex.ToString)
                            If Not .Items.Contains(Item) Then
                                .Items.Add(Item)
                            End If
                        End If

                    Next
                End If
                .Items.Add(0, "Autres")
            End With

        Catch ex As System.Exception
            MessageBox.Show("List Color Error : " + vbCrLf + ex.Message, "ListColor")
        End Try

        'Image Assign
        For i As Integer = 0 To (ACIDbColorList.Items.Count - 1)
            ColorIndex = ACIDbColorList.Items(i).DataValue
            If ColorIndex = 0 Then
                ACIDbColorList.Items(i).Appearance.Image = Me.ImageList1.Images(0)
            Else
                Try
                    ACIDbColorList.Items(i).Appearance.Image = CsAcColor.GetColorBitmap(ColorIndex)
                Catch ex As Exception
                    ACIDbColorList.Items(i).Appearance.Image = CsAcColor.GetColorBitmap(ColorIndex)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds CeDbColorList the same way as ListDwgCeColor, but from Ds_DbCadNorm.CadNorm_Alias.
    ''' </summary>
    Private Sub ListDbCeColor()
        'ComboEditor Initialize
        'ValueList
        Dim ColorIndex As Integer
        Dim oCE_ColorList As UltraComboEditor
        Dim DtTrigrammeBc As DataTable
        Dim DbRow As DataRow

        Try
            oCE_ColorList = Me.CeDbColorList
            With oCE_ColorList
                .Items.Clear()

                .Items.Add(256, "DUCALQUE")
                .Items.Add(0, "DUBLOC")
                .Items.Add(1, "Rouge")
                .Items.Add(2, "Jaune")
                .Items.Add(3, "Vert")
                .Items.Add(4, "Cyan")
                .Items.Add(5, "Bleu")
                .Items.Add(6, "Magenta")
                .Items.Add(7, "Blanc")

                If Ds_DbCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                    Dim DV As New DataView(Ds_DbCadNorm.CadNorm_Alias)
                    Dim DvDistinct As DataView = DV.ToTable(True, "CeColorIndex").DefaultView
                    DvDistinct.Sort = "CeColorIndex"
                    DtTrigrammeBc = DvDistinct.ToTable

                    For Each DbRow In DtTrigrammeBc.Rows
                        If DbRow("CeColorIndex") Is System.DBNull.Value Then
                            ColorIndex = 256
                        Else
                            ColorIndex = DbRow("CeColorIndex")
                        End If

                        If ColorIndex > 7 And ColorIndex < 255 Then

                            Dim Item As New ValueListItem(ColorIndex, ColorIndex.ToString)
                            If Not .Items.Contains(Item) Then
                                .Items.Add(Item)
                            End If
                        End If
                    Next
                End If
                .Items.Add(257, "Autres")
            End With

        Catch ex As System.Exception
            MessageBox.Show("List Color Error : " + vbCrLf + ex.Message, "ListColor")
        End Try

        'Image Assign
        For i As Integer = 0 To (CeDbColorList.Items.Count - 1)
            ColorIndex = CeDbColorList.Items(i).DataValue
            Select Case ColorIndex
                Case 0, 256
                    CeDbColorList.Items(i).Appearance.Image = Nothing
                Case 257
                    CeDbColorList.Items(i).Appearance.Image = Me.ImageList1.Images(0)
                Case Else
                    Try
                        CeDbColorList.Items(i).Appearance.Image = CsAcColor.GetColorBitmap(ColorIndex)
                    Catch ex As Exception
                        CeDbColorList.Items(i).Appearance.Image = CsAcColor.GetColorBitmap(ColorIndex)
                    End Try
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Shows the shared find/replace dialog for GridDwgAlias. It returns the number of LayerName
    ''' cells written, or 0 if the dialog is not confirmed with OK or both texts are empty.
    ''' </summary>
    Private Function FindReplaceDwgLayers(ByVal FindText As String) As Integer
        With ObjFindReplace
            ' An empty argument leaves the FindText kept by the reused dialog from its last use.
            If FindText <> String.Empty Then .FindText = FindText
            .OptionText = "Seulement les Alias sélectionnés"
            .ShowDialog()
            If .DialogResult = DialogResult.OK Then
                If .FindText <> String.Empty Or .ReplaceText <> String.Empty Then
                    ' UpdateDwgDatas runs once, before any cell is changed.
                    UpdateDwgDatas()
                    If .SelectedRows Then
                        For Each Row As UltraGridRow In GridDwgAlias.Selected.Rows
                            ' The function's own name collects the per-row results, starting at 0.
                            FindReplaceDwgLayers += FindReplaceLayers(Row, .FindText, .ReplaceText, .Options)
                        Next
                    Else
                        For Each Row As UltraGridRow In GridDwgAlias.Rows
                            FindReplaceDwgLayers += FindReplaceLayers(Row, .FindText, .ReplaceText, .Options)
                        Next
                    End If

                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Db counterpart of FindReplaceDwgLayers: it works on GridDbAlias and calls UpdateDbDatas
    ''' first.
    ''' </summary>
    Private Function FindReplaceDbLayers(ByVal FindText As String) As Integer
        With ObjFindReplace
            If FindText <> String.Empty Then .FindText = FindText
            .OptionText = "Seulement les Alias sélectionnés"
            .ShowDialog()
            If .DialogResult = DialogResult.OK Then
                If .FindText <> String.Empty Or .ReplaceText <> String.Empty Then
                    UpdateDbDatas()
                    If .SelectedRows Then
                        For Each Row As UltraGridRow In GridDbAlias.Selected.Rows
                            FindReplaceDbLayers += FindReplaceLayers(Row, .FindText, .ReplaceText, .Options)
                        Next
                    Else
                        For Each Row As UltraGridRow In GridDbAlias.Rows
                            FindReplaceDbLayers += FindReplaceLayers(Row, .FindText, .ReplaceText, .Options)
                        Next
                    End If
                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Rewrites one row's LayerName according to the search mode and returns 1 if it wrote a new
    ''' name, otherwise 0. Rows hidden by the filter are skipped. StartsWith, EndsWith and Replace
    ''' are String methods, so Option Compare Text does not make them ignore case.
    ''' </summary>
    Private Function FindReplaceLayers(ByVal cRow As UltraGridRow, ByVal FindText As String, ByVal ReplaceText As String, ByVal ReplaceOption As Integer) As Integer
        If Not cRow.IsFilteredOut Then
            Dim LayerName As String = cRow.Cells("LayerName").Text
            Dim NewLayerName As String = String.Empty
            Select Case ReplaceOption
                ' Prefix mode: "ABC_MUR" with find "ABC" and replace "XY" gives "XY_MUR". An empty
                ' FindText matches every name, so replace "X_" gives "X_" followed by the whole
                ' name.
                Case CFCadNormReplace.SearchOptions.cFirstChar
                    If LayerName.StartsWith(FindText) Then
                        If ReplaceText = String.Empty Then
                            NewLayerName = ReplaceText & LayerName.Substring(FindText.Length)
                        Else
                            NewLayerName = ReplaceText & LayerName.Substring(FindText.Length)
                        End If
                    End If
                ' All mode replaces every occurrence. The caller accepts an empty FindText if
                ' ReplaceText is set, and then this warning appears once for each visible row.
                Case CFCadNormReplace.SearchOptions.cAll
                    If FindText <> String.Empty Then
                        NewLayerName = LayerName.Replace(FindText, ReplaceText)
                    Else
                        MessageBox.Show("Le champ Rechercher ne peut pas être vide !.", "Rechercher/Remplacer", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                ' Suffix mode: "MUR_01" with find "_01" and empty replace gives "MUR".
                Case CFCadNormReplace.SearchOptions.cLastChar
                    If LayerName.EndsWith(FindText) Then
                        If ReplaceText = String.Empty Then
                            NewLayerName = LayerName.Substring(0, LayerName.Length - FindText.Length) & ReplaceText
                        Else
                            NewLayerName = LayerName.Substring(0, LayerName.Length - FindText.Length) & ReplaceText
                        End If
                    End If
            End Select

            ' A result that is empty is neither written nor counted, for example when the find
            ' text equals the whole name and the replace text is empty. In All mode Replace
            ' returns the name even when FindText is absent, so every visible row with a non-empty
            ' find text is written and counted.
            If NewLayerName <> String.Empty Then
                cRow.Cells("LayerName").Value = NewLayerName
                FindReplaceLayers += 1
            End If
        End If
    End Function

    ''' <summary>
    ''' Prepares the menu through InitCtxGrid only when it opens over an UltraGrid; over any other
    ''' control it opens unchanged.
    ''' </summary>
    Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuGrid.Opening
        Dim ctxMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)
        If TypeOf ctxMenu.SourceControl Is UltraGrid Then
            Dim Grid As UltraGrid = CType(ctxMenu.SourceControl, UltraGrid)
            InitCtxGrid(ctxMenu, Grid)
        End If
    End Sub

#End Region

End Class
