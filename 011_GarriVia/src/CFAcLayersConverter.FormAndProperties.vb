' Lets the user keep named conversion models, each a list of layer rename rules, edit their rows
' in a grid, and turn those rows into a LayerColl for the caller. On load and first show it
' restores the window size, the last model and three option checkboxes from the current-user
' registry key SSLAYERCONVERTER, then fills the lists. Binding and list events set DataChanged,
' which turns the update buttons on and drives the save prompt on close. OK fills
' LayerCollToConvert with the selected rows, while Apply builds it from every row and, in Acad
' show mode, raises Appliquer. FormAcadShowMode decides whether the buttons hide the form or close
' it. Option Compare Text makes the plain string comparisons in this file case-insensitive.
Option Compare Text

Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports TelreNex.sTypeDatas

Imports MelviBex
Imports MelviBex.CsRegistre
Imports MelviBex.RegRootKey
Imports TelreNex
Imports TelreNex.CsAcDatasOleDbServer
Imports MelviBex.TypeCadNorm
Imports System.IO.File
Imports RenteNor.SSAcNormesExtensions
Imports Microsoft.Win32
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc

''' <summary>
''' Description de CADNORM_LYCONVERT.
''' </summary>
Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On CloseReason.None, an OK result saves the registry and offers to save the data, a Cancel
    ''' result saves only the registry, and any other result does nothing. A user close does both
    ''' steps. Any other close reason skips them all.
    ''' </summary>
    Private Sub Form_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case System.Windows.Forms.CloseReason.None
                Select Case MyBase.DialogResult
                    Case System.Windows.Forms.DialogResult.OK
                        SetRegValues()
                        DataModified()
                    Case System.Windows.Forms.DialogResult.Cancel
                        SetRegValues()
                End Select
            Case System.Windows.Forms.CloseReason.UserClosing
                ' Abort lets the caller tell a window-frame close apart from OK or Cancel.
                MyBase.DialogResult = System.Windows.Forms.DialogResult.Abort
                SetRegValues()
                DataModified()
        End Select
    End Sub

#Region "Initialisation de la Grille et les Listes"

    ''' <summary>
    ''' The title and the grid's French resources are set only before the first full show has
    ''' completed. Tooltips and the status bar are reset on every load.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not FormLoaded Then
            MyBase.Text = " CadNormes - Convertisseur de Calques"

            SSAwInfragisticsShared.CsGridRessources.SetResourceFrench()
        End If
        ' A new tooltip helper replaces uToolTipGridLayers on each call, with every tip type
        ' switched on.
        InitToolTipGrid(True)
        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0

    End Sub

    ''' <summary>
    ''' DoEvents lets the form paint before the slow list work starts. GetRegValues must run before
    ''' the model reselection at the end, because that step reads m_CurModelName. The first show
    ''' does the full setup. Later shows of a hidden form only refresh the colour and lineweight
    ''' lists.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        System.Windows.Forms.Application.DoEvents()
        SetLstLayers()
        GetRegValues()
        Try
            If Not FormLoaded Then

                ' Filling the lists fires binding events that would set DataChanged, so the flag
                ' is cleared here and again in Finally.
                DataChanged = False
                StatusBar.Panels("Status").Text = "Veuillez Patienter, chargement des listes..."
                System.Windows.Forms.Application.DoEvents()
                ' The Continuous default line type for new grid rows is applied only outside Acad
                ' show mode.
                If Not FormAcadShowMode Then GridLayers.DisplayLayout.Bands(0).Columns("LineType").DefaultCellValue = "Continuous"

                ' For an SQL Server source the field shows the database name, otherwise the XML
                ' file path. In both branches the delete button is enabled only when at least one
                ' model exists.
                If m_DataLyConvertType = sTypeDatas.SqlServer Then
                    ChpFileXmlData.Text = CsAcDatasOleDbServer.SharedAcDatasServer.DataBaseName

                    If CbModel.Rows.Count > 0 Then
                        BtnDeleteModel.Enabled = True
                    Else
                        BtnDeleteModel.Enabled = False
                    End If

                Else
                    ChpFileXmlData.Text = m_DataXmlFile
                    If CbModel.Rows.Count > 0 Then
                        BtnDeleteModel.Enabled = True
                    Else
                        BtnDeleteModel.Enabled = False
                    End If
                End If

                ListGridsColor()
                ListLineWeight()
                GridLayers.Refresh()

                SetValues()
                FormLoaded = True

            Else
                StatusBar.Panels("Status").Text = "Actualise les listes..."
                StatusBar.Refresh()

                ListGridsColor()
                ListLineWeight()
                StatusBar.Panels("Status").Text = ""
            End If
            ' ShowMessage is False, so a remembered model that no longer exists is skipped
            ' silently. The name match is case-insensitive.
            If ExistModelName(m_CurModelName, False) Then
                For Each Row As UltraGridRow In CbModel.Rows
                    If Row.Cells("ModelName").Text = m_CurModelName Then Row.Selected = True
                Next
            End If
        Catch ex As Exception
            ' Any failure shows the same generic message; the exception text is not shown.
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation de CadNorm !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block clears the flag and status even when setup fails partway.
            DataChanged = False
            StatusBar.Panels("Status").Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' The single argument switches every tooltip kind on or off together.
    ''' </summary>
    Private Sub InitToolTipGrid(ByVal EnabledTips As Boolean)
        uToolTipGridLayers = New ToolTipGridLyConvert(GridLayers, UltraToolTipManager) With {
            .EnabledEditButton = EnabledTips,
            .EnabledGrid = EnabledTips,
            .EnabledHeader = EnabledTips,
            .EnabledRow = EnabledTips,
            .EnabledCell = EnabledTips}


    End Sub

    ''' <summary>
    ''' Clears the column filters on every band, then rebuilds the grid through RefreshGridLayers.
    ''' </summary>
    Private Sub ClearAllFilters(ByVal RefreshGrids As Boolean)
        For Each Band In GridLayers.DisplayLayout.Bands
            Band.ColumnFilters.ClearAllFilters()
        Next
        RefreshGridLayers()
    End Sub

    ''' <summary>
    ''' UpdateData commits pending cell edits before the optional reload, so a reload does not drop
    ''' them. The sort is then reapplied, control states are recomputed and the binding source edit
    ''' is ended.
    ''' </summary>
    Private Sub RefreshGridLayers(Optional ByVal ReloadData As Boolean = False)
        StatusBar.Panels("Status").Text = "Actualise les listes..."
        StatusBar.Refresh()

        ListColor()
        GridLayers.UpdateData()

        If ReloadData Then GridLayers.Rows.Refresh(RefreshRow.ReloadData)

        ' RefreshSort(False) reapplies band 0's sort to the current rows.
        GridLayers.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
        GridLayers.Refresh()
        EnabledDbList()
        BdsModelToListLayers.EndEdit()
        ' The caption ends with the row count, so 12 rows give "(12)".
        GridLayers.Text = "Liste des noms de Calques à convertir (" & GridLayers.Rows.Count.ToString & ")"

        StatusBar.Panels("Status").Text = ""
    End Sub

    ''' <summary>
    ''' Reloads the grid rows from the data source before the model count decides the control
    ''' states.
    ''' </summary>
    Private Sub EnabledDbList()
        GridLayers.Rows.Refresh(RefreshRow.ReloadData)
        ' These controls follow whether the model table has any rows, except the add button,
        ' which stays enabled. LimitToList is enforced only when at least one model exists.
        Dim HasModels As Boolean = Ds_AcLyConvert.CadNorm_LyConvert_Model.Count > 0
        CbModel.Enabled = HasModels
        CbModel.LimitToList = HasModels
        GridLayers.Enabled = HasModels
        BtnDeleteModel.Enabled = HasModels
        BtnAddModel.Enabled = True
    End Sub

#End Region

#Region "Proprietes"

    Public Property VersionDataBase() As String
        Get
            Return m_VersionDataBase
        End Get
        Set(ByVal value As String)
            m_VersionDataBase = value
        End Set
    End Property

    Public Property DataType() As sTypeDatas
        Get
            Return m_DataLyConvertType
        End Get
        Set(ByVal value As sTypeDatas)
            m_DataLyConvertType = value
        End Set
    End Property

    ''' <summary>
    ''' The setter does not store the value directly; it passes it to LoadDatas. The getter returns
    ''' Ds_AcLyConvert.
    ''' </summary>
    Public Property DataSetDatas() As TelreNex.DsAcLyConvert
        Get
            Return Ds_AcLyConvert
        End Get
        Set(ByVal value As TelreNex.DsAcLyConvert)
            LoadDatas(value)
        End Set
    End Property

    ''' <summary>
    ''' Like DataSetDatas, the setter goes through LoadCadNormDatas and the getter returns
    ''' Ds_AcCadNorm.
    ''' </summary>
    Public Property DataSetCadNorm() As TelreNex.DsAcCadNorm
        Get
            Return Ds_AcCadNorm
        End Get
        Set(ByVal value As TelreNex.DsAcCadNorm)
            LoadCadNormDatas(value)
        End Set
    End Property

    Public Property DataConnection() As OleDbConnection
        Get
            Return m_CnDatas
        End Get
        Set(ByVal value As OleDbConnection)
            m_CnDatas = value
        End Set
    End Property

    Public Property DataXmlFile() As String
        Get
            Return m_DataXmlFile
        End Get
        Set(ByVal value As String)
            m_DataXmlFile = value
        End Set
    End Property

    ''' <summary>
    ''' Besides the OK button caption, this mode decides whether OK and Cancel hide or close the
    ''' form, and whether Apply prompts and raises Appliquer.
    ''' </summary>
    Public Property ShowModeAc() As Boolean
        Get
            Return FormAcadShowMode
        End Get

        Set(ByVal value As Boolean)

            FormAcadShowMode = value
            If FormAcadShowMode Then
                BtnOk.Text = "O&k"
            Else
                BtnOk.Text = "&Fermer"
            End If
        End Set
    End Property

    Public Property LineTypeName() As String
        Get
            Return m_LineTypeName
        End Get

        Set(ByVal value As String)
            m_LineTypeName = value
        End Set
    End Property


    Public Property LayerColl() As LayerColl
        Get
            Return m_LayerColl
        End Get

        Set(ByVal value As LayerColl)
            m_LayerColl = value
        End Set
    End Property
    ''' <summary>
    ''' This is the collection that GetSelectedLayers and GetAllsLayers clear and refill, so reading
    ''' it returns the result of the last OK or Apply.
    ''' </summary>
    Public Property LayerCollToConvert() As LayerColl
        Get
            Return m_cLayerColl
        End Get

        Set(ByVal value As LayerColl)
            m_cLayerColl = value
        End Set
    End Property


    Public Property Test() As Boolean
        Get
            Return m_Test
        End Get

        Set(ByVal value As Boolean)
            m_Test = value
        End Set
    End Property


    Public Property OwnerIdent() As String
        Get
            Return m_OwnerIdent
        End Get

        Set(ByVal value As String)
            m_OwnerIdent = value
        End Set
    End Property


    ''' <summary>
    ''' Values set here are overwritten by GetRegValues when the form is shown.
    ''' </summary>
    Public Property MajLayers() As Boolean
        Get
            Return m_MajLayers
        End Get

        Set(ByVal value As Boolean)
            m_MajLayers = value
        End Set
    End Property

    Public Property PurgeLayers() As Boolean
        Get
            Return m_PurgeLayers
        End Get

        Set(ByVal value As Boolean)
            m_PurgeLayers = value
        End Set
    End Property

#End Region

#Region "Regions de Menu"

    Private Sub SetValues()
    End Sub

    ''' <summary>
    ''' Reads from SSLAYERCONVERTER under the current user. Size falls back to MinimumSize, the
    ''' model name to an empty string, the three layer options to True and DisplayReduced to False.
    ''' </summary>
    Private Sub GetRegValues()

        Me.Width = CsRegistre.GetRegDWORD(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "Width", Me.MinimumSize.Width, False)
        Me.Height = CsRegistre.GetRegDWORD(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "Height", Me.MinimumSize.Height, False)

        m_CurModelName = GetRegSZ(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "ModelName", "", False)

        m_MajLayers = CsRegistre.GetRegBOOL(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "MajLayers", True)
        m_PurgeLayers = CsRegistre.GetRegBOOL(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "PurgeLayers", True)
        m_IncludeLayer_0 = CsRegistre.GetRegBOOL(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "IncludeLayer_0", True)
        BdnDisplayReduced.Checked = CsRegistre.GetRegBOOL(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "DisplayReduced", False)

        ' The checkboxes mirror the fields, and SetRegValues later reads the checkboxes.
        CkPugeLayers.Checked = m_PurgeLayers
        CkMajLayers.Checked = m_MajLayers
        CkInclude_0.Checked = m_IncludeLayer_0
    End Sub

    ''' <summary>
    ''' Option values are taken from the checkboxes, not from m_MajLayers and the other fields, so
    ''' an unsaved checkbox change is still persisted. The model name is whatever text CbModel
    ''' shows.
    ''' </summary>
    Private Sub SetRegValues()

        CsRegistre.SetRegDWORD(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "Width", Me.Width, False)
        CsRegistre.SetRegDWORD(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "Height", Me.Height, False)

        CsRegistre.SetRegSZ(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "ModelName", CbModel.Text, False)

        CsRegistre.SetRegBOOL(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "DisplayReduced", BdnDisplayReduced.Checked, False)
        CsRegistre.SetRegBOOL(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "MajLayers", CkMajLayers.Checked, False)
        CsRegistre.SetRegBOOL(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "PurgeLayers", CkPugeLayers.Checked, False)
        CsRegistre.SetRegBOOL(REG_ROOTKEY_CURRENTUSER, "SSLAYERCONVERTER", "IncludeLayer_0", CkInclude_0.Checked, False)
    End Sub

    ''' <summary>
    ''' Only the grid's selected rows are copied. The collection is cleared first, so no selection
    ''' leaves it empty. cLayerName is the source layer and LayerName is the target name.
    ''' </summary>
    Private Sub GetSelectedLayers(ByVal Grid As UltraGrid)
        m_cLayerColl.Clear()
        If Grid.Rows.Count = 0 Then Exit Sub
        For Each Row As UltraWinGrid.UltraGridRow In Grid.Selected.Rows

            Dim Calque_Name As String = Row.Cells("cLayerName").Value.ToString
            Dim Calque_NewName As String = Row.Cells("LayerName").Value.ToString

            Dim NewLayerItem As New LayerItem
            With NewLayerItem
                .LayerName = Calque_Name
                .LayerNewName = Calque_NewName
                .ColorIndex = CShort(Row.Cells("ColorIndex").Value)
                .Freeze = CBool(Row.Cells("Freeze").Value)
                .LayerOn = CBool(Row.Cells("LayerOn").Value)
                .Lock = CBool(Row.Cells("Lock").Value)
                .LineType = CStr(Row.Cells("LineType").Value)
                .LineWeight = CInt(Row.Cells("LineWeight").Value)

                m_cLayerColl.Add(NewLayerItem)
            End With
        Next
    End Sub
    ''' <summary>
    ''' Walks every grid row and uses ItemUse to choose how it becomes a LayerItem. Rows with any
    ''' other ItemUse value are ignored, and the collection is cleared first.
    ''' </summary>
    Private Sub GetAllsLayers(ByVal Grid As UltraGrid)
        m_cLayerColl.Clear()
        Dim Row As UltraWinGrid.UltraGridRow
        Dim LayerItem As LayerItem = Nothing
        If Grid.Rows.Count = 0 Then Exit Sub
        For Each Row In Grid.Rows
            Dim Calque_Name As String = Row.Cells("cLayerName").Value.ToString
            Dim Calque_NewName As String = Row.Cells("LayerName").Value.ToString
            Dim ItemUse As clType = CType(Row.Cells("ItemUse").Value, clType)

            Select Case ItemUse

                ' A direct rule copies the row's own colour, state, line type and lineweight.
                Case clType.LayerName
                    LayerItem = New LayerItem
                    With LayerItem
                        .LayerName = Calque_Name
                        .LayerNewName = Calque_NewName
                        .ColorIndex = CShort(Row.Cells("ColorIndex").Value)
                        .Freeze = CBool(Row.Cells("Freeze").Value)
                        .LayerOn = CBool(Row.Cells("LayerOn").Value)
                        .Lock = CBool(Row.Cells("Lock").Value)
                        .LineType = CStr(Row.Cells("LineType").Value)
                        .LineWeight = CInt(Row.Cells("LineWeight").Value)
                        m_cLayerColl.Add(LayerItem)
                    End With

                ' An alias row is used only when CsAcCadNormes knows the alias, and the layer
                ' properties then come from the alias definition.
                Case clType.AliasName
                    Dim AliasName As String = Row.Cells("AliasName").Value.ToString
                    If CsAcCadNormes.ExistAliasName(AliasName) Then
                        LayerItem = CsAcCadNormes.GetAliasLayer(AliasName, "0", 7, clTypeLayerNorm, False)
                        ' The source name is set to this row's layer so the alias item renames it.
                        LayerItem.LayerName = Calque_Name
                        ' The item is skipped when the target name is empty or equals the source
                        ' name without regard to case. For example, source "MUR" with an alias
                        ' target of "mur" adds nothing.
                        If Not (Calque_Name = LayerItem.LayerNewName Or LayerItem.LayerNewName = String.Empty) Then m_cLayerColl.Add(LayerItem)
                    End If

            End Select
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Does nothing unless DataChanged is set. On Yes the flag is cleared only if UpdateDatas
    ''' returns True, so a failed save leaves it set. On No nothing is saved.
    ''' </summary>
    Private Sub DataModified()
        If Not DataChanged Then Exit Sub
        If MessageBox.Show("Des Modifications ont été apportées aux éléments de Listes !." _
                           & vbCrLf & "Voulez-vous les sauvegardées ?.",
                           "Sauvegarder", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            'Sauvegarde les données
            If UpdateDatas() Then DataChanged = False
        End If

    End Sub

    'Détecteur de modification.
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal Value As Boolean)
            m_DataChanged = Value
            ' Each button is assigned only when its state differs. Both buttons follow the flag.
            If BdnUpdateItem.Enabled <> m_DataChanged Then BdnUpdateItem.Enabled = m_DataChanged
            If BtnUpdateModel.Enabled <> m_DataChanged Then BtnUpdateModel.Enabled = m_DataChanged
        End Set
    End Property

    ''' <summary>
    ''' Only a successful write back to the data source, from a control whose binding context is not
    ''' read-only, counts as a change. Any non-success state shows the binding error text.
    ''' </summary>
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BdsModelToListLayers.BindingComplete, BdsModel.BindingComplete
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate AndAlso
            (e.BindingCompleteState = BindingCompleteState.Success And
            Not e.Binding.Control.BindingContext.IsReadOnly) Then
            DataChanged = True
        End If

        If e.BindingCompleteState <> BindingCompleteState.Success Then
            MessageBox.Show("PartNumberBinding: " + e.ErrorText)
        End If
    End Sub

    ''' <summary>
    ''' The caption and the toolbar and OK/Apply buttons follow the grid row count, so an empty grid
    ''' disables them all. Only add, delete and change events mark the data as changed; a reset or a
    ''' move does not.
    ''' </summary>
    Private Sub Bds_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsModelToListLayers.ListChanged, BdsModel.ListChanged

        GridLayers.Text = "Liste des noms de Calques à convertir (" & GridLayers.Rows.Count.ToString & ")"

        BdnFindReplaceItem.Enabled = GridLayers.Rows.Count > 0
        BdnMapLayersItem.Enabled = GridLayers.Rows.Count > 0
        BdnDuplicateLayersItem.Enabled = GridLayers.Rows.Count > 0
        BdnDeleteItem.Enabled = GridLayers.Rows.Count > 0
        BdnClearLayersItem.Enabled = GridLayers.Rows.Count > 0

        BtnAppliquer.Enabled = GridLayers.Rows.Count > 0
        BtnOk.Enabled = GridLayers.Rows.Count > 0

        Select Case e.ListChangedType
            Case System.ComponentModel.ListChangedType.ItemAdded, System.ComponentModel.ListChangedType.ItemDeleted, System.ComponentModel.ListChangedType.ItemChanged
                DataChanged = True
        End Select
    End Sub

#Region "Lists Model"

    ''' <summary>
    ''' The new row takes its name from m_NewModelName, so AddNewModel sets that field before
    ''' calling BdsModel.AddNew. e.NewObject hands the row to the binding source, and MoveLast makes
    ''' it current.
    ''' </summary>
    Private Sub BdsModel_AddingNew(ByVal sender As Object, ByVal e As System.ComponentModel.AddingNewEventArgs) Handles BdsModel.AddingNew
        Try
            Dim NewRow As DsAcLyConvert.CadNorm_LyConvert_ModelRow = CType(CType(BdsModel.List, DataView).AddNew().Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
            NewRow.ModelName = m_NewModelName
            e.NewObject = NewRow
            BdsModel.MoveLast()
            DataChanged = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Modèle !." & vbCrLf & ex.Message,
            "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Looks the name up through the table's primary key. When the name is absent, execution falls
    ''' through and returns False, the Boolean default.
    ''' </summary>
    Private Function ExistModelName(ByVal ModelName As String, ByVal ShowMessage As Boolean) As Boolean
        If Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Contains(ModelName) Then
            If ShowMessage Then
                Dim Msg As String = "Le Model <" & ModelName & "> existe déjà !."
                Dim Caption As String = "Erreur"
                MessageBox.Show(Msg, Caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return True
        End If

    End Function
    ''' <summary>
    ''' The scan restarts on each hit, so the result is the lowest free suffix. For rows Model_1 and
    ''' Model_0, 0 matches, then 1 matches, and "Model_2" is returned. The match ignores case.
    ''' </summary>
    Private Function GetNewModelName() As String
        Dim intB As Integer = 0
        Dim Finded As Boolean = True
        While Finded
            Finded = False
            For ind As Integer = 0 To CbModel.Rows.Count - 1
                If CbModel.Rows(ind).Cells.Item("ModelName").Text = "Model_" & intB Then
                    intB = intB + 1
                    Finded = True
                    Exit For
                End If
            Next
        End While
        Return "Model_" & intB
    End Function

#End Region

#Region "Lists LyConvert"

    ''' <summary>
    ''' Same pattern as BdsModel_AddingNew, but the default source layer name comes from
    ''' GetNewcLayerName.
    ''' </summary>
    Private Sub BdsModelToListLayers_AddingNew(ByVal sender As Object, ByVal e As System.ComponentModel.AddingNewEventArgs) Handles BdsModelToListLayers.AddingNew

        Try
            Dim NewRow As DsAcLyConvert.CadNorm_LyConvertRow = CType(CType(BdsModelToListLayers.List, DataView).AddNew().Row, DsAcLyConvert.CadNorm_LyConvertRow)
            NewRow.cLayerName = GetNewcLayerName()
            e.NewObject = NewRow
            BdsModelToListLayers.MoveLast()
            DataChanged = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Calque à convertir !." & vbCrLf & ex.Message,
            "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Looks the name up through the layer table's primary key and returns False when it is absent.
    ''' </summary>
    Private Function ExistcLayerName(ByVal cLayerName As String, ByVal ShowMessage As Boolean) As Boolean
        If Ds_AcLyConvert.CadNorm_LyConvert.Rows.Contains(cLayerName) Then
            If ShowMessage Then
                Dim Msg As String = "Le calque à convertir <" & cLayerName & "> existe déjà !."
                Dim Caption As String = "Erreur"
                MessageBox.Show(Msg, Caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Same search as GetNewModelName over the grid rows. For example, existing Calque_0 and
    ''' Calque_1 give "Calque_2".
    ''' </summary>
    Private Function GetNewcLayerName() As String
        Dim intB As Integer = 0
        Dim Finded As Boolean = True
        Dim PrevIndex As String = "Calque_"
        While Finded
            Finded = False
            For ind As Integer = 0 To GridLayers.Rows.Count - 1
                If GridLayers.Rows(ind).Cells.Item("cLayerName").Text = PrevIndex & intB.ToString Then
                    intB = intB + 1
                    Finded = True
                    Exit For
                End If
            Next
        End While
        Return PrevIndex & intB.ToString

    End Function

#End Region

#Region "Boutons d'Actions"

#Region "Fermeture"
    ''' <summary>
    ''' Dispatches on the sender's control Name, so renaming a button breaks its case here.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAppliquer.Click, BtnAnnuler.Click, BtnOk.Click, BtnSetOptions.Click

        Select Case CType(sender, UltraButton).Name
            Case "BtnOk"
                ' OK saves pending changes without asking, unlike DataModified.
                If m_DataChanged Then UpdateDatas()
                SetRegValues()
                ' The selection is captured before the form hides or closes, so the caller reads
                ' it from LayerCollToConvert.
                GetSelectedLayers(GridLayers)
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

            Case "BtnAppliquer"
                Apply()

            Case "BtnSetOptions"
                ' Options stores the registry values only; the data is not saved.
                SetRegValues()
        End Select

    End Sub
#End Region

    ''' <summary>
    ''' An empty Msg falls back to the default question. The layer collection is built from every
    ''' row before asking. Outside Acad show mode it is built but no event is raised.
    ''' </summary>
    Private Sub Apply(Optional ByVal Msg As String = "")
        If Msg = String.Empty Then Msg = "Voulez-vous appliquer la convertion de calques au dessin ?."
        StatusBar.Panels("Status").Text = "Convertis les Calques..."
        StatusBar.Refresh()
        SetRegValues()
        GetAllsLayers(GridLayers)
        If FormAcadShowMode AndAlso MessageBox.Show(Msg, "Appliquer les modifications", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            ' Grid, combo and binding source edits are committed before the event, so handlers see
            ' the current data. The event passes m_MajLayerSucess.
            CbModel.UpdateData()
            GridLayers.UpdateData()
            Me.Update()

            BdsModel.EndEdit()
            BdsModelToListLayers.EndEdit()
            RaiseEvent Appliquer(Me, m_MajLayerSucess)
        End If

        StatusBar.Panels("Status").Text = ""
    End Sub
#Region "Boutons Manipulation des modeles"

    ''' <summary>
    ''' Dispatches model actions by the sender's control Name.
    ''' </summary>
    Private Sub BtnModel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDeleteModel.Click, BtnAddModel.Click, BtnUpdateModel.Click, BtnEditModel.Click

        Select Case CType(sender, UltraButton).Name
            Case "BtnAddModel"
                AddNewModel()
            Case "BtnUpdateModel"
                UpdateDatas()
            Case "BtnDeleteModel"
                DeleteModel()

            Case "BtnEditModel"
                EditModel()
        End Select

    End Sub
    ''' <summary>
    ''' Opens the dialog with the next free model name filled in. On OK the trimmed name is checked
    ''' for duplicates with a message. A new name is added and given the dialog's description, then
    ''' committed and flagged. A duplicate is not added, but the selection loop still selects the
    ''' existing model of that name. The dialog is disposed after either result.
    ''' </summary>
    Private Sub AddNewModel()
        Dim FrmCadNormConverterDlg As New CFAcLayersConverterDlg
        ' Clearing the field stops a name from an earlier call from reaching BdsModel_AddingNew.
        m_NewModelName = String.Empty
        With FrmCadNormConverterDlg
            .DataRowModel = Ds_AcLyConvert.CadNorm_LyConvert_Model
            .DialogueMode = LycDlgMode.NewModel
            .ModelName = GetNewModelName()
            .ShowDialog()
            Select Case .DialogResult
                Case DialogResult.OK
                    m_NewModelName = .ChpModelName.Text.Trim
                    If Not ExistModelName(m_NewModelName, True) Then
                        ' AddNew fires BdsModel_AddingNew, which reads m_NewModelName set just
                        ' above.
                        BdsModel.AddNew()
                        CbModel.Text = m_NewModelName
                        With CType(CType(BdsModel.Current, DataRowView).Row, DsAcLyConvert.CadNorm_LyConvert_ModelRow)
                            .ModelName = m_NewModelName
                            .Description = FrmCadNormConverterDlg.Description
                        End With
                        BdsModel.EndEdit()
                        DataChanged = True
                    End If

                    For Each Row In CbModel.Rows
                        If Row.Cells("ModelName").Text = m_NewModelName Then
                            Row.Selected = True
                        End If
                    Next

                Case DialogResult.Cancel
            End Select
            .Dispose()
        End With
    End Sub

#End Region
#End Region


End Class
