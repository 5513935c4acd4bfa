' Saves the layer-conversion data to .cly XML files, loads it back, and sets up the model combo,
' the layer grid and their colour and line-weight lists. Saving shows an options dialog. Depending
' on the choice, it writes either the whole Ds_AcLyConvert or a new dataset holding only the
' current model and its rows. Importing takes a path from GetXmlDataFrom, lets the import dialog
' build a DataSet, then merges it into Ds_AcLyConvert and sets DataChanged. Both file dialogs
' start in the folder stored under the same HKEY_CURRENT_USER value. Option Compare Text makes
' every string comparison below case-insensitive, including the layer-name and column-key tests.
Option Compare Text

Imports TelreNex
Imports MelviBex

Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

    '************************************************************************************************
    ' Date de Création    :	01/06/2016
    '************************************************************************************************
    ' N° de Version	      :	0.00.00	
    '**********************************************************************************************
    ' Description : 
    ' Conversion des calques par modèle
    '**********************************************************************************************

#Region "Variables"

    'variable pour stocker les LayerName

#End Region

#Region "Controls"

#End Region

#Region "Events"

#End Region

#Region "Save & Import Data from file xml"

    ''' <summary>
    ''' Writes the given dataset to a file the user picks. Choosing Cancel writes nothing. Any
    ''' failure shows a message instead of throwing, so callers get no signal that the save failed.
    ''' </summary>
    Private Sub SaveXmlDataAs(DataSet As DsAcLyConvert)
        Try
            Dim file_filter As String = _
                "Data Layers converter file (*.cly)|*.cly|All files (*.*)|*.*"
            ' An empty registry value means no folder was stored, so the user's Documents folder
            ' is used instead.
            Dim initial_directory As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "PathDataSaveXmlFile", String.Empty, False)
            If initial_directory = String.Empty Then
                initial_directory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End If
            ' The stored folder may have been removed since it was saved. It is recreated so the
            ' dialog does not open somewhere else.
            If (Not System.IO.Directory.Exists(initial_directory)) Then
                System.IO.Directory.CreateDirectory(initial_directory)
            End If
            With SaveFileDialog
                .InitialDirectory = initial_directory
                .Filter = file_filter
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' WriteXml with only a path writes the rows without an inline schema. The
                    ' import side must therefore rely on the DsAcLyConvert schema to read them.
                    DataSet.WriteXml(.FileName)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des données !.", _
                            "SaveXmlDataAs", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Asks how to save, then saves either everything or only the selected model. OptionSave starts
    ''' at 0 (whole dataset); any other value returned by the dialog saves just the current model.
    ''' </summary>
    Private Sub SaveToFile()
        Dim Frm = New CFAcLayersConverterSave
        Frm.ModelName = CbModel.Text
        ' Reads the description from the combo's selected row. A model must therefore be selected
        ' before this is called.
        Frm.Description = CbModel.SelectedRow.Cells("Description").Text
        Frm.OptionSave = 0
        Frm.ShowDialog()
        If Frm.DialogResult = Windows.Forms.DialogResult.OK Then
            If Frm.OptionSave = 0 Then
                SaveXmlDataAs(Ds_AcLyConvert)
            Else
                Try
                    ' A DataRow belongs to one table only, so rows are copied by ItemArray into a
                    ' fresh typed dataset rather than added directly.
                    Dim ds As DsAcLyConvert = New DsAcLyConvert
                    Dim CurrentRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow = CType(BdsModel.Current, DataRowView).Row
                    Dim NewRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow = CType(ds.CadNorm_LyConvert_Model.NewRow, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                    NewRow.ItemArray = CurrentRow.ItemArray
                    ds.CadNorm_LyConvert_Model.Rows.Add(NewRow)
                    ' Single quotes are doubled for the DataTable filter syntax. For example, the
                    ' model L'eau gives the filter ModelName='L''eau'. A model with no layer rows
                    ' still saves its model row alone.
                    Dim ModelRows() As DsAcLyConvert.CadNorm_LyConvertRow = CType(Ds_AcLyConvert.CadNorm_LyConvert.Select(String.Concat("ModelName='", CurrentRow.ModelName.Replace("'", "''"), "'")), DsAcLyConvert.CadNorm_LyConvertRow())
                    If ModelRows.Length > 0 Then
                        Dim row As DsAcLyConvert.CadNorm_LyConvertRow
                        Dim myRow As DsAcLyConvert.CadNorm_LyConvertRow
                        For Each row In ModelRows
                            myRow = CType(ds.CadNorm_LyConvert.NewRow, DsAcLyConvert.CadNorm_LyConvertRow)
                            myRow.ItemArray = row.ItemArray
                            ds.CadNorm_LyConvert.Rows.Add(myRow)
                        Next
                    End If
                    SaveXmlDataAs(ds)
                Catch ex As Exception
                    MessageBox.Show("Une Erreur c'est produite lors de la sauvegarde des données !.", _
                         "SaveToFile", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
        End If
        ' The dialog is disposed on every path, including when the user cancels.
        Frm.Dispose()
        Frm = Nothing
    End Sub

    ''' <summary>
    ''' Returns the path the user chose, or an empty string on Cancel or error. ImportFromFile
    ''' treats an empty string as "do nothing".
    ''' </summary>
    Private Function GetXmlDataFrom() As String
        Dim file_name As String = String.Empty
        Try
            Dim file_filter As String = _
                "Data Layers converter file (*.cly)|*.cly|All files (*.*)|*.*"
            Dim initial_directory As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "PathDataSaveXmlFile", String.Empty, False)
            If initial_directory = String.Empty Then
                initial_directory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End If
            With OpenFileDialog
                .InitialDirectory = initial_directory
                .Filter = file_filter
                ' Clearing FileName stops the previously chosen file from being preselected.
                .FileName = String.Empty
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    file_name = .FileName
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'importation des données !.", _
                            "GetXmlDataFrom", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return file_name
    End Function

    ''' <summary>
    ''' The import dialog receives the file and the current model name, and it builds the DataSet to
    ''' bring in. Only an OK result changes the local data.
    ''' </summary>
    Private Sub ImportFromFile()
        Dim Frm = New CFAcLayersConverterImport
        Dim File_name As String = GetXmlDataFrom()
        If Not File_name = String.Empty Then
            With Frm
                .XmlDataFile = File_name
                .ModelToImport = CbModel.Text
                .ShowDialog()
                If .DialogResult = Windows.Forms.DialogResult.OK Then
                    ' Merge with preserveChanges True keeps pending local edits over incoming
                    ' values for matching rows.
                    Ds_AcLyConvert.Merge(.DataSet, True)
                    ' AcceptChanges marks the merged rows as unchanged. DataChanged is then the
                    ' only record that the data differs from its source.
                    Ds_AcLyConvert.AcceptChanges()
                    DataChanged = True
                End If
            End With
        End If
        Frm.Dispose()
    End Sub

#End Region

#Region "Grid Parameters Definition"

    ''' <summary>
    ''' Shows only the model name and description in the drop-down. The remaining columns stay
    ''' hidden but still get captions and defaults for rows created through the combo.
    ''' </summary>
    Private Sub CbModel_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CbModel.InitializeLayout

        Try

            ' Set the ScrollStyle to Immediate so scrolling with the scrollbar
            ' immediately scrolls the 
            ' grid as opposed to scrolling when use lifts the mouse button.
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True
            e.Layout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand

            ' Loop through all the columns in the band and hide them.
            Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn
            ' All columns are hidden first, so any column added to the table later stays out of
            ' the list unless it is unhidden here.
            For Each Column In e.Layout.Bands(0).Columns
                Column.Hidden = True
            Next

            ' Show only the model name and description columns and provide a caption for them.
            With e.Layout.Bands(0).Columns("ModelName")
                .Hidden = False
                .Header.Caption = "Nom du Modèle"
                ' Disabled cells combined with RowSelect make a click choose the whole row without
                ' entering edit mode.
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 200
            End With
            With e.Layout.Bands(0).Columns("Description")
                .Hidden = False
                .Header.Caption = "Description"
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 200
            End With
            With e.Layout.Bands(0).Columns("Modified")
                .Header.Caption = "Mofifié"
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                ' The defaults for Modified, Id and the other hidden columns are computed once,
                ' when this layout is initialised.
                .DefaultCellValue = Date.Now
            End With
            With e.Layout.Bands(0).Columns("Create")
                .Header.Caption = "Create"
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = "USER"
            End With
            With e.Layout.Bands(0).Columns("Id")
                .Header.Caption = "Id"
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = Guid.NewGuid.ToString.ToUpper
            End With
            With e.Layout.Bands(0).Columns("Owner")
                .Header.Caption = "Owner"
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = String.Empty
            End With
            With e.Layout.Bands(0).Columns("DoNotDelete")
                .Header.Caption = "DoNotDelete"
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = False
            End With
            With e.Layout.Bands(0).Columns("DoNotModify")
                .Header.Caption = "DoNotModify"
                .CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .Hidden = True
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 60
                .LockedWidth = True
                .DefaultCellValue = False
            End With

            ' Make the header appear.
            e.Layout.Bands(0).ColHeadersVisible = True

            ' We are going to use the override object a couple of different
            ' times below, so let's create variable for it.
            Dim ov As Infragistics.Win.UltraWinGrid.UltraGridOverride = e.Layout.Override

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, _
                            "InitializeLayout", _
                             MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "CbModel"

    ''' <summary>
    ''' Rebuilds the colour list after a model is picked. The grid is then repainted so its colour
    ''' cells show the refreshed images.
    ''' </summary>
    Private Sub CbModel_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        CbModel.AfterCloseUp

        Dim vObj As Infragistics.Win.UltraWinGrid.UltraCombo
        vObj = CType(sender, Infragistics.Win.UltraWinGrid.UltraCombo)
        ListGridsColor()
        GridLayers.Refresh()

    End Sub

    ''' <summary>
    ''' Refills CbLayers from m_LayerColl, giving each entry its layer colour bitmap. The typed text
    ''' is kept across the rebuild. With no collection the list is left untouched; an empty
    ''' collection leaves only layer "0".
    ''' </summary>
    Public Sub SetLstLayers()
        Try
            If m_LayerColl Is Nothing Then Exit Sub
            If m_LayerColl.Count > 0 Then
                Dim i As Integer
                Dim m_Layer As LayerItem
                Dim CurrentValue As String = CbLayers.Text
                With CbLayers
                    .Items.Clear()
                    For i = 0 To m_LayerColl.Count - 1
                        m_Layer = m_LayerColl.Item(i)
                        .Items.Add(m_Layer.LayerName)
                        ' Items were just cleared, so index i is the item added on the line above.
                        .Items.Item(i).Appearance.Image = m_Layer.ColorBitmap
                    Next
                End With
                CbLayers.Text = CurrentValue
            Else
                Dim CurrentValue As String = "0"
                With CbLayers
                    .Items.Clear()
                    .Items.Add("0")
                    .Text = CurrentValue
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(Me, "Détail : " & ex.Message, "SetLstLayers Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

#End Region

#Region "Les Controles"

    ''' <summary>
    ''' Each drop-down item is bound to an alias row, and its image is that row's ColorIndex bitmap.
    ''' Any failure is ignored, so the item simply has no image.
    ''' </summary>
    Private Sub CbAliasName_InitializeDataItem(sender As Object, e As Infragistics.Win.InitializeDataItemEventArgs) Handles CbAliasName.InitializeDataItem
        Try
            Dim CurrentRow As DsAcCadNorm.CadNorm_AliasRow = CType(e.ValueListItem.ListObject, Data.DataRowView).Row
            e.ValueListItem.Appearance.Image = CsAcColor.GetColorBitmap(CurrentRow.ColorIndex)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Each item's DataValue is read as an integer line weight and drawn as a 40x16 preview.
    ''' </summary>
    Private Sub ListLineWeight()
        Dim cbitem As Infragistics.Win.ValueListItem
        For Each cbitem In CbLineWeight.Items
            cbitem.Appearance.Image = CsAcColor.GetLineWeightBitmap(CInt(cbitem.DataValue), 40, 16)
        Next
    End Sub

    ''' <summary>
    ''' Returns True when ACIColorList holds an item whose DataValue equals the index. With no
    ''' match, or on an error, the function's default False is returned.
    ''' </summary>
    Private Function ExistColor(IntColorIndex As Integer) As Boolean
        Try
            Dim i As Integer
            For i = 0 To ACIColorList.Items.Count - 1
                If CInt(ACIColorList.Items(i).DataValue) = IntColorIndex Then
                    ExistColor = True
                End If
            Next
        Catch ex As Exception
        End Try

    End Function

#End Region

#Region "Grid"

    ''' <summary>
    ''' Used after a model is chosen; it just rebuilds the colour list.
    ''' </summary>
    Private Sub ListGridsColor()

        ListColor()

    End Sub

    ''' <summary>
    ''' Builds ACIColorList as the seven standard colours (1 to 7), then every other colour index
    ''' used in the data in ascending order, then 0 ("Autres") last.
    ''' </summary>
    Private Sub ListColor()
        Dim i As Integer
        Dim IntColor As Integer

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
                    ' ToTable with distinct True keeps one row per ColorIndex, and the second view
                    ' sorts them. For example, data indices 3, 12, 12 and 250 give 3, 12 and 250.
                    ' Only 12 and 250 are added, because 3 is already a standard colour.
                    Dim d As DataView = New DataView(CType(Ds_AcLyConvert.CadNorm_LyConvert, DataTable)).ToTable(True, "ColorIndex").DefaultView
                    d.Sort = "ColorIndex"
                    Dim dt As DataTable = d.ToTable()
                    For Each row As DataRow In dt.Rows
                        IntColor = CInt(row("ColorIndex"))
                        If IntColor > 7 Then
                            Dim IV As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem(IntColor, IntColor.ToString)
                            If Not .Items.Contains(IV) Then
                                .Items.Add(IV)
                            End If
                        End If
                    Next
                End If
                .Items.Add(0, "Autres")
            End With

        Catch ex As Exception
            MessageBox.Show("List Color Error : " & vbCrLf & ex.Message, "ListColor")
        End Try
        ' This runs even if building the list failed partway, so every item added so far still
        ' gets an image.
        For i = 0 To ACIColorList.Items.Count - 1
            Dim ValueColor As Integer = CInt(ACIColorList.Items(i).DataValue)
            If ValueColor = 0 Then
                ' Index 0 has no colour of its own, so it uses the first image of ImageList1.
                ACIColorList.Items.Item(i).Appearance.Image = ImageList1.Images.Item(0)

            Else
                Try
                    ACIColorList.Items(i).Appearance.Image = CsAcColor.GetColorBitmap(ValueColor)
                Catch ex As Exception
                    ' An index CsAcColor cannot render is shown without an image instead of
                    ' stopping the loop.
                    ACIColorList.Items(i).Appearance.Image = Nothing
                End Try
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Returns True only when the grid's UI element tree currently contains a row scrollbar
    ''' element, that is, when a vertical scrollbar is displayed.
    ''' </summary>
    Public Function HasVertScrollBar(ByVal UG As Infragistics.Win.UltraWinGrid.UltraGrid) As Boolean
        Dim userow As Infragistics.Win.UltraWinGrid.RowScrollbarUIElement = CType(UG.DisplayLayout.UIElement.GetDescendant(GetType(Infragistics.Win.UltraWinGrid.RowScrollbarUIElement)), Infragistics.Win.UltraWinGrid.RowScrollbarUIElement)

        If userow Is Nothing = False Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub TypeLineEditor_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) _
        Handles TypeLineEditor.EditorButtonClick
        ' Only active in this show mode. RaiseEvent runs the handlers synchronously, so
        ' m_LineTypeName can be read right after they return.
        If FormAcadShowMode Then

            RaiseEvent BtnTypeLine(sender, GridLayers.ActiveCell.Value.ToString)
            ' An empty m_LineTypeName leaves the cell as it was, so the current line type is kept.
            If Not m_LineTypeName = String.Empty Then
                GridLayers.ActiveCell.Value = m_LineTypeName
            End If
        End If
    End Sub

    Private Sub GridLayers_BeforeCellActivate(sender As Object, e As Infragistics.Win.UltraWinGrid.CancelableCellEventArgs) Handles GridLayers.BeforeCellActivate

    End Sub

    ''' <summary>
    ''' ItemUse decides which name column the row is edited through. The editable one is highlighted
    ''' in light orange (255,224,192), and the other is locked and given the Id cell's back colour.
    ''' Any other ItemUse value leaves the row as it is.
    ''' </summary>
    Private Sub GridLayers_InitializeRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridLayers.InitializeRow
        With e.Row
            Select Case CInt(.Cells("ItemUse").Value)
                Case clType.LayerName

                    .Cells("LayerName").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    .Cells("LayerName").Appearance.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
                    .Cells("AliasName").Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    .Cells("AliasName").Appearance.BackColor = .Cells("Id").Appearance.BackColor
                    ' A LayerName row shows all its cells. An AliasName row hides everything
                    ' except the name and ItemUse columns.
                    EnabledItemUse(False, e.Row)

                Case clType.AliasName
                    .Cells("LayerName").Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                    .Cells("LayerName").Appearance.BackColor = .Cells("Id").Appearance.BackColor
                    .Cells("AliasName").Activation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    .Cells("AliasName").Appearance.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
                    EnabledItemUse(True, e.Row)
            End Select

        End With
    End Sub

    ''' <summary>
    ''' The parameter sets the Hidden state of every cell except the four key columns, which stay
    ''' visible whatever is passed.
    ''' </summary>
    Private Sub EnabledItemUse(Hidden As Boolean, iRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Dim c As Infragistics.Win.UltraWinGrid.UltraGridCell
        For Each c In iRow.Cells
            Select Case c.Column.Key
                Case "cLayerName", "LayerName", "AliasName", "ItemUse"
                Case Else
                    c.Hidden = Hidden
            End Select
        Next
    End Sub

    ''' <summary>
    ''' When a layer name is typed that exists in m_LayerColl, the row takes that layer's colour,
    ''' line type and line weight. Setting those cells raises this event again, but their keys fall
    ''' through the Select Case without effect.
    ''' </summary>
    Private Sub GridLayers_AfterCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridLayers.AfterCellUpdate
        Dim tmpCL As LayerItem
        Select Case e.Cell.Column.Key
            Case "cLayerName"

            Case "LayerName"
                If Not m_LayerColl Is Nothing Then
                    If m_LayerColl.Count > 0 Then
                        If m_LayerColl.ExistLayerName(e.Cell.Text) Then
                            tmpCL = m_LayerColl.Key(e.Cell.Text)
                            If Not tmpCL Is Nothing Then
                                ' Properties are copied only when the name differs from the cell's
                                ' original value, ignoring case. Re-entering the same name
                                ' therefore keeps any manual edits.
                                If Not tmpCL.LayerName = e.Cell.OriginalValue.ToString Then
                                    e.Cell.Row.Cells("ColorIndex").Value = tmpCL.ColorIndex
                                    e.Cell.Row.Cells("LineType").Value = tmpCL.LineType
                                    e.Cell.Row.Cells("LineWeight").Value = tmpCL.LineWeight
                                End If
                            End If
                        End If
                        ' Commits the row to the data source whenever the collection is non-empty,
                        ' even when the name matched no layer.
                        e.Cell.Row.Update()
                    End If
                End If


            Case "AliasName"
        End Select
    End Sub

    Private Sub Grids_TextChanged(sender As Object, e As EventArgs) Handles GridLayers.TextChanged
        Console.WriteLine("TextChanged")
    End Sub

#End Region

#Region "Grid Parameters Definition"

    ''' <summary>
    ''' The band's columns are configured first by GridLayersInitBand_0; only the scrolling and fit
    ''' settings for the whole layout are set here.
    ''' </summary>
    Private Sub Grids_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridLayers.InitializeLayout
        Try
            GridLayersInitBand_0(e.Layout.Bands(0))

            ' Set the ScrollStyle to Immediate so scrolling with the scrollbar
            ' immediately scrolls the 
            ' grid as opposed to scrolling when use lifts the mouse button.
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            ' ScrollToFill stops the grid from scrolling past the last row into empty space.
            ' ExtendLastColumn widens the last visible column to fill the remaining width.
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, _
                "InitializeLayout", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
