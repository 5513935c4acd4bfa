' Moves alias rows between the drawing dataset (Ds_DwgCadNorm) and the database dataset
' (Ds_DbCadNorm), reads and writes them as XML files, builds the category filter lists and stores
' the layer prefix settings in the registry. Grid selections go through ExporteSelectedList, which
' reads the last choice from the registry, shows the export dialog and sends the rows to the other
' list, to a file, or to the drawing through the SetSelectedAlias event. Alias rows are matched by
' AliasName, which the Rows.Contains calls treat as the primary key of CadNorm_Alias. Copies are
' made with AcceptChanges so they are not reported as pending changes. Option Compare Text makes
' the string comparisons here case-insensitive, so a Grid.Name of "griddbalias" or a category
' "MUR" against "mur" still match.
Option Compare Text

#Region "Imports"
Imports Infragistics.Win.UltraWinGrid
Imports MelviBex
Imports TelreNex
Imports CadNormDatas = TelreNex.DsAcCadNorm
#End Region
Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

#Region "Events"
    ''' <summary>
    ''' Handlers return their result through the ByRef parameter (success flag, chosen line type
    ''' name, number of aliases deleted), which the raising code reads after RaiseEvent returns.
    ''' </summary>
    Public Delegate Sub AppliquerEventHandler(ByVal sender As Object, ByRef MajLayerSucess As Boolean)
    Public Delegate Sub BtnTypeLineEventHandler(ByVal sender As Object, ByRef LineTypeName As String)
    Public Delegate Sub DataUpdatedEventHandler(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs)
    Public Delegate Sub GetDwgVariableEventHandler(ByVal sender As Object, ByVal Value As String)
    Public Delegate Sub LoadDatasXrecordEventHandler(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs)
    Public Delegate Sub PurgeDwgAliasEventHandler(ByVal sender As Object, ByRef AliasDeleted As Integer)
    Public Delegate Sub SaveDatasXrecordEventHandler(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs)
    Public Delegate Sub SetDwgVariableEventHandler(ByVal sender As Object, ByVal Value As String)
    Public Delegate Sub SetSelectedAliasEventHandler(ByVal sender As Object, ByVal SelectedLayerColl As MelviBex.LayerColl)

#End Region

#Region "Definitions des Datagrid"

    ''' <summary>
    ''' The file is read into DatasIn first, so a malformed file throws before either dataset is
    ''' cleared or merged, and the catch only shows a message.
    ''' </summary>
    Private Sub ImporteDatas(ByVal FilePath As String)
        Try
            Dim DatasIn As New CadNormDatas
            DatasIn.ReadXml(FilePath)
            ' OptImporte picks the target, 0 for the drawing list and 1 for the database list.
            ' OptImporteMode picks the method: 0 replaces everything, 1 merges keeping pending
            ' edits, 2 merges letting the file's values win.
            Select Case OptImporte.CheckedIndex
                Case 0
                    ' Constraints are off while rows are cleared and reloaded, so a transient key
                    ' or null violation does not abort the load. Setting them back to True checks
                    ' the final contents and throws into the catch if they break a rule.
                    Ds_DwgCadNorm.EnforceConstraints = False
                    With Ds_DwgCadNorm
                        Select Case OptImporteMode.CheckedIndex
                            Case 0
                                .Clear()
                                .ReadXml(FilePath)
                                GridDwgAlias.Rows.Refresh(RefreshRow.ReloadData)
                                .AcceptChanges()
                            Case 1
                                ' preserveChanges = True: for rows whose AliasName already exists,
                                ' edits not yet accepted in the target take priority over the
                                ' file's values.
                                .Merge(DatasIn, True)
                                GridDwgAlias.Rows.Refresh(RefreshRow.ReloadData)
                                .AcceptChanges()
                            Case 2
                                .Merge(DatasIn)
                                GridDwgAlias.Rows.Refresh(RefreshRow.ReloadData)
                                .AcceptChanges()
                        End Select
                    End With
                    Ds_DwgCadNorm.EnforceConstraints = True
                Case 1
                    Ds_DbCadNorm.EnforceConstraints = False
                    With Ds_DbCadNorm
                        Select Case OptImporteMode.CheckedIndex
                            Case 0
                                .Clear()
                                .ReadXml(FilePath)
                                GridDbAlias.Rows.Refresh(RefreshRow.ReloadData)
                                .AcceptChanges()
                            Case 1
                                .Merge(DatasIn, True)
                                GridDbAlias.Rows.Refresh(RefreshRow.ReloadData)
                                .AcceptChanges()
                            Case 2
                                .Merge(DatasIn)
                                GridDbAlias.Rows.Refresh(RefreshRow.ReloadData)
                                .AcceptChanges()
                        End Select
                    End With
                    Ds_DbCadNorm.EnforceConstraints = True
            End Select
            EnabledDwgList()
            EnabledDbList()
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'importation des données de CadNorm !.", "Importe Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Replaces the whole drawing alias list with the database list after a Yes/No prompt whose
    ''' default button is No.
    ''' </summary>
    Private Sub BtnExporteToDwg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporteToDwg.Click
        Try
            If MessageBox.Show("Voulez-vous vraiment exporter les listes de la base de donnée vers les listes du Dessin ?.", "Exporte les listes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Ds_DwgCadNorm.EnforceConstraints = False
                With Ds_DwgCadNorm
                    ' The target is cleared before merging, so the drawing list ends up holding
                    ' only the database rows. Options 0 and 1 both merge with preserveChanges, and
                    ' option 2 without it.
                    .Clear()
                    Select Case OptExporteToDwg.CheckedIndex
                        Case 0
                            .Merge(Ds_DbCadNorm, True)
                        Case 1
                            .Merge(Ds_DbCadNorm, True)
                        Case 2
                            .Merge(Ds_DbCadNorm)
                    End Select
                    GridDwgAlias.Rows.Refresh(RefreshRow.ReloadData)
                    ' UpdateData commits any cell edit still open in the grid before AcceptChanges
                    ' marks every row as unchanged.
                    GridDwgAlias.UpdateData()
                    BdsDbAlias.EndEdit()
                    .AcceptChanges()
                End With
            End If
            ' This sits outside the Yes branch, so constraints are re-enabled and the list buttons
            ' refreshed whether or not the user confirmed.
            Ds_DwgCadNorm.EnforceConstraints = True
            EnabledDwgList()
            EnabledDbList()
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'exportation des données de CadNorm !.", "Exporte Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Copies the values of each database alias onto the drawing alias with the same AliasName.
    ''' Aliases missing from the drawing are not added, and no AcceptChanges is called, so the
    ''' updated rows stay Modified for a later GetChanges.
    ''' </summary>
    Private Sub MergeDbToDwg()
        Try
            Dim i As Integer
            For Each DbAlias As CadNormDatas.CadNorm_AliasRow In Ds_DbCadNorm.CadNorm_Alias
                ' Single quotes are doubled for the DataTable filter syntax: an alias Mur'Ext
                ' becomes the expression AliasName ='Mur''Ext'.
                Dim RowAlias() As CadNormDatas.CadNorm_AliasRow = Ds_DwgCadNorm.CadNorm_Alias.Select("AliasName ='" & Replace(DbAlias.AliasName, "'", "''") & "'")
                If RowAlias.Length > 0 Then
                    With RowAlias(0)
                        .Categorie = DbAlias.Categorie
                        .LayerName = DbAlias.LayerName
                        .CadNorm = DbAlias.CadNorm
                        .ColorIndex = DbAlias.ColorIndex
                        .Freeze = DbAlias.Freeze
                        .Lock = DbAlias.Lock
                        .LayerOn = DbAlias.LayerOn
                        .LineType = DbAlias.LineType
                        .LineWeight = DbAlias.LineWeight
                        .Description = DbAlias.Description
                        ' i counts only the matched rows: with 5 database aliases of which 3 exist
                        ' in the drawing, the status bar reads "3 Alias Synchronisé(s)...".
                        i += 1
                    End With
                End If
            Next
            BdsDwgAlias.EndEdit()
            StatusBar.Panels.Item("Status").Text = i.ToString & " Alias Synchronisé(s)..."
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de la synchronisation des Alias !.", "MergeDbToDwg", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region "Exported Datagrid selected rows"


    ''' <summary>
    ''' The dialog opens with the destination and replace flag saved under SSCADNORM in
    ''' HKEY_CURRENT_USER, and saves them back only when the user confirms with OK.
    ''' </summary>
    Private Sub ExporteSelectedList(ByVal Grid As UltraGrid)
        Dim CFExporteDialog As New CFAcCadNormExporteDlg
        m_OptExportTo = CType(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptExportTo", 0, False), CadNormExportTo)
        m_OptExportReplace = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptExportReplace", True)
        With CFExporteDialog
            .ExporteReplace = m_OptExportReplace
            .ExportTo = m_OptExportTo
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptExportTo", CInt(.ExportTo), False)
                CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptExportReplace", .ExporteReplace, False)
                m_OptExportTo = .ExportTo
                m_OptExportReplace = .ExporteReplace
                ' ToListDwgAlias means "the other list": rows selected in the drawing grid go to
                ' the database list, rows selected in the database grid go to the drawing list.
                ' The last argument switches to that list's tab.
                Select Case m_OptExportTo
                    Case CadNormExportTo.ToListDwgAlias
                        Select Case Grid.Name
                            Case "GridDwgAlias"
                                ExporteSelectedListToDbAlias(Grid, m_OptExportReplace, True)
                            Case "GridDbAlias"
                                ExporteSelectedListToDwgAlias(Grid, m_OptExportReplace, True)
                        End Select
                    Case CadNormExportTo.ToDrawing
                        ExporteSelectedListToDrawing(Grid, m_OptExportReplace, False)
                    Case CadNormExportTo.ToFile
                        ExporteSelectedListToFile(Grid)
                End Select
            End If
        End With
        CFExporteDialog.Dispose()

    End Sub

    ''' <summary>
    ''' Adds each selected row to the drawing alias table, or overwrites the existing row with the
    ''' same AliasName when Replace is True. With Replace False, existing aliases are left
    ''' untouched.
    ''' </summary>
    Private Sub ExporteSelectedListToDwgAlias(ByVal Grid As UltraGrid, ByVal Replace As Boolean, ByVal SelectDwgTab As Boolean)
        If Grid.Selected.Rows.Count > 0 Then
            Dim rowEnum As RowEnumerator = Grid.Selected.Rows.GetEnumerator()
            While rowEnum.MoveNext()
                Dim aRow As UltraGridRow = rowEnum.Current
                Dim dv As DataRowView = CType(aRow.ListObject, DataRowView)
                ' Contains looks up by primary key, which is why the key array holds only the
                ' AliasName cell value.
                If Ds_DwgCadNorm.CadNorm_Alias.Rows.Contains(New Object() {aRow.Cells("AliasName").Value}) Then
                    If Replace Then
                        Dim NewRow() As CadNormDatas.CadNorm_AliasRow = Ds_DwgCadNorm.CadNorm_Alias.Select("AliasName ='" & Strings.Replace(aRow.Cells.Item("AliasName").Text, "'", "''") & "'")
                        ' ItemArray is assigned by position, so the source row must have the same
                        ' column layout as CadNorm_Alias, as both grids bind to that table.
                        NewRow(0).ItemArray = dv.Row.ItemArray
                    End If
                Else
                    Dim NewRow As CadNormDatas.CadNorm_AliasRow = Ds_DwgCadNorm.CadNorm_Alias.NewRow
                    NewRow.ItemArray = dv.Row.ItemArray
                    Ds_DwgCadNorm.CadNorm_Alias.Rows.Add(NewRow)
                End If
            End While
            ' Accepting changes here marks the added or replaced rows Unchanged, so they are not
            ' reported later by GetChanges as pending edits.
            Ds_DwgCadNorm.CadNorm_Alias.AcceptChanges()
            RefreshGridsDwg(True)
            If SelectDwgTab Then
                Me.TabMain.Tabs.Item("AliasDrawing").Selected = True
                Me.TabDwg.Tabs(0).Selected = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Mirror of ExporteSelectedListToDwgAlias with the database alias table as target. It adds new
    ''' aliases, overwrites existing ones only when Replace is True, accepts the changes and
    ''' optionally shows the database tab.
    ''' </summary>
    Private Sub ExporteSelectedListToDbAlias(ByVal Grid As UltraGrid, ByVal Replace As Boolean, ByVal SelectDbTab As Boolean)
        If Grid.Selected.Rows.Count > 0 Then
            Dim rowEnum As RowEnumerator = Grid.Selected.Rows.GetEnumerator()
            While rowEnum.MoveNext()
                Dim aRow As UltraGridRow = rowEnum.Current
                Dim dv As DataRowView = CType(aRow.ListObject, DataRowView)
                If Ds_DbCadNorm.CadNorm_Alias.Rows.Contains(New Object() {aRow.Cells("AliasName").Value}) Then
                    If Replace Then
                        Dim NewRow() As CadNormDatas.CadNorm_AliasRow = Ds_DbCadNorm.CadNorm_Alias.Select("AliasName ='" & Strings.Replace(aRow.Cells.Item("AliasName").Text, "'", "''") & "'")
                        NewRow(0).ItemArray = dv.Row.ItemArray
                    End If
                Else
                    Dim NewRow As CadNormDatas.CadNorm_AliasRow = Ds_DbCadNorm.CadNorm_Alias.NewRow
                    NewRow.ItemArray = dv.Row.ItemArray
                    Ds_DbCadNorm.CadNorm_Alias.Rows.Add(NewRow)
                End If
            End While
            Ds_DbCadNorm.CadNorm_Alias.AcceptChanges()
            RefreshGridsDb(True)
            If SelectDbTab Then
                Me.TabMain.Tabs.Item("AliasDataBase").Selected = True
                Me.TabDb.Tabs(0).Selected = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a new dataset holding only the selected rows, in selection order, and passes it to
    ''' SaveSelectedListToFile. Nothing happens when no row is selected.
    ''' </summary>
    Private Sub ExporteSelectedListToFile(ByVal Grid As UltraGrid)
        If Grid.Selected.Rows.Count > 0 Then
            Dim SelectedDataSet As New CadNormDatas
            Dim rowEnum As RowEnumerator = Grid.Selected.Rows.GetEnumerator()
            While rowEnum.MoveNext()
                Dim aRow As UltraGridRow = rowEnum.Current
                Dim dv As DataRowView = CType(aRow.ListObject, DataRowView)
                Dim NewRow As CadNormDatas.CadNorm_AliasRow = SelectedDataSet.CadNorm_Alias.NewRow
                NewRow.ItemArray = dv.Row.ItemArray
                SelectedDataSet.CadNorm_Alias.Rows.Add(NewRow)
            End While
            SelectedDataSet.AcceptChanges()
            SaveSelectedListToFile(SelectedDataSet)
        End If
    End Sub

    Private Sub SaveSelectedListToFile(ByVal DataSet As CadNormDatas)
        Try
            ' The import folder typed by the user is created when missing, so it can be used as
            ' the dialog's start folder. When the field is empty, the application folder is used
            ' instead.
            If Me.ChpImportePath.Text <> String.Empty AndAlso Not IO.Directory.Exists(Me.ChpImportePath.Text) Then IO.Directory.CreateDirectory(ChpImportePath.Text)
            Dim FileTypes As String = "xml files (*.cdm)|*.cdm|All files (*.*)|*.*"
            Dim Path As String
            If IO.Directory.Exists(Me.ChpImportePath.Text) Then
                Path = Me.ChpImportePath.Text
            Else
                Path = CsFileFolder.GetAppPath
            End If
            With SaveFileDialog
                .InitialDirectory = Path
                .Filter = FileTypes
                .FileName = ChpImporteFile.Text
                If .ShowDialog = DialogResult.OK Then
                    ' Only the file name is kept in m_ImporteFile and shown in ChpImporteFile, so
                    ' the saved file becomes the next import candidate.
                    m_ImporteFile = IO.Path.GetFileName(.FileName)
                    ChpImporteFile.Text = m_ImporteFile
                    DataSet.WriteXml(.FileName)
                End If
                ' This runs even when the dialog is cancelled. The import button is enabled only
                ' if m_ImportePath joined with m_ImporteFile names an existing file.
                BtnImporte.Enabled = IO.File.Exists(CsFileFolder.AddDirSep(m_ImportePath) & m_ImporteFile)
            End With
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'exportation des données de CadNorm !.", "Exporte Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, GetSelectedLayers(Grid) runs and m_LayerColl is then read. When it holds
    ''' no layers, nothing is copied and no event is raised.
    ''' </summary>
    Private Sub ExporteSelectedListToDrawing(ByVal Grid As UltraGrid, ByVal Replace As Boolean, ByVal SelectDwgTab As Boolean)
        If MessageBox.Show("Voulez-vous importer le(s) calque(s) sélectionné(s) dans le dessin ?.", "Importations de calques", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            GetSelectedLayers(Grid)
            If m_LayerColl.Count > 0 Then
                ' The selected aliases are first added to the drawing list without switching tabs.
                ' Then the layer collection is passed to SetSelectedAlias handlers.
                ExporteSelectedListToDwgAlias(Grid, Replace, False)
                RaiseEvent SetSelectedAlias(Me, m_LayerColl)
            End If
        End If
    End Sub
#End Region

#Region "Categorie Datagrid"

    ''' <summary>
    ''' Rebuilds both category combos from the distinct Categorie values of the database aliases.
    ''' The edit combo starts with an empty entry, and the filter combo with "*" meaning all
    ''' categories.
    ''' </summary>
    Private Sub GroupByCatégorie()
        CbDbCategorie.Items.Clear()
        CbFiltreCategorie.Items.Clear()
        If Ds_DbCadNorm.CadNorm_Alias.Rows.Count > 0 Then
            Dim DistinctCategorie As System.Data.DataTable
            Try
                Dim DataView As DataView = New DataView(Ds_DbCadNorm.CadNorm_Alias)
                DataView.Sort = "Categorie ASC"
                ' ToTable with distinct = True keeps one row per category, ordered by the view's
                ' ascending sort: categories A, B, A give the entries A, B.
                DistinctCategorie = DataView.ToTable(True, "Categorie")
                DistinctCategorie.Columns.Add("Count", GetType(Integer))
                CbDbCategorie.Items.Add(String.Empty, String.Empty)
                CbFiltreCategorie.Items.Add("*", "*")
                For Each CategorieRow As DataRow In DistinctCategorie.Rows
                    CbDbCategorie.Items.Add(CategorieRow.Item("Categorie"), CategorieRow.Item("Categorie").ToString)
                    CbFiltreCategorie.Items.Add(CategorieRow.Item("Categorie"), CategorieRow.Item("Categorie").ToString)
                Next
            Catch ex As Exception
                ' On any failure, each combo falls back to its leading entry alone, so the filter
                ' can still be reset.
                CbDbCategorie.Items.Clear()
                CbFiltreCategorie.Items.Clear()
                CbDbCategorie.Items.Add(String.Empty, String.Empty)
                CbFiltreCategorie.Items.Add("*", "*")
            End Try
        End If
        ' Called even when there are no rows. In that case both combos are empty and
        ' SelectFiltreCategorie leaves them unchanged.
        SelectFiltreCategorie(m_FilterCategorie)
    End Sub

    ''' <summary>
    ''' Selects "*" (index 0) first, then the entry whose value equals Filter. An unknown filter
    ''' therefore falls back to showing all categories.
    ''' </summary>
    Private Sub SelectFiltreCategorie(ByVal Filter As String)
        If Me.CbFiltreCategorie.Items.Count > 0 Then
            CbFiltreCategorie.SelectedIndex = 0
            For Each cbVItem As Infragistics.Win.ValueListItem In CbFiltreCategorie.Items
                If cbVItem.DataValue.ToString = Filter Then
                    CbFiltreCategorie.SelectedIndex = cbVItem.ListIndex
                    Exit For
                End If
            Next
        End If
    End Sub
#End Region

#Region "Xrecord DataSave and Data Read Procedure"
    ''' <summary>
    ''' Replaces the drawing alias table with the aliases of DwgDataset and accepts them, so freshly
    ''' loaded data does not count as unsaved changes. Other tables in Ds_DwgCadNorm are left as
    ''' they are.
    ''' </summary>
    Public Sub RefreshDwgData(ByVal DwgDataset As CadNormDatas, ByVal ClearDataSet As Boolean)
        Try
            Ds_DwgCadNorm.CadNorm_Alias.Clear()
            Ds_DwgCadNorm.CadNorm_Alias.Merge(DwgDataset.CadNorm_Alias)
            Ds_DwgCadNorm.CadNorm_Alias.AcceptChanges()

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'actualisation des données !." & vbNewLine & ex.Message, "RefreshDwgData", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Tab Selection"

    ''' <summary>
    ''' The alias drop-down follows the active main tab, listing drawing aliases or database
    ''' aliases.
    ''' </summary>
    Private Sub TabMain_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles TabMain.SelectedTabChanged
        Select Case e.Tab.Key
            Case "AliasDrawing"
                Me.DropDownAlias.DataSource = BdsDwgAlias
            Case "AliasDataBase"
                Me.DropDownAlias.DataSource = BdsDbAlias
        End Select

    End Sub
#End Region

#Region "Prefix AliasDataBase"
    ''' <summary>
    ''' Shows which data source the shared server uses: a database name for OleDb, the XML file for
    ''' Xml, and "Aucune information" in both fields when no source is set.
    ''' </summary>
    Private Sub LblDbListAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblDbListAlias.Click

        Dim _gAcDatasOleDbServer As TelreNex.CsAcDatasOleDbServer = TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer
        Dim CFInfosDB As New TelreNex.CFInfosDataBase

        Select Case _gAcDatasOleDbServer.DataType
            Case sTypeDatas.None
                CFInfosDB.FileName = "Aucune information"
                CFInfosDB.VersionDataBase = "Aucune information"
            Case sTypeDatas.OleDb
                CFInfosDB.FileName = _gAcDatasOleDbServer.DataBaseName
                CFInfosDB.VersionDataBase = _gAcDatasOleDbServer.VersionDataBase
            Case sTypeDatas.Xml
                CFInfosDB.FileName = _gAcDatasOleDbServer.AcCadNormDataXmlFile
                CFInfosDB.VersionDataBase = _gAcDatasOleDbServer.VersionDataBase
        End Select

        CFInfosDB.ShowDialog()
        CFInfosDB.Dispose()
        CFInfosDB = Nothing
    End Sub
#End Region

#Region "Filter Data"

    Private Sub CbFiltreCategorie_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbFiltreCategorie.SelectionChanged
        ' "-", "*" or an empty selection shows every row. Any other text filters the database grid
        ' to rows whose category equals that text.
        If Me.CbFiltreCategorie.Text = "-" Or Me.CbFiltreCategorie.Text = "*" Or Me.CbFiltreCategorie.Text = String.Empty Then
            Me.GridDbAlias.Rows.ColumnFilters.ClearAllFilters()
        Else
            ' Existing filters are cleared first, so choosing a new category replaces the previous
            ' condition instead of adding to it.
            Me.GridDbAlias.Rows.ColumnFilters.ClearAllFilters()
            Me.GridDbAlias.Rows.ColumnFilters.Item("CatEgorie").FilterConditions.Add(FilterComparisionOperator.Equals, CbFiltreCategorie.Text)
        End If
    End Sub


#End Region

#Region "Prefix Layers"
    ''' <summary>
    ''' Saves the prefix checkboxes and default prefix for the user, then raises SetDwgVariable with
    ''' the drawing prefix so handlers can store it in the drawing.
    ''' </summary>
    Private Sub BtnAppliquePrefix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAppliquePrefix.Click
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", Me.CkUsePrefixLayer.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UseCatPreFixLayer", Me.CkUseCategoriePrefix.Checked, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefaultPreFixLayer", Me.ChpDefaultPreFixLayer.Text, False)
        RaiseEvent SetDwgVariable(Me, ChpDwgPrefixLayer.Text)
        m_DwgPreFixLayer = Me.ChpDwgPrefixLayer.Text
        BtnAppliquePrefix.Enabled = False
        RefreshGridsDb(False)
        RefreshGridsDwg(False)
        ' The drawing data is flagged as changed after the grids are refreshed with the new
        ' prefix. The message then appears only if the drawing dataset holds unaccepted changes.
        DataDwgChanged = True
        If Not Ds_DwgCadNorm Is Nothing Then
            If Ds_DwgCadNorm.CadNorm_Alias.Rows.Count > 0 Then
                Dim Datachanges As CadNormDatas = CType(Ds_DwgCadNorm.GetChanges, CadNormDatas)
                If Not Datachanges Is Nothing Then
                    MessageBox.Show("Les valeurs ont changés", "Préférences", MessageBoxButtons.OK)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' m_FormLoaded keeps this from reacting while the form fills its controls. An empty drawing
    ''' prefix falls back to DefaultPreFixLayer.
    ''' </summary>
    Private Sub ChpdwgPrefixLayer_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpDwgPrefixLayer.ValueChanged
        If m_FormLoaded Then
            If Me.ChpDwgPrefixLayer.Text = String.Empty Then
                DwgPreFixLayer = DefaultPreFixLayer
            Else
                DwgPreFixLayer = Me.ChpDwgPrefixLayer.Text
            End If
            Me.BtnAppliquePrefix.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the drawing prefix handler: editing the default prefix recomputes
    ''' DwgPreFixLayer, as it is used when the drawing prefix is empty, and re-enables Apply.
    ''' </summary>
    Private Sub ChpDefaultPreFixLayer_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpDefaultPreFixLayer.ValueChanged
        If m_FormLoaded Then
            If Me.ChpDwgPrefixLayer.Text = String.Empty Then
                DwgPreFixLayer = DefaultPreFixLayer
            Else
                DwgPreFixLayer = Me.ChpDwgPrefixLayer.Text
            End If
            Me.BtnAppliquePrefix.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles both checkboxes and copies both states into the fields, whichever one changed. The
    ''' registry is written only when Apply is pressed.
    ''' </summary>
    Private Sub CkPrefixLayer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkUsePrefixLayer.CheckedChanged, CkUseCategoriePrefix.CheckedChanged
        If m_FormLoaded Then
            Me.BtnAppliquePrefix.Enabled = True
            m_UseCatPreFixLayer = Me.CkUseCategoriePrefix.Checked
            m_UsePreFixLayer = Me.CkUsePrefixLayer.Checked
        End If
    End Sub

    ''' <summary>
    ''' Runs in addition to CkPrefixLayer_CheckedChanged for the same checkbox. When category
    ''' prefixes are used, both fixed prefix fields are disabled.
    ''' </summary>
    Private Sub CkUseCategoriePrefix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkUseCategoriePrefix.CheckedChanged
        If m_FormLoaded Then
            Me.ChpDefaultPreFixLayer.Enabled = Not CkUseCategoriePrefix.Checked
            Me.ChpDwgPrefixLayer.Enabled = Not CkUseCategoriePrefix.Checked
        End If
    End Sub

    Private Function SyncDbLayersCadNorm() As Integer

    End Function

    Private Function ExistDwgLayerName(ByVal LayerName As String) As Boolean

    End Function

    ''' <summary>
    ''' Re-applies the current sort on the first band of both drawing group lists, so rows edited
    ''' since the last sort move back into order.
    ''' </summary>
    Private Sub LblDwgLstGroupe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblDwgLstGroupe.Click
        Me.LstDwgGroupe.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
        Me.GridDwgGroupeToAlias.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
    End Sub

    ''' <summary>
    ''' Same re-sort as LblDwgLstGroupe_Click, applied to the database group lists.
    ''' </summary>
    Private Sub LblDbLstGroupe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblDbLstGroupe.Click
        Me.LstDbGroupe.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
        Me.GridDbGroupeToAlias.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
    End Sub


#End Region

End Class
