' Saves and imports layer-conversion data as XML files and configures the grids and combos that
' show models and layer rows. SaveToFile either saves the whole Ds_AcLyConvert or copies the
' current model row and its layer rows into a new dataset before passing it to SaveXmlDataAs.
' ImportFromFile gets a path from GetXmlDataFrom, lets an import dialog build a dataset, then
' merges it into Ds_AcLyConvert. ListColor rebuilds the shared ACIColorList that the grids use,
' and the grid handlers lock or hide cells in each row according to its ItemUse value. Option
' Compare Text makes the string tests here case-insensitive, including the Select Case tests on
' column keys.
Option Compare Text
Option Strict Off
Option Explicit On

Imports TelreNex
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region


    ''' <summary>
    ''' Opens the save-options dialog prefilled with the selected model's name and description. An
    ''' OptionSave of 0 saves the entire dataset, and any other value exports only the model that
    ''' BdsModel is positioned on.
    ''' </summary>
    Private Sub SaveToFile()
        Dim IOFom As CFAcLayersConverterSave
        Dim IRowModel As DsAcLyConvert.CadNorm_LyConvert_ModelRow
        Dim IDsExport As DsAcLyConvert
        Dim TbRowModel As DsAcLyConvert.CadNorm_LyConvert_ModelRow
        Dim TbRowLayer() As DsAcLyConvert.CadNorm_LyConvertRow
        Dim TbLayerRow As DsAcLyConvert.CadNorm_LyConvertRow
        Dim TmpRowLayer As DsAcLyConvert.CadNorm_LyConvertRow

        IOFom = New CFAcLayersConverterSave
        With IOFom
            .ModelName = CbModel.Text
            .Description = CbModel.SelectedRow.Cells("Description").Text
            .OptionSave = 0
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                If .OptionSave = 0 Then
                    SaveXmlDataAs(Ds_AcLyConvert)
                Else
                    Try
                        IDsExport = New DsAcLyConvert

                        ' The exported model is the current item of BdsModel, not the CbModel
                        ' text, so the binding source must be positioned on a model row.
                        IRowModel = CType(CType(BdsModel.Current, DataRowView).Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                        TbRowModel = CType(IDsExport.CadNorm_LyConvert_Model.NewRow, DsAcLyConvert.CadNorm_LyConvert_ModelRow)

                        ' Values are copied through ItemArray because a DataRow can belong to only
                        ' one table, and adding the source row to IDsExport would throw.
                        TbRowModel.ItemArray = IRowModel.ItemArray
                        IDsExport.CadNorm_LyConvert_Model.Rows.Add(TbRowModel)

                        ' Single quotes are doubled so that a name such as A'B becomes the filter
                        ' literal 'A''B'. Only the layer rows of this model are selected.
                        TbRowLayer = CType(Ds_AcLyConvert.CadNorm_LyConvert.Select("ModelName='" & IRowModel.ModelName.Replace("'", "''") & "'"), DsAcLyConvert.CadNorm_LyConvertRow())

                        ' A model with no layer rows is still exported, with only its model row.
                        If TbRowLayer.Length > 0 Then
                            For Each TbLayerRow In TbRowLayer
                                TmpRowLayer = CType(IDsExport.CadNorm_LyConvert.NewRow, DsAcLyConvert.CadNorm_LyConvertRow)
                                TmpRowLayer.ItemArray = TbLayerRow.ItemArray
                                IDsExport.CadNorm_LyConvert.Rows.Add(TmpRowLayer)
                            Next
                        End If
                        SaveXmlDataAs(IDsExport)
                    Catch ex As Exception
                        ' Any failure while copying or saving is reported here and is not
                        ' rethrown, so SaveToFile returns normally.
                        MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des données !.", "SaveToFile", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If

        End With
        IOFom = Nothing
    End Sub

    ''' <summary>
    ''' Returns the chosen file path. It returns an empty string when the user cancels or an error
    ''' occurs, and ImportFromFile treats that as "nothing to import".
    ''' </summary>
    Private Function GetXmlDataFrom() As String
        Dim FileToOpen As String = ""

        Try
            Dim filtre As String = "Data Layers converter file (*.cly)|*.cly|All files (*.*)|*.*"
            ' The start folder comes from the PathDataSaveXmlFile value under HKEY_LOCAL_MACHINE,
            ' and an empty result falls back to My Documents.
            Dim PathFile As String = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "SSLAYERCONVERTER", "PathDataSaveXmlFile", String.Empty, False)

            If PathFile = String.Empty Then
                PathFile = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End If

            With OpenFileDialog
                .InitialDirectory = PathFile
                .Filter = filtre
                ' Clearing FileName stops a previous selection from being preselected when the
                ' form's shared OpenFileDialog is shown again.
                .FileName = String.Empty
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    FileToOpen = .FileName
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'importation des données !.", "GetXmlDataFrom", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return FileToOpen
    End Function

    ''' <summary>
    ''' Imports only when a path was chosen. The import dialog receives the file and the current
    ''' model name, and its DataSet is used only if the dialog returns OK.
    ''' </summary>
    Private Sub ImportFromFile()
        Dim IOFom As New CFAcLayersConverterImport
        Dim FileToOpen As String

        FileToOpen = GetXmlDataFrom()
        If FileToOpen <> String.Empty Then
            With IOFom
                .XmlDataFile = FileToOpen
                .ModelToImport = CbModel.Text
                .ShowDialog()
                If .DialogResult = Windows.Forms.DialogResult.OK Then
                    ' Merge runs with preserveChanges True, and AcceptChanges then marks every row
                    ' unchanged. After that, DataChanged is the only record that the import
                    ' altered the data.
                    Ds_AcLyConvert.Merge(.DataSet, True)
                    Ds_AcLyConvert.AcceptChanges()
                    DataChanged = True
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Sets up the model combo. Every column is hidden first and only ModelName and Description are
    ''' shown again, so the remaining columns stay invisible and keep their default values.
    ''' </summary>
    Private Sub CbModel_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CbModel.InitializeLayout
        Try
            With e.Layout
                .ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
                .ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
                .AutoFitStyle = AutoFitStyle.ResizeAllColumns
                .CaptionVisible = Infragistics.Win.DefaultableBoolean.True
                .ViewStyle = ViewStyle.SingleBand
                Dim ColumnEnum As ColumnEnumerator
                ColumnEnum = .Bands(0).Columns.GetEnumerator
                While ColumnEnum.MoveNext
                    ColumnEnum.Current.Hidden = True
                End While

                With .Bands(0).Columns("ModelName")
                    .Hidden = False
                    .Header.Caption = "Nom du Modèle"
                    .CellActivation = Activation.AllowEdit
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                    .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                    .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                    .Width = 200
                End With

                With .Bands(0).Columns("Description")
                    .Hidden = False
                    .Header.Caption = "Description"
                    .CellActivation = Activation.AllowEdit
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                    .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                    .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                    .Width = 200
                End With

                With .Bands(0).Columns("Modified")
                    .Header.Caption = "Mofifié"
                    .CellActivation = Activation.AllowEdit
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                    .Hidden = True
                    .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                    .Width = 60
                    .LockedWidth = True
                    ' DefaultCellValue is evaluated once here, when the layout is initialized, not
                    ' for each new row.
                    .DefaultCellValue = Now
                End With

                With .Bands(0).Columns("Create")
                    .Header.Caption = "Create"
                    .CellActivation = Activation.AllowEdit
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                    .Hidden = True
                    .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                    .Width = 60
                    .LockedWidth = True
                    .DefaultCellValue = "USER"
                End With

                With .Bands(0).Columns("Id")
                    .Header.Caption = "Id"
                    .CellActivation = Activation.AllowEdit
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                    .Hidden = True
                    .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                    .Width = 60
                    .LockedWidth = True
                    ' The GUID is generated and upper-cased once, when the layout is initialized.
                    .DefaultCellValue = System.Guid.NewGuid.ToString.ToUpper
                End With

                With .Bands(0).Columns("Owner")
                    .Header.Caption = "Owner"
                    .CellActivation = Activation.AllowEdit
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                    .Hidden = True
                    .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                    .Width = 60
                    .LockedWidth = True
                    .DefaultCellValue = String.Empty
                End With

                With .Bands(0).Columns("DoNotDelete")
                    .Header.Caption = "DoNotDelete"
                    .CellActivation = Activation.AllowEdit
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                    .Hidden = True
                    .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                    .Width = 60
                    .LockedWidth = True
                    .DefaultCellValue = False
                End With

                With .Bands(0).Columns("DoNotModify")
                    .Header.Caption = "DoNotModify"
                    .CellActivation = Activation.AllowEdit
                    .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
                    .Hidden = True
                    .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                    .Width = 60
                    .LockedWidth = True
                    .DefaultCellValue = False
                End With
                .Bands(0).ColHeadersVisible = True

                With .Override
                End With
            End With

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilding the color list and refreshing GridLayers after the dropdown closes makes the
    ''' layer grid repaint for the model just chosen.
    ''' </summary>
    Private Sub CbModel_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbModel.AfterCloseUp
        Dim Model As UltraCombo
        Model = sender
        ListGridsColor()
        GridLayers.Refresh()
    End Sub

    Sub SetLstLayers()
        Try
            Dim Lay As MelviBex.LayerItem
            Dim I As Integer

            If Not m_LayerColl Is Nothing Then
                If m_LayerColl.Count > 0 Then
                    Dim LayerText As String
                    ' The typed text is saved before Items.Clear and put back afterward, so the
                    ' user's entry survives the rebuild.
                    LayerText = CbLayers.Text
                    With CbLayers
                        .Items.Clear()
                        For I = 0 To m_LayerColl.Count - 1
                            Lay = m_LayerColl.Item(I)
                            .Items.Add(Lay.LayerName)
                            .Items(I).Appearance.Image = Lay.ColorBitmap
                        Next
                    End With
                    CbLayers.Text = LayerText
                Else
                    Dim LayerText As String = "0"
                    With CbLayers
                        .Items.Clear()
                        .Items.Add("0")
                        .Text = LayerText
                    End With
                End If
            End If
        Catch Ex As Exception
            MessageBox.Show(Me, "Détail : " & Ex.Message, "SetLstLayers Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Gives each alias list item the color bitmap of its ColorIndex. Any error is swallowed, and
    ''' the item is then shown without an image.
    ''' </summary>
    Private Sub CbAliasName_InitializeDataItem(ByVal sender As Object, ByVal e As Infragistics.Win.InitializeDataItemEventArgs) Handles CbAliasName.InitializeDataItem
        Try
            Dim TbRow As DsAcCadNorm.CadNorm_AliasRow
            TbRow = CType(CType(e.ValueListItem.ListObject, DataRowView).Row, DsAcCadNorm.CadNorm_AliasRow)
            e.ValueListItem.Appearance.Image = MelviBex.CsAcColor.GetColorBitmap(TbRow.ColorIndex)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws a 40x16 line-weight image for each CbLineWeight item, using the item's DataValue as
    ''' the weight. CInt throws if a DataValue is not numeric.
    ''' </summary>
    Private Sub ListLineWeight()
        Dim vListItem As Infragistics.Win.ValueListItem
        Dim EnumUltraItem As Infragistics.Win.ValueListItemEnumerator
        EnumUltraItem = CbLineWeight.Items.GetEnumerator
        While EnumUltraItem.MoveNext
            vListItem = EnumUltraItem.Current
            vListItem.Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(CInt(vListItem.DataValue), 40, 16)
        End While
    End Sub

    ''' <summary>
    ''' Returns True when any ACIColorList item has the given DataValue, and otherwise the
    ''' function's default False. The loop does not stop at the first match, and an exception keeps
    ''' whatever result was set before it.
    ''' </summary>
    Private Function ExistColor(ByVal IntColorIndex As Integer) As Boolean
        Dim I As Integer
        Try
            For I = 0 To ACIColorList.Items.Count - 1
                If CInt(ACIColorList.Items(I).DataValue) = IntColorIndex Then
                    ExistColor = True
                End If
            Next I
        Catch ex As Exception

        End Try
    End Function

    Private Sub ListGridsColor()
        ListColor()
    End Sub

    ''' <summary>
    ''' Rebuilds ACIColorList as the fixed colors 1 to 7, then each distinct ColorIndex above 7
    ''' found in the layer rows in ascending order, then 0 "Autres" last. For example, rows with
    ''' indices 3, 12, 12 and 8 give 1 to 7, 8, 12, 0.
    ''' </summary>
    Private Sub ListColor()
        Dim I As Integer
        Dim Icolor As Integer

        Try
            With ACIColorList
                .Items.Clear()
                .Items.Add(1, "Rouge")
                .Items.Add(2, "Jaune")
                .Items.Add(3, "Vert")
                .Items.Add(4, "Cyan")
                .Items.Add(5, "Bleu")
                .Items.Add(6, "Magenta")
                .Items.Add(7, "Blanc")
                If Ds_AcLyConvert.CadNorm_LyConvert.Rows.Count > 0 Then
                    Dim DataView As New DataView(Ds_AcLyConvert.CadNorm_LyConvert)
                    ' ToTable with distinct True keeps one row per ColorIndex value, and the view
                    ' then sorts those values ascending.
                    Dim SortDv As DataView = DataView.ToTable(True, "ColorIndex").DefaultView
                    SortDv.Sort = "ColorIndex"
                    Dim dt = SortDv.ToTable
                    For Each r As DataRow In dt.Rows
                        Icolor = CInt(r("ColorIndex"))
                        ' Indices 1 to 7 already have named items, so only higher values are
                        ' added, and each appears once because of the distinct step.
                        If Icolor > 7 Then
                            Dim vListItem = New Infragistics.Win.ValueListItem(Icolor, Icolor.ToString)
                            If Not .Items.Contains(vListItem) Then
                                .Items.Add(vListItem)
                            End If
                        End If

                    Next
                End If
                ' "Autres" is added after the loop, so it always ends the list.
                .Items.Add(0, "Autres")
            End With
        Catch Ex As Exception
            MessageBox.Show("List Color Error : " & vbCrLf & Ex.Message, "ListColor")
        End Try

        ' The images are set in a separate pass over the finished list. Value 0 uses the first
        ' ImageList1 image, and every other value gets a generated color bitmap.
        For I = 0 To ACIColorList.Items.Count - 1
            Icolor = CInt(ACIColorList.Items(I).DataValue)
            If Icolor = 0 Then
                ACIColorList.Items(I).Appearance.Image = ImageList1.Images(0)
            Else
                Try
                    ACIColorList.Items(I).Appearance.Image = MelviBex.CsAcColor.GetColorBitmap(Icolor)
                Catch ex As Exception
                    ACIColorList.Items(I).Appearance.Image = MelviBex.CsAcColor.GetColorBitmap(Icolor)
                End Try

            End If
        Next
    End Sub

    ''' <summary>
    ''' Reports a vertical scrollbar by searching the grid's UI element tree for a
    ''' RowScrollbarUIElement, so the result depends on the grid having been laid out.
    ''' </summary>
    Public Function HasVertScrollBar(ByVal UG As UltraGrid) As Boolean
        Dim RowSU As Infragistics.Win.UltraWinGrid.RowScrollbarUIElement
        RowSU = UG.DisplayLayout.UIElement.GetDescendant(GetType(Infragistics.Win.UltraWinGrid.RowScrollbarUIElement))
        If RowSU IsNot Nothing Then
            HasVertScrollBar = True
        Else
            HasVertScrollBar = False
        End If
    End Function

    ''' <summary>
    ''' Runs only when FormAcadShowMode is set. m_LineTypeName is read right after BtnTypeLine
    ''' returns, so a handler that sets it synchronously supplies the new cell value, and an empty
    ''' name leaves the cell unchanged.
    ''' </summary>
    Private Sub TypeLineEditor_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles TypeLineEditor.EditorButtonClick
        If FormAcadShowMode Then
            RaiseEvent BtnTypeLine(sender, GridLayers.ActiveCell.Value.ToString)
            If m_LineTypeName <> String.Empty Then
                GridLayers.ActiveCell.Value = m_LineTypeName
            End If
        End If
    End Sub

    Private Sub GridLayers_BeforeCellActivate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableCellEventArgs) Handles GridLayers.BeforeCellActivate

    End Sub

    ''' <summary>
    ''' The ItemUse value picks which name cell drives the row. LayerName rows disable LayerName,
    ''' make AliasName read-only and show the other cells, and AliasName rows reverse the two and
    ''' hide the other cells. Any other value leaves the row as it is.
    ''' </summary>
    Private Sub GridLayers_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridLayers.InitializeRow
        Dim tRow As UltraGridRow
        tRow = e.Row
        Select Case CInt(tRow.Cells("ItemUse").Value)
            Case clType.LayerName
                tRow.Cells("LayerName").Activation = Activation.Disabled
                ' The disabled driving cell gets a highlight color, and the read-only one takes
                ' the Id cell's back color to look like an ordinary cell.
                tRow.Cells("LayerName").Appearance.BackColor = Color.FromArgb(&HFF, &HE0, &HC0)
                tRow.Cells("AliasName").Activation = Activation.NoEdit
                tRow.Cells("AliasName").Appearance.BackColor = tRow.Cells("Id").Appearance.BackColor
                EnabledItemUse(False, e.Row)
            Case clType.AliasName
                tRow.Cells("LayerName").Activation = Activation.NoEdit
                tRow.Cells("LayerName").Appearance.BackColor = tRow.Cells("Id").Appearance.BackColor
                tRow.Cells("AliasName").Activation = Activation.Disabled
                tRow.Cells("AliasName").Appearance.BackColor = Color.FromArgb(&HFF, &HE0, &HC0)
                EnabledItemUse(True, e.Row)
        End Select
        tRow = Nothing
    End Sub

    ''' <summary>
    ''' The Hidden argument is applied to every cell except cLayerName, LayerName, AliasName and
    ''' ItemUse, so those four stay visible in both modes.
    ''' </summary>
    Private Sub EnabledItemUse(ByVal Hidden As Boolean, ByVal iRow As UltraGridRow)
        Dim Cell As UltraGridCell
        Dim EnumCell As CellEnumerator
        EnumCell = iRow.Cells.GetEnumerator
        While EnumCell.MoveNext
            Cell = EnumCell.Current
            Select Case Cell.Column.Key
                Case "cLayerName", "LayerName", "AliasName", "ItemUse"
                Case Else
                    Cell.Hidden = Hidden
            End Select
        End While
    End Sub

    ''' <summary>
    ''' When a LayerName cell is edited to a name that exists in m_LayerColl and differs from the
    ''' cell's original value, the row takes that layer's color, line type and line weight. Because
    ''' of Option Compare Text, changing "Murs" to "MURS" copies nothing.
    ''' </summary>
    Private Sub GridLayers_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridLayers.AfterCellUpdate
        Dim ALayer As MelviBex.LayerItem
        Select Case e.Cell.Column.Key
            Case "cLayerName"

            Case "LayerName"
                If m_LayerColl IsNot Nothing AndAlso m_LayerColl.Count > 0 Then
                    If m_LayerColl.ExistLayerName(e.Cell.Text) Then
                        ALayer = m_LayerColl.Key(e.Cell.Text)
                        If Not ALayer Is Nothing Then
                            If ALayer.LayerName <> e.Cell.OriginalValue.ToString Then
                                e.Cell.Row.Cells("ColorIndex").Value = ALayer.ColorIndex
                                e.Cell.Row.Cells("LineType").Value = ALayer.LineType
                                e.Cell.Row.Cells("LineWeight").Value = ALayer.LineWeight
                            End If
                        End If
                    End If
                    ' The row is committed to its data source whenever a layer collection exists,
                    ' even if no matching layer was found.
                    e.Cell.Row.Update()
                End If
            Case "AliasName"

        End Select
    End Sub

    ''' <summary>
    ''' Writes a trace line to the console on each text change of GridLayers and has no other
    ''' effect.
    ''' </summary>
    Private Sub Grids_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLayers.TextChanged
        Console.WriteLine("TextChanged")
    End Sub

    ''' <summary>
    ''' Band 0 columns are configured by GridLayersInitBand_0 before the scroll and auto-fit
    ''' settings are applied. Any error is shown in a message box and not rethrown.
    ''' </summary>
    Private Sub Grids_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridLayers.InitializeLayout
        Try
            Call GridLayersInitBand_0(e.Layout.Bands(0))
            With e.Layout
                .ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
                .ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
                .AutoFitStyle = AutoFitStyle.ResizeAllColumns
            End With

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
