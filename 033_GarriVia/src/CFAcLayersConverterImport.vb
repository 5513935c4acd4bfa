' Lets the user pick layer-conversion entries from an XML data set and hand them back as a new
' data set. The form loads the XML file named by XmlDataFile once, when it is first shown, into
' the designer-bound set Ds_AcLyConvert. The layers grid shows that set, and the form's size and
' chosen option are restored from the registry on load. On import, the form fills m_DataSetImport
' from all models, from the current model, or from the selected grid rows, and the caller reads it
' through DataSet after the form is hidden or closed. For a selected-rows import, the caller
' should set ModelToImport first, because that name is written into every copied row.
Option Compare Text
Option Explicit On

Imports System.IO

Imports SSAwInfragisticsShared
Imports TelreNex


Public Class CFAcLayersConverterImport

    ''' <summary>
    ''' Stays False until the first Shown event has run, so the title, the French grid resources and
    ''' the XML load happen only on the first showing.
    ''' </summary>
    Private FormLoaded As Boolean
    Private FormLoadError As Boolean
    Private FormAcadShowMode As Boolean
    Private uToolTipGridLayers As ToolTipGridLyConvert = Nothing
    ''' <summary>
    ''' Becomes True only when the XML file existed and was read without error.
    ''' </summary>
    Private m_DataLoaded As Boolean
    ''' <summary>
    ''' Path of the XML file loaded in Form_Shown. If it is empty or the file does not exist,
    ''' nothing is loaded.
    ''' </summary>
    Private m_XmlDataFile As String
    ''' <summary>
    ''' Starts as an empty set. An import replaces it, and DataSet returns whichever instance it
    ''' holds at that point.
    ''' </summary>
    Private m_DataSetImport As New DsAcLyConvert
    Private m_SelType As LySelType
    ''' <summary>
    ''' Model name given to the model row and to every layer row built by GetSelLayers.
    ''' </summary>
    Private m_ModelToImport As String

#Region " Form Designers "

    ''' <summary>
    ''' Runs before Form_Shown, so the registry size and option are applied before the form appears.
    ''' The tooltips are rebuilt on every load, but the title and resources are set only while
    ''' FormLoaded is still False.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If FormLoaded = False Then
            'charge la resource correspondante
            Me.Text = " Importe des éléments de Convertisseur de Calques"
            CsGridRessources.SetResourceFrench()
        End If

        GetRegValues()
        InitToolTipGrid(True)

        ' Panels are found by key, so the designer must define panels keyed Status and
        ' ProgressBar.
        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' Lets the form finish painting before the XML read blocks the UI thread.
        Application.DoEvents()
        Try
            If FormLoaded = False Then
                StatusBar.Panels("Status").Text = "Veuillez Patienter, chargement des listes..."
                If m_XmlDataFile <> String.Empty Then
                    If File.Exists(m_XmlDataFile) Then
                        Ds_AcLyConvert.ReadXml(m_XmlDataFile)
                        m_DataLoaded = True
                    End If
                End If
            End If
            ' An exception in the read skips this line, so FormLoaded stays False and the load is
            ' tried again on the next showing.
            FormLoaded = True

        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation de CadNorm !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            ' Runs whether or not the read failed, so the wait message never stays on screen.
            StatusBar.Panels("Status").Text = ""
        End Try
    End Sub
#End Region

#Region "Init Grid Tooltips"
    ''' <summary>
    ''' Wraps GridLayers and the tooltip manager in a new helper. One flag turns on tips for the
    ''' edit button, the grid, the headers, the rows and the cells together.
    ''' </summary>
    Private Sub InitToolTipGrid(ByVal EnabledTips As Boolean)
        uToolTipGridLayers = New ToolTipGridLyConvert(GridLayers, UltraToolTipManager)
        With uToolTipGridLayers
            .EnabledEditButton = EnabledTips
            .EnabledGrid = EnabledTips
            .EnabledHeader = EnabledTips
            .EnabledRow = EnabledTips
            .EnabledCell = EnabledTips
        End With
    End Sub
#End Region

#Region "Functions"

    ''' <summary>
    ''' Clears the column filters of every band, then refreshes the grid without reloading its rows.
    ''' </summary>
    Private Sub ClearAllFilters(ByVal RefreshGrids As Boolean)
        Dim LyBandEnumerator As Infragistics.Win.UltraWinGrid.BandEnumerator
        LyBandEnumerator = GridLayers.DisplayLayout.Bands.GetEnumerator
        With LyBandEnumerator
            Do While .MoveNext
                .Current.ColumnFilters.ClearAllFilters()
            Loop
        End With
        RefreshGridLayers(False)
    End Sub

    ''' <summary>
    ''' Commits any pending cell edit to the data source first, so a reload does not discard it. It
    ''' then reapplies the sort, refreshes the enabled state of the lists and shows the row count in
    ''' the grid caption.
    ''' </summary>
    Private Sub RefreshGridLayers(ByVal ReloadData As Boolean)
        StatusBar.Panels("Status").Text = "Actualise les listes..."
        StatusBar.Refresh()
        GridLayers.UpdateData()
        If ReloadData Then GridLayers.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.ReloadData)
        ' The argument False reapplies the existing sort without regrouping.
        GridLayers.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
        GridLayers.Refresh()

        EnabledDbList()
        GridLayers.Text = "Liste des noms de Calques à convertir (" & GridLayers.Rows.Count.ToString & ")"
        StatusBar.Panels("Status").Text = ""
    End Sub

    ''' <summary>
    ''' Reloads the rows, then enables the model combo and the grid only when the model table has at
    ''' least one row. With no models, both stay disabled, and LimitToList is switched off along
    ''' with them.
    ''' </summary>
    Private Sub EnabledDbList()
        GridLayers.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.ReloadData)
        Dim HasModels As Boolean
        HasModels = Ds_AcLyConvert.CadNorm_LyConvert_Model.Count > 0
        CbModel.Enabled = HasModels
        CbModel.LimitToList = HasModels
        GridLayers.Enabled = HasModels
    End Sub


    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property XmlDataFile() As String
        Get
            Return (Me.m_XmlDataFile)
        End Get
        Set(ByVal Value As String)
            Me.m_XmlDataFile = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property OptionImport() As LySelType
        Get
            ' Casts the checked option index straight to LySelType, so the enum values must match
            ' the option order, with index 0 as the first option.
            Return (CType(Me.OptImportItem.CheckedIndex, LySelType))
        End Get
        Set(ByVal Value As LySelType)
            Me.OptImportItem.CheckedIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the empty set, the loaded set, or a filtered copy, depending on the last import, and
    ''' is read after the dialog returns.
    ''' </summary>
    Public ReadOnly Property DataSet() As DsAcLyConvert
        Get
            Return (Me.m_DataSetImport)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public WriteOnly Property ModelToImport() As String
        Set(ByVal Value As String)
            Me.m_ModelToImport = Value
        End Set
    End Property

    Private Sub SetValues()


    End Sub

    Private Sub GetRegValues()
        ' The stored width and height default to the form's MinimumSize, and the option index
        ' defaults to 0, when no value is stored yet.
        Me.Width = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.CURRENT_USER, "SSLAYERCONVERTER", "DlgImportWidth", Me.MinimumSize.Width, False)
        Me.Height = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.CURRENT_USER, "SSLAYERCONVERTER", "DlgImportHeight", Me.MinimumSize.Height, False)
        Me.OptImportItem.CheckedIndex = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.CURRENT_USER, "SSLAYERCONVERTER", "DlgImportLySelType", 0, False)
    End Sub

    ''' <summary>
    ''' Called only from the import button, so cancelling does not save the size or the option.
    ''' </summary>
    Private Sub SetRegValues()
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.CURRENT_USER, "SSLAYERCONVERTER", "DlgImportWidth", Me.Width, False)
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.CURRENT_USER, "SSLAYERCONVERTER", "DlgImportHeight", Me.Height, False)
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.CURRENT_USER, "SSLAYERCONVERTER", "DlgImportLySelType", Me.OptImportItem.CheckedIndex, False)
    End Sub

    ''' <summary>
    ''' Shared by both binding sources. Any binding that does not end in success shows its ErrorText
    ''' in a message box.
    ''' </summary>
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As BindingCompleteEventArgs) Handles _
    BdsModelToListLayers.BindingComplete, BdsModel.BindingComplete
        ' If the Binding throws an exception, display an error message.

        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate Then
            Dim CanSave As Boolean = (e.BindingCompleteState = BindingCompleteState.Success) And Not e.Binding.Control.BindingContext.IsReadOnly
        End If
        If e.BindingCompleteState <> BindingCompleteState.Success Then MessageBox.Show("PartNumberBinding: " & e.ErrorText)
    End Sub

    ''' <summary>
    ''' Runs when the current model changes. After the model filter is applied, it refreshes the row
    ''' count in the grid caption and clears the status text.
    ''' </summary>
    Private Sub BdsModel_PositionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BdsModel.PositionChanged
        Dim CurBds As BindingSource
        CurBds = CType(sender, BindingSource)

        Try
            If CurBds.Count > 0 Then
                Dim ModelRow As DataRowView
                Dim CurRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow
                ModelRow = CType(CurBds.Current, DataRowView)

                If ModelRow IsNot Nothing Then
                    CurRow = CType(ModelRow.Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                End If
            End If
            StatusBar.Panels("Status").Text = String.Empty
            GridLayers.Text = "Liste des noms de Calques à convertir (" & GridLayers.Rows.Count.ToString & ")"
        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbCrLf & ex.Message, "Binding_PositionChanged Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the caption count in step with any add, delete or reset in either binding source.
    ''' </summary>
    Private Sub Bds_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsModelToListLayers.ListChanged, BdsModel.ListChanged
        GridLayers.Text = "Liste des noms de Calques à convertir (" & GridLayers.Rows.Count.ToString & ")"
    End Sub

    ''' <summary>
    ''' Both buttons share this handler, and the sender's control Name picks the action. In show
    ''' mode the form is hidden rather than closed, so it can be shown again with its loaded data.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnImporte.Click

        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnImporte"
                ' The size and option are written before the data is collected, so they are saved
                ' even if collecting fails.
                SetRegValues()
                m_SelType = CType(Me.OptImportItem.CheckedIndex, LySelType)
                Select Case m_SelType
                    Case LySelType.AllModel
                        ' The form's own loaded set is handed over as the same instance, so the
                        ' caller sees every model and layer, along with any edits made in the
                        ' grid.
                        m_DataSetImport = Ds_AcLyConvert
                    Case LySelType.CurModel
                        GetModelToImport()
                    Case LySelType.SelLayers
                        GetSelLayers()
                End Select
                If FormAcadShowMode Then
                    Me.Hide()
                Else
                    Me.Close()
                End If

            Case "BtnAnnuler"
                If FormAcadShowMode Then
                    Me.Hide()
                Else
                    Me.Close()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The result starts as False and becomes True when any item's DataValue equals the index. An
    ''' exception, such as a DataValue that cannot convert to Integer, ends the scan and returns the
    ''' value reached so far.
    ''' </summary>
    Private Function ExistColor(ByVal IntColorIndex As Integer) As Boolean
        Try
            For i As Integer = 0 To ACIColorList.Items.Count - 1
                If CType(Me.ACIColorList.Items(i).DataValue, Integer) = IntColorIndex Then ExistColor = True
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Looks for a row-scrollbar element among the grid's rendered UI elements, so the answer
    ''' reflects the current layout and size of the grid.
    ''' </summary>
    Public Function HasVertScrollBar(ByVal UG As Infragistics.Win.UltraWinGrid.UltraGrid) As Boolean
        'Returns True or False depending on whether the vertical scrollbar is present.
        If UG.DisplayLayout.UIElement.GetDescendant(GetType(Infragistics.Win.UltraWinGrid.RowScrollbarUIElement)) IsNot Nothing Then
            HasVertScrollBar = True
        Else
            HasVertScrollBar = False
        End If
    End Function

    ''' <summary>
    ''' Band 0 is configured first, then the scrolling and auto-fit for the whole layout. A missing
    ''' column key throws inside GridLayersInitBand_0 and is reported here.
    ''' </summary>
    Private Sub Grids_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridLayers.InitializeLayout
        Try
            GridLayersInitBand_0(e.Layout.Bands(0))
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each column is found by key, so the bound table must have every key named here. Hidden
    ''' columns that are also excluded from the column chooser cannot be shown by the user.
    ''' </summary>
    Private Sub GridLayersInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
        GridLayers.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        ' Hidden but still filterable and sorted ascending, because the binding source already
        ' limits the grid to one model.
        With GridBand.Columns("ModelName")
            .Header.Caption = "Modèle"
            .Header.ToolTipText = "Nom du Modèle"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
            .Width = 75
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With

        With GridBand.Columns("ItemUse")
            .Hidden = True
            .Header.Caption = "Type"
            .Width = 100
            .MinWidth = 100
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With

        With GridBand.Columns("CadNorm")
            .Header.Caption = "CadNorm"
            .Header.ToolTipText = "CadNorm"
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
            .Width = 150
            .MinWidth = 150
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With
        With GridBand.Columns("AliasName")
            .Header.Caption = "Alias CVS"
            .Header.ToolTipText = "Nom de l'Alias converti"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
            .Width = 150
            .MinWidth = 150
        End With

        With GridBand.Columns("LayerName")
            .Header.Caption = "Nom du calque"
            .Header.ToolTipText = "Nom du calque converti"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 250
            .MinWidth = 250
        End With

        With GridBand.Columns("cLayerName")
            .Header.Caption = "Nom du calque à convertir"
            .Header.ToolTipText = "Nom du calque à convertir"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 250
        End With

        With GridBand.Columns("Description")
            .Header.Caption = "Description"
            .Header.ToolTipText = "Description"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 150
        End With

        With GridBand.Columns("ColorIndex")
            .Header.Caption = "Couleur"
            .Header.ToolTipText = "Couleur du calque de l'Alias"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 75
            ' Cell values are shown and edited through the ACI colour list. ExistColor checks
            ' values against the same list.
            .EditorComponent = ACIColorList
            .LockedWidth = True
        End With

        With GridBand.Columns("Freeze")
            .Header.Caption = "Geler"
            .Header.ToolTipText = "Geler"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
            ' The Freeze, Lock and LayerOn columns each use their own check editor. LockedWidth
            ' stops the user from resizing them.
            .EditorComponent = CheckFreeze
            .LockedWidth = True
        End With

        With GridBand.Columns("Lock")
            .Header.Caption = "Verrouillé"
            .Header.ToolTipText = "Verrouillé"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
            .EditorComponent = CheckLocked
            .LockedWidth = True
        End With

        With GridBand.Columns("LayerOn")
            .Header.Caption = "Activé"
            .Header.ToolTipText = "Activé"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 50
            .EditorComponent = CheckActive
            .LockedWidth = True
        End With

        With GridBand.Columns("LineType")
            .Header.Caption = "Type de ligne"
            .Header.ToolTipText = "Type de ligne"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 120
            .LockedWidth = True
        End With

        With GridBand.Columns("LineWeight")
            .Header.Caption = "Epaisseur de ligne"
            .Header.ToolTipText = "Epaisseur de ligne"
            .Hidden = False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 120
            .EditorComponent = CbLineWeight
            .LockedWidth = True
        End With

        With GridBand.Columns("Modified")
            .Header.Caption = "Mofifié"
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 60
            .LockedWidth = True
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With

        With GridBand.Columns("Create")
            .Header.Caption = "Create"
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 60
            .LockedWidth = True
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With

        With GridBand.Columns("Id")
            .Header.Caption = "Id"
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 60
            .LockedWidth = True
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With

        With GridBand.Columns("Owner")
            .Header.Caption = "Owner"
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 60
            .LockedWidth = True
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With

        With GridBand.Columns("DoNotDelete")
            .Header.Caption = "DoNotDelete"
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 60
            .LockedWidth = True
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With

        With GridBand.Columns("DoNotModify")
            .Header.Caption = "DoNotModify"
            .Hidden = True
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 60
            .LockedWidth = True
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With

        ' Rows cannot be added or deleted here. The grid only shows entries for selection and
        ' property edits.
        With GridBand.Override
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            .AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
            ' Synchronized sizing keeps the column widths consistent across bands when the user
            ' resizes one.
            .AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
            .AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand

            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree

            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
            .SelectedRowAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
            .SelectedRowAppearance.ForeColor = System.Drawing.Color.White
            .RowAlternateAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            .RowAlternateAppearance.ForeColor = System.Drawing.Color.Black

            'Propriétés concernant le filtrage
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            ' A yellow filter row appears under the headers. Each operand is a drop-down, the
            ' default operator is StartsWith, and filtering reapplies on every cell change rather
            ' than when the cell is left.
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.DropDownList
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.All
            .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = System.Drawing.Color.LightYellow
        End With
    End Sub

    ''' <summary>
    ''' Shows the number of selected rows in the status bar whenever the selection changes.
    ''' </summary>
    Private Sub Grids_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles _
        GridLayers.AfterSelectChange
        Dim CurGrid As Infragistics.Win.UltraWinGrid.UltraGrid

        CurGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim ActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow = CurGrid.ActiveRow
        StatusBar.Panels("Status").Text = CurGrid.Selected.Rows.Count.ToString & " élément(s) sélectionné(s) dans la liste..."
    End Sub

    ''' <summary>
    ''' Gives LayerName whatever width the other visible columns leave, minus 39 when the vertical
    ''' scrollbar is shown and 23 when it is not. For example, a grid 1400 wide whose other visible
    ''' columns total 1015 gets LayerName = 1400 - 1015 - 23 = 362.
    ''' </summary>
    Private Sub Grids_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLayers.Resize
        Dim CurGrid As Infragistics.Win.UltraWinGrid.UltraGrid
        CurGrid = CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid)

        Dim GridWidth As Integer
        Dim ColToResizeWidth As Integer

        If CurGrid.DisplayLayout.Bands(0).Columns.Count > 0 Then
            GridWidth = GridLayers.Width
            Dim CurCol As Infragistics.Win.UltraWinGrid.UltraGridColumn
            Dim ColumnEnumerator As Infragistics.Win.UltraWinGrid.ColumnEnumerator = CurGrid.DisplayLayout.Bands(0).Columns.GetEnumerator

            While ColumnEnumerator.MoveNext
                CurCol = ColumnEnumerator.Current
                If CurCol.Hidden = False And CurCol.Key <> "LayerName" Then
                    ColToResizeWidth += CurCol.Width
                End If
            End While

            If HasVertScrollBar(GridLayers) Then
                ColToResizeWidth = GridWidth - ColToResizeWidth - 39
            Else
                ColToResizeWidth = GridWidth - ColToResizeWidth - 23
            End If

            ' The width is applied only when more than 75 is left. On a narrow grid, LayerName
            ' keeps its previous width and the grid scrolls instead.
            If ColToResizeWidth > 75 Then CurGrid.DisplayLayout.Bands(0).Columns("LayerName").Width = CInt(ColToResizeWidth)
        End If
    End Sub

    ''' <summary>
    ''' The items are set up only when the menu opens over a grid. Otherwise they keep their
    ''' previous state.
    ''' </summary>
    Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuGrid.Opening
        Dim CurContextMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)

        If TypeOf CurContextMenu.SourceControl Is Infragistics.Win.UltraWinGrid.UltraGrid Then
            Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = CType(CurContextMenu.SourceControl, Infragistics.Win.UltraWinGrid.UltraGrid)
            InitCtxGrid(CurContextMenu, Grid)
        End If
    End Sub

    ''' <summary>
    ''' The three selection items are disabled when the grid has no rows, while Actualise always
    ''' stays available.
    ''' </summary>
    Private Sub InitCtxGrid(ByVal CtxMenu As ContextMenuStrip, ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim CtxActualise As ToolStripItem = CtxMenu.Items("CtxActualise")
        With CtxActualise
            .Text = "Actualise"
            .Visible = True
            .Enabled = True
        End With
        Dim CtxSelNone As ToolStripItem = CtxMenu.Items("CtxSelNone")
        With CtxSelNone
            .Text = "Aucune Sélection"
            .Visible = True
            .Enabled = Grid.Rows.Count > 0
        End With
        Dim CtxSelAll As ToolStripItem = CtxMenu.Items("CtxSelAll")
        With CtxSelAll
            .Text = "Sélectionner Tout"
            .Visible = True
            .Enabled = Grid.Rows.Count > 0
        End With
        Dim CtxSelInverse As ToolStripItem = CtxMenu.Items("CtxSelInverse")
        With CtxSelInverse
            .Text = "Sélection Inverse"
            .Visible = True
            .Enabled = Grid.Rows.Count > 0
        End With
    End Sub

    ''' <summary>
    ''' The target grid is the menu's source control when that is a grid. When the menu opened over
    ''' a child control of a grid, such as an embedded editor, the parent grid is used instead and
    ''' takes precedence.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxActualise.Click, CtxSelAll.Click, CtxSelNone.Click, CtxSelInverse.Click
        Dim CurItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim CtxMenu As ContextMenuStrip = CType(CurItem.Owner, ContextMenuStrip)

        If TypeOf CtxMenu.SourceControl Is Infragistics.Win.UltraWinGrid.UltraGrid Or TypeOf CtxMenu.SourceControl.Parent Is Infragistics.Win.UltraWinGrid.UltraGrid Then
            Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = Nothing
            ' Catch event source
            If TypeOf CtxMenu.SourceControl Is Infragistics.Win.UltraWinGrid.UltraGrid Then
                Grid = CType(CtxMenu.SourceControl, Infragistics.Win.UltraWinGrid.UltraGrid)
            End If

            ' Catch context menu source
            If TypeOf CtxMenu.SourceControl.Parent Is Infragistics.Win.UltraWinGrid.UltraGrid Then
                Grid = CType(CtxMenu.SourceControl.Parent, Infragistics.Win.UltraWinGrid.UltraGrid)
            End If

            Dim CtxName As String = CurItem.Name
            Select Case CtxName
                Case "CtxSelNone"
                    Grid.Selected.Rows.Clear()

                Case "CtxSelAll"
                    ' Rows.All returns an object array, which is cast to a row array so the whole
                    ' set can be added in one call.
                    Grid.Selected.Rows.AddRange(CType(Grid.Rows.All, Infragistics.Win.UltraWinGrid.UltraGridRow()))

                Case "CtxSelInverse"
                    ' Events are suspended while the rows are toggled, so selection-change
                    ' handlers do not run once per row. Rows hidden by a filter keep their
                    ' selection state.
                    Grid.EventManager.AllEventsEnabled = False
                    For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In Grid.Rows
                        If Not row.IsFilteredOut Then row.Selected = Not row.Selected
                    Next
                    Grid.EventManager.AllEventsEnabled = True
            End Select
            ' Actualise is handled here, after the selection cases, and reloads the grid from its
            ' data source.
            CtxMenuGridLayers(CurItem, Grid)
        End If
    End Sub

    Private Sub CtxMenuGridLayers(ByVal CtxItem As ToolStripMenuItem, ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid)
        Select Case CtxItem.Name
            Case "CtxActualise"
                RefreshGridLayers(True)
        End Select
    End Sub


    Private Sub GetModelToImport()
        Try
            ' A fresh set is started first so that importing the current model twice does not
            ' accumulate rows, and the loaded set handed over by an all-models import is left intact.
            m_DataSetImport = New DsAcLyConvert

            ' Copies the current model row of BdsModel by value into the fresh set. If no model is
            ' current, the cast fails and the error message is shown.
            Dim ModelRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow = CType(CType(Me.BdsModel.Current, DataRowView).Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
            Dim NewRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow
            NewRow = CType(m_DataSetImport.CadNorm_LyConvert_Model.NewRow, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
            NewRow.ItemArray = ModelRow.ItemArray
            m_DataSetImport.CadNorm_LyConvert_Model.Rows.Add(NewRow)

            ' Single quotes are doubled for the DataTable filter syntax. For example, a model
            ' named A'B gives the filter ModelName='A''B'.
            Dim DataLayer As DsAcLyConvert.CadNorm_LyConvertRow() = CType(Ds_AcLyConvert.CadNorm_LyConvert.Select("ModelName='" & ModelRow.ModelName.Replace("'", "''") & "'"), DsAcLyConvert.CadNorm_LyConvertRow())
            If DataLayer.Length > 0 Then
                Dim NewLayerRow As DsAcLyConvert.CadNorm_LyConvertRow
                For Each row As DsAcLyConvert.CadNorm_LyConvertRow In DataLayer
                    NewLayerRow = CType(m_DataSetImport.CadNorm_LyConvert.NewRow, DsAcLyConvert.CadNorm_LyConvertRow)
                    ' ItemArray copies the column values, so the new row belongs only to
                    ' m_DataSetImport and stays independent of the grid's set.
                    NewLayerRow.ItemArray = row.ItemArray
                    m_DataSetImport.CadNorm_LyConvert.Rows.Add(NewLayerRow)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de la collecte des données !.", "GetModelToImport", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' With no selected rows, the result is an empty set with no model row. Otherwise it holds one
    ''' model row named m_ModelToImport with an empty description.
    ''' </summary>
    Private Sub GetSelLayers()
        Try
            m_DataSetImport = New DsAcLyConvert
            If GridLayers.Selected.Rows.Count > 0 Then
                Dim NewModelRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow = CType(m_DataSetImport.CadNorm_LyConvert_Model.NewRow, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                NewModelRow.ModelName = m_ModelToImport
                NewModelRow.Description = String.Empty
                m_DataSetImport.CadNorm_LyConvert_Model.Rows.Add(NewModelRow)

                For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In GridLayers.Selected.Rows
                    Dim DataRow As DataRowView = CType(row.ListObject, DataRowView)
                    Dim LayerRow As DsAcLyConvert.CadNorm_LyConvertRow = CType(m_DataSetImport.CadNorm_LyConvert.NewRow, DsAcLyConvert.CadNorm_LyConvertRow)
                    LayerRow.ItemArray = DataRow.Row.ItemArray
                    ' Set after the ItemArray copy, which brings in the source row's ModelName, so
                    ' every copied layer is moved under the imported model name.
                    LayerRow.ModelName = m_ModelToImport
                    m_DataSetImport.CadNorm_LyConvert.Rows.Add(LayerRow)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de la collecte des données !.", "GetSelLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
End Class
