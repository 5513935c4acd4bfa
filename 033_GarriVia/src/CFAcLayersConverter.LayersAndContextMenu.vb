' Configures the alias drop-down grid and manages the rows of the CadNorm_LyConvert table that
' belong to the model named in CbModel. Layers held in m_LayerColl are imported as new rows, keyed
' by model name and layer name, so that importing again never duplicates a row. MapLayers and
' FindReplaceLayers both commit or save pending edits before they change LayerName values, so
' those changes can be undone. A grid context menu enables its items when it opens, based on how
' many rows the grid has and how many are selected. Its click handler finds the grid and applies
' selection changes or bulk colour, line type and line weight changes to the selected rows. Option
' Compare Text makes the = and <> string tests here case-insensitive, but the String methods used
' in find/replace still compare case-sensitively.
Option Compare Text

Imports MelviBex
Imports System.ComponentModel

Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

#Region "Function and events for grids"
    Private Sub DropDownAlias_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles DropDownAlias.InitializeLayout

        ' Only band 0 is set up. Each Columns("key") lookup needs that key to exist in the bound
        ' data, or an exception is thrown.
        Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand = e.Layout.Bands(0)

        Dim column As Infragistics.Win.UltraWinGrid.UltraGridColumn = band.Columns("AliasName")
        column.Header.Caption = "Alias CVS"
        column.Header.ToolTipText = "Nom de l'Alias"
        column.Hidden = False
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
        column.Width = 150

        ' LayerName is edited through CbLayers, with an edit button that appears only while the
        ' mouse is over the cell.
        column = band.Columns("LayerName")
        column.Header.Caption = "Nom du calque"
        column.Header.ToolTipText = "Nom du calque correspondant à l'Alias"
        column.Hidden = False
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 200
        column.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        column.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.OnMouseEnter
        column.EditorComponent = CbLayers

        ' Hidden columns that are not excluded from the column chooser can still be shown by the
        ' user through the chooser button set on the row selector header below.
        column = band.Columns("cLayerName")
        column.Header.Caption = "Convertir calque"
        column.Header.ToolTipText = "Nom du calque à convertir"
        column.Hidden = True

        column = band.Columns("CadNorm")
        column.Header.Caption = "CadNorm"
        column.Header.ToolTipText = "Nom du calque CadNorm SIA"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 150

        column = band.Columns("Description")
        column.Header.Caption = "Description"
        column.Header.ToolTipText = "Description"
        column.Hidden = False
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 150

        column = band.Columns("Categorie")
        column.Header.Caption = "Catégorie CVS"
        column.Header.ToolTipText = "Nom de la Catégorie CVS"
        column.Hidden = False
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 75

        column = band.Columns("ColorIndex")
        column.Header.Caption = "Couleur"
        column.Header.ToolTipText = "Couleur du calque de l'Alias"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 75
        column.LockedWidth = True

        column = band.Columns("CeColorIndex")
        column.Header.Caption = "Couleur courante"
        column.Header.ToolTipText = "Couleur courante du dessin"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 100
        column.LockedWidth = True

        column = band.Columns("Freeze")
        column.Header.Caption = "Geler"
        column.Header.ToolTipText = "Geler"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 50
        column.LockedWidth = True

        column = band.Columns("Lock")
        column.Header.Caption = "Verrouillé"
        column.Header.ToolTipText = "Verrouillé"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 50
        ' Lock cells use CheckLocked as their editor, so they are shown with that control rather
        ' than as plain text.
        column.EditorComponent = CheckLocked
        column.LockedWidth = True

        column = band.Columns("LayerOn")
        column.Header.Caption = "Activé"
        column.Header.ToolTipText = "Activé"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 50
        column.LockedWidth = True

        column = band.Columns("LineType")
        column.Header.Caption = "Type de ligne"
        column.Header.ToolTipText = "Type de ligne"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 120
        column.LockedWidth = True

        column = band.Columns("LineWeight")
        column.Header.Caption = "Epaisseur de ligne"
        column.Header.ToolTipText = "Epaisseur de ligne"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        column.Width = 120
        column.EditorComponent = CbLineWeight
        ' -3 is the same value the line weight dialog starts from in the context menu, so new rows
        ' and the bulk change begin at one value.
        column.DefaultCellValue = -3

        ' Internal bookkeeping columns from here down are excluded from the column chooser, so the
        ' user cannot unhide them.
        column = band.Columns("Modified")
        column.Header.Caption = "Mofifié"
        column.Hidden = True
        column.Width = 60
        column.LockedWidth = True
        column.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True

        column = band.Columns("Create")
        column.Header.Caption = "Create"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        column.Width = 60
        column.LockedWidth = True
        column.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True

        column = band.Columns("Id")
        column.Header.Caption = "Id"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        column.Width = 60
        column.LockedWidth = True
        column.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True

        column = band.Columns("Owner")
        column.Header.Caption = "Owner"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        column.Width = 60
        column.LockedWidth = True
        column.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True

        column = band.Columns("DoNotDelete")
        column.Header.Caption = "DoNotDelete"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        column.Width = 60
        column.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True

        column = band.Columns("DoNotModify")
        column.Header.Caption = "DoNotModify"
        column.Hidden = True
        column.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        column.Width = 60
        column.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True

        ' Users can filter rows and resize columns and rows, but cannot add rows, delete rows,
        ' move columns or swap columns.
        With e.Layout.Override
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            .AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
            .AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
            .AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
            .SelectedRowAppearance.BackColor = Drawing.Color.FromArgb(0, 192, 0)
            .SelectedRowAppearance.ForeColor = Drawing.Color.White
            .RowAlternateAppearance.BackColor = Drawing.Color.FromArgb(224, 224, 224)
            .RowAlternateAppearance.ForeColor = Drawing.Color.Black
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            ' Typed filter text matches rows whose cell starts with it. The operator picker is
            ' hidden, so StartsWith cannot be changed, and the filter runs again on every cell
            ' value change.
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
            .FilterRowPrompt = ConfigGridFilters.FilterDropDownPrompt
            .FilterRowAppearance.BackColor = Color.LightYellow
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .DefaultColWidth = 200
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow

        End With

    End Sub

#End Region


    ''' <summary>
    ''' Affiche le formulaire de choix des couleurs d'un AutoCAD_Color
    ''' </summary>
    ''' <param name="ByLayerEnabled"></param>
    ''' <param name="ByBlockEnabled"></param>
    ''' <returns>valeur de couleur de l'ACI</returns>
    Private Function GetCFAciColor(ByVal ByLayerEnabled As Boolean, ByVal ByBlockEnabled As Boolean) As Integer
        ' Stays 0 unless the dialog closes with OK, and callers take 0 to mean that no colour was
        ' chosen.
        Dim RetCouleur As Integer = 0
        ' The dialog is created once and reused, so whatever it last held carries over between
        ' calls.
        If ObjCFACIColor Is Nothing Then
            ObjCFACIColor = New CFAciColor
        End If

        With ObjCFACIColor
            ' Callers choose whether the ByBlock and ByLayer choices are offered. The bulk colour
            ' change in the context menu disables both.
            .BtnByBlock.Enabled = ByBlockEnabled
            .BtnByLayer.Enabled = ByLayerEnabled
            .ShowDialog(Me)
            Select Case .DialogResult
                Case Windows.Forms.DialogResult.OK
                    RetCouleur = .ACIColor
            End Select
        End With

        Return RetCouleur
    End Function

    ''' <summary>
    ''' Vérifie l'existence d'une Alias dans la collection
    ''' </summary>
    ''' <param name="ModelName">Nom de la collection de calque à controler</param>
    ''' <param name="LayerName">Nom du calque à controler</param>
    ''' <returns>True ou False</returns>
    Public Function ExistLayer(ByVal ModelName As String, ByVal LayerName As String) As Boolean
        ' The function returns False, its default, when the table is missing or empty and when any
        ' exception is swallowed.
        Try
            If Ds_AcLyConvert.CadNorm_LyConvert IsNot Nothing AndAlso Ds_AcLyConvert.CadNorm_LyConvert.Rows.Count > 0 Then
                ' The key values must follow the column order of the table's primary key: model
                ' name first, then layer name.
                Dim cPKeys(1) As Object
                cPKeys(0) = ModelName
                cPKeys(1) = LayerName

                ' Rows.Contains(Object()) uses the table's primary key, so it needs a primary key
                ' with two columns.
                Return Ds_AcLyConvert.CadNorm_LyConvert.Rows.Contains(cPKeys)
            End If
        Catch ex As Exception
        End Try

    End Function

    Private Sub MapLayers()
        ' Pending grid cell edits are pushed to the binding source, and the source's edit is then
        ' ended. Without this, the Select below would not see rows the user has just typed into.
        Me.GridLayers.UpdateData()
        Me.BdsModelToListLayers.EndEdit()

        Dim rowsLy() As TelreNex.DsAcLyConvert.CadNorm_LyConvertRow
        ' Single quotes are doubled so the filter expression stays valid. For example, a model
        ' named O'Brien becomes ModelName='O''Brien'.
        rowsLy = DirectCast(Me.Ds_AcLyConvert.CadNorm_LyConvert.Select("ModelName='" & Replace(Me.CbModel.Text, "'", "''") & "'"), TelreNex.DsAcLyConvert.CadNorm_LyConvertRow())

        If rowsLy.Length > 0 Then
            ' The data set is saved before LayerName is overwritten, and the cancel button is
            ' enabled so this mapping can be rolled back.
            SaveDataSet()
            Me.BdnCancelUpdateItem.Enabled = True
            For Each rowLy As TelreNex.DsAcLyConvert.CadNorm_LyConvertRow In rowsLy
                ' Each row's LayerName is set to the name it was imported under, cLayerName.
                rowLy.LayerName = rowLy.cLayerName
            Next
        End If

    End Sub

    Private Sub ImportLayers()
        Try
            ' Nothing happens when no layer collection is loaded or it is empty.
            If m_LayerColl IsNot Nothing AndAlso m_LayerColl.Count > 0 Then

                Me.GridLayers.UpdateData()
                Me.BdsModelToListLayers.EndEdit()


                For Each _Layer As LayerItem In m_LayerColl
                    ' With Option Compare Text, these name tests ignore case, so "ashade" is
                    ' skipped too.
                    Dim ExcludeLayer0 = _Layer.LayerName = "0" And CkInclude_0.Checked = False

                    ' on exclu le calque "ASHADE" , ajouter par AutoCAD sur les vue alignée et on exclu "0" 
                    If _Layer.LayerName <> "ASHADE" And Not ExcludeLayer0 Then

                        ' Layers already present for this model are left as they are. Their
                        ' properties are not refreshed from the drawing.
                        If Not Me.ExistLayer(Me.CbModel.Text, _Layer.LayerName) Then
                            Dim LyRow As TelreNex.DsAcLyConvert.CadNorm_LyConvertRow = DirectCast(Me.Ds_AcLyConvert.CadNorm_LyConvert.NewRow, TelreNex.DsAcLyConvert.CadNorm_LyConvertRow)
                            LyRow.ModelName = Me.CbModel.Text
                            LyRow.cLayerName = _Layer.LayerName
                            LyRow.ColorIndex = _Layer.ColorIndex
                            LyRow.LayerOn = _Layer.LayerOn
                            LyRow.Lock = _Layer.Lock
                            LyRow.Freeze = _Layer.Freeze
                            ' A line weight outside the Short range throws here. That lands in the
                            ' Catch, and the rows added before it stay in the table.
                            LyRow.LineWeight = CShort(_Layer.LineWeight)
                            LyRow.LineType = _Layer.LineType
                            LyRow.ItemUse = clType.LayerName


                            Me.Ds_AcLyConvert.CadNorm_LyConvert.Rows.Add(LyRow)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'importation de Calques !.",
                            "ImportLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


    Private Sub ClearLayers(ByVal ModelName As String)
        Try
            Dim rowsLy() As TelreNex.DsAcLyConvert.CadNorm_LyConvertRow
            ' The model name is escaped the same way as in MapLayers.
            rowsLy = DirectCast(Me.Ds_AcLyConvert.CadNorm_LyConvert.Select("ModelName='" & Replace(ModelName, "'", "''") & "'"), TelreNex.DsAcLyConvert.CadNorm_LyConvertRow())
            If rowsLy.Length > 0 Then
                For Each rowLy As TelreNex.DsAcLyConvert.CadNorm_LyConvertRow In rowsLy
                    ' Delete marks rows already held by the data source as Deleted until changes
                    ' are accepted, and removes newly added rows at once. The array from Select
                    ' stays valid while rows are deleted.
                    rowLy.Delete()
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de la suppression de Calques !.",
                            "ClearLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub


    ''' <summary>
    ''' Shows the find/replace dialog, then applies it row by row through the overload below, adding
    ''' up that overload's 0 or 1 results into a count of changed rows.
    ''' </summary>
    Private Function FindReplaceLayers(ByVal FindText As String) As Integer
        Dim NumReplace As Integer

        With ObjFindReplace
            ' An empty argument keeps whatever find text the reused dialog already holds.
            If FindText <> String.Empty Then .FindText = FindText
            .OptionText = "Seulement les Calques sélectionnés"
            .ShowDialog()
            ' Closing with OK while both boxes are empty does nothing, and nothing is saved.
            If .DialogResult = Windows.Forms.DialogResult.OK AndAlso _
                (.FindText <> String.Empty Or .ReplaceText <> String.Empty) Then
                ' Saved before any cell changes, so the replace can be cancelled in the same way
                ' as MapLayers.
                SaveDataSet()
                ' With SelectedRows set, only selected rows that are not filtered out change.
                ' Otherwise every visible top-level row is searched. Replacing anywhere needs a
                ' search text, which is asked for once.
                If .Options = RenteNor.CFCadNormReplace.SearchOptions.cAll AndAlso .FindText = String.Empty Then
                    MessageBox.Show("Le champ Rechercher ne peut pas être vide !.",
                                    "Rechercher/Remplacer", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ElseIf .SelectedRows Then
                    For Each _Row As Infragistics.Win.UltraWinGrid.UltraGridRow In Me.GridLayers.Selected.Rows
                        NumReplace += FindReplaceLayers(_Row, .FindText, .ReplaceText, .Options)
                    Next
                Else
                    For Each _Row As Infragistics.Win.UltraWinGrid.UltraGridRow In Me.GridLayers.Rows
                        NumReplace += FindReplaceLayers(_Row, .FindText, .ReplaceText, .Options)
                    Next

                End If
            End If

        End With


        ' Returns 0 when the dialog is cancelled or when no row changed.
        Return NumReplace
    End Function

    Private Function FindReplaceLayers(ByVal cRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal FindText As String, ByVal ReplaceText As String, ByVal ReplaceOption As Integer) As Integer

        ' Filtered-out rows are skipped and return 0, which is the function's default result.
        If cRow.IsFilteredOut = False Then
            ' The search works on the displayed text of LayerName, not on its underlying value.
            Dim TxtCell As String = cRow.Cells("LayerName").Text
            Dim NewTxt As String = String.Empty

            Select Case ReplaceOption
                Case RenteNor.CFCadNormReplace.SearchOptions.cFirstChar
                    ' Prefix mode. For example, find "A-" and replace "X-" turn "A-WALL" into
                    ' "X-WALL". An empty find text matches every name, so ReplaceText is simply
                    ' added in front.
                    If TxtCell.StartsWith(FindText) Then
                        If ReplaceText = String.Empty Then
                            NewTxt = ReplaceText & TxtCell.Substring(FindText.Length)
                        Else
                            NewTxt = ReplaceText & TxtCell.Substring(FindText.Length)
                        End If
                    End If
                Case RenteNor.CFCadNormReplace.SearchOptions.cAll
                    If FindText <> String.Empty Then
                        ' String.Replace changes every occurrence and is case-sensitive. When
                        ' there is no match, the unchanged text comes back and still counts as a
                        ' change below.
                        NewTxt = TxtCell.Replace(FindText, ReplaceText)
                    End If
                Case RenteNor.CFCadNormReplace.SearchOptions.cLastChar
                    ' Suffix mode. For example, find "-OLD" and replace "" turn "WALL-OLD" into
                    ' "WALL".
                    If TxtCell.EndsWith(FindText) Then
                        If ReplaceText = String.Empty Then
                            NewTxt = TxtCell.Substring(0, TxtCell.Length - FindText.Length) & ReplaceText
                        Else
                            NewTxt = TxtCell.Substring(0, TxtCell.Length - FindText.Length) & ReplaceText
                        End If
                    End If
            End Select

            ' A result that is empty is never written. So removing the whole name, or not matching
            ' in prefix or suffix mode, leaves the cell as it is and returns 0.
            If NewTxt <> String.Empty Then
                cRow.Cells("LayerName").Value = NewTxt.Trim
                Return 1
            End If

        End If
    End Function

#Region "Context menu"

    ''' <summary>
    ''' Item states are set up only when the menu opens over a grid itself. From other controls, the
    ''' items keep their previous state.
    ''' </summary>
    Private Sub ContextMenuStrip_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuGrid.Opening
        Dim CtxMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)
        If TypeOf CtxMenu.SourceControl Is Infragistics.Win.UltraWinGrid.UltraGrid Then
            Dim Objgrid As Infragistics.Win.UltraWinGrid.UltraGrid
            Objgrid = CType(CtxMenu.SourceControl, Infragistics.Win.UltraWinGrid.UltraGrid)
            InitCtxGrid(CtxMenu, Objgrid)
        End If
    End Sub

    ''' <summary>
    ''' Every item is made visible. Commands that need rows are enabled only when the grid has rows,
    ''' and the bulk property changes only when rows are selected.
    ''' </summary>
    Private Sub InitCtxGrid(ByVal CtxMenu As ContextMenuStrip, ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid)

        Dim CtxItem As ToolStripItem

        CtxItem = CtxMenu.Items("CtxActualise")
        CtxItem.Text = "Actualise"
        CtxItem.Visible = True
        CtxItem.Enabled = True

        CtxItem = CtxMenu.Items("CtxNew")
        CtxItem.Text = "Nouveau"
        CtxItem.Visible = True
        CtxItem.Enabled = True

        CtxItem = CtxMenu.Items("CtxDel")
        CtxItem.Text = "Supprimer"
        CtxItem.Enabled = Grid.Rows.Count > 0
        CtxItem.Visible = True

        CtxItem = CtxMenu.Items("CtxSelNone")
        CtxItem.Text = "Aucune Sélection"
        CtxItem.Visible = True
        CtxItem.Enabled = Grid.Rows.Count > 0

        CtxItem = CtxMenu.Items("CtxSelAll")
        CtxItem.Text = "Sélectionner Tout"
        CtxItem.Visible = True
        CtxItem.Enabled = Grid.Rows.Count > 0

        CtxItem = CtxMenu.Items("CtxSelInverse")
        CtxItem.Text = "Sélection Inverse"
        CtxItem.Visible = True
        CtxItem.Enabled = Grid.Rows.Count > 0

        CtxItem = CtxMenu.Items("CtxChangeColor")
        CtxItem.Text = "Change la couleur"
        CtxItem.Visible = True
        CtxItem.Enabled = Grid.Selected.Rows.Count > 0

        CtxItem = CtxMenu.Items("CtxChangeLineType")
        CtxItem.Text = "Change Type de ligne"
        CtxItem.Visible = True
        CtxItem.Enabled = Grid.Selected.Rows.Count > 0

        CtxItem = CtxMenu.Items("CtxChangeLineWeigth")
        CtxItem.Text = "Change l'épaisseur de ligne"
        CtxItem.Visible = True
        CtxItem.Enabled = Grid.Selected.Rows.Count > 0

    End Sub

    Private Sub ContextMenuStrip_Click(sender As Object, e As EventArgs) Handles CtxActualise.Click, CtxDel.Click,
                CtxNew.Click, CtxSelAll.Click, CtxSelInverse.Click, CtxSelNone.Click, CtxFindReplace.Click,
                CtxChangeColor.Click, CtxChangeLineType.Click, CtxChangeLineWeigth.Click

        Dim CtxItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim CtxMenu As ContextMenuStrip = CType(CtxItem.Owner, ContextMenuStrip)

        ' The source may be the grid, or a control whose parent is the grid, such as an editor
        ' hosted in a cell. Either way, the grid is resolved below.
        If TypeOf CtxMenu.SourceControl Is Infragistics.Win.UltraWinGrid.UltraGrid Or (CtxMenu.SourceControl.Parent IsNot Nothing AndAlso TypeOf CtxMenu.SourceControl.Parent Is Infragistics.Win.UltraWinGrid.UltraGrid) Then

            Dim ObjGrid As Infragistics.Win.UltraWinGrid.UltraGrid = Nothing
            If TypeOf CtxMenu.SourceControl Is Infragistics.Win.UltraWinGrid.UltraGrid Then _
                    ObjGrid = CType(CtxMenu.SourceControl, Infragistics.Win.UltraWinGrid.UltraGrid)

            If (CtxMenu.SourceControl.Parent IsNot Nothing AndAlso TypeOf CtxMenu.SourceControl.Parent Is Infragistics.Win.UltraWinGrid.UltraGrid) Then _
                    ObjGrid = CType(CtxMenu.SourceControl.Parent, Infragistics.Win.UltraWinGrid.UltraGrid)

            Select Case CtxItem.Name
                Case "CtxSelNone"
                    ObjGrid.Selected.Rows.Clear()

                Case "CtxSelAll"
                    ' Rows.All returns an Object array, which is cast to rows so that AddRange can
                    ' take it.
                    ObjGrid.Selected.Rows.AddRange(DirectCast(ObjGrid.Rows.All, Infragistics.Win.UltraWinGrid.UltraGridRow()))

                Case "CtxSelInverse"
                    ' Disable the Events for the perfomance 
                    ObjGrid.EventManager.AllEventsEnabled = False

                    For Each _Row As Infragistics.Win.UltraWinGrid.UltraGridRow In ObjGrid.Rows
                        ' Filtered-out rows keep their selection state, so inverting affects only
                        ' visible rows.
                        If _Row.IsFilteredOut = False Then
                            _Row.Selected = Not _Row.Selected
                        End If
                    Next
                    ' Events are turned back on once the loop ends.
                    ObjGrid.EventManager.AllEventsEnabled = True

                Case "CtxChangeColor"
                    If ObjGrid.Selected.Rows.Count > 0 Then
                        ' ByLayer and ByBlock are disabled here, so only a concrete colour can be
                        ' chosen.
                        Dim Aci_Color As Integer = GetCFAciColor(False, False)
                        ' A cancelled dialog returns 0, so this test leaves the rows unchanged.
                        ' The grid is still refreshed.
                        If Aci_Color >= 1 Then
                            ' Grid events stay off while the cells are written, so no cell-change
                            ' handling runs for each row.
                            ObjGrid.EventManager.AllEventsEnabled = False
                            For Each _Row As Infragistics.Win.UltraWinGrid.UltraGridRow In ObjGrid.Selected.Rows
                                _Row.Cells("ColorIndex").Value = Aci_Color
                            Next
                            ObjGrid.EventManager.AllEventsEnabled = True
                        End If

                        RefreshGridLayers(False)
                    End If

                Case "CtxChangeLineType"


                    ' Only allowed while FormAcadShowMode is True. The line type name is read back
                    ' from m_LineTypeName after the event has been raised.
                    If ObjGrid.Selected.Rows.Count > 0 AndAlso FormAcadShowMode = True Then
                        RaiseEvent BtnTypeLine(Me, m_LineTypeName)
                        ' An empty name leaves the rows unchanged.
                        If m_LineTypeName <> String.Empty Then
                            ObjGrid.EventManager.AllEventsEnabled = False
                            For Each _Row As Infragistics.Win.UltraWinGrid.UltraGridRow In ObjGrid.Selected.Rows
                                _Row.Cells("LineType").Value = m_LineTypeName
                            Next
                            ObjGrid.EventManager.AllEventsEnabled = True
                        End If
                        RefreshGridLayers(False)
                    End If

                Case "CtxChangeLineWeigth"
                    If ObjGrid.Selected.Rows.Count > 0 Then
                        Dim objLineWeightDlg As New CFLineWeightDlg()
                        ' The dialog starts at -3, the LineWeight column's default, and lw keeps
                        ' -3 unless the dialog closes with OK.
                        Dim lw As Integer = -3
                        With objLineWeightDlg
                            .LineWeigth = lw
                            .ShowDialog()
                            If .DialogResult = DialogResult.OK Then lw = .LineWeigth
                        End With

                        ' Only an OK result writes the chosen weight into the selected rows.
                        If objLineWeightDlg.DialogResult = DialogResult.OK Then
                            ObjGrid.EventManager.AllEventsEnabled = False
                            For Each _Row As Infragistics.Win.UltraWinGrid.UltraGridRow In ObjGrid.Selected.Rows
                                _Row.Cells("LineWeight").Value = lw
                            Next
                            ObjGrid.EventManager.AllEventsEnabled = True
                        End If
                        ' The dialog is created for each use and disposed of here, unlike the
                        ' reused colour and find/replace dialogs.
                        objLineWeightDlg.Dispose()
                        RefreshGridLayers(False)
                    End If


                Case "CtxDel"
                    ' Deletion always works on GridLayers, whatever grid the menu was opened from.
                    If GridLayers.Selected.Rows.Count > 0 Then
                        GridLayers.DeleteSelectedRows()
                    Else
                        Dim Msg As String = "Aucun Calque sélectionné dans la liste !."
                        Dim Cpt As String = "Suppression de Calque"
                        MessageBox.Show(Msg, Cpt, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If


            End Select
        End If

    End Sub


#End Region

End Class
