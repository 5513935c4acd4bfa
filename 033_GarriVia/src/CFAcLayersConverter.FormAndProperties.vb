' Manages the layer conversion form: it restores and saves its settings, keeps the model and layer
' lists in sync, tracks unsaved edits, and hands the layers to convert to its caller. Form_Load
' runs first. Form_Shown follows and does the full setup once, guarded by FormLoaded; later shows
' of a hidden form only rebuild the colour and line weight lists. Window size, last model and
' option check boxes are read from and written to the HKEY_CURRENT_USER key SSLAYERCONVERTER. Grid
' rows are turned into LayerItem objects in LayerCollToConvert. On OK the selected rows are used.
' On Apply all rows are used and, in AutoCAD mode, the Appliquer event is raised. Option Compare
' Text makes every String "=" here case-insensitive, so "Model_0" and "MODEL_0" count as the same
' name.
Option Compare Text

Imports System.ComponentModel
Imports System.Data.Common
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinListView

Imports MelviBex
Imports TelreNex

Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form


    '------------------------------------------------------------------------------------------
    ' Formulaire de gestion du Cadnorm.
    '------------------------------------------------------------------------------------------

    Private Sub Form_Closing(ByVal sender As Object,
                             ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only two close reasons are handled; any other reason, such as Windows shutting down,
        ' closes the form without saving settings or prompting.
        Select Case e.CloseReason

            ' With reason None, the action follows the DialogResult already set. OK saves the
            ' settings and offers to save changed data. Cancel saves only the settings and
            ' discards nothing.
            Case System.Windows.Forms.CloseReason.None
                Select Case Me.DialogResult
                    Case DialogResult.OK
                        SetRegValues()
                        DataModified()
                    Case DialogResult.Cancel
                        SetRegValues()
                End Select

            Case System.Windows.Forms.CloseReason.UserClosing
                ' The title bar close box forces Abort, so the caller can tell it apart from OK
                ' and Cancel. Settings are still saved, and unsaved list changes are still offered
                ' for saving.
                Me.DialogResult = System.Windows.Forms.DialogResult.Abort
                SetRegValues()
                DataModified()

        End Select

    End Sub


    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' FormLoaded is set only at the end of a successful first Form_Shown, so the caption and
        ' French grid resources are set once, unless that first setup failed.
        If FormLoaded = False Then

            Text = " CadNormes - Convertisseur de Calques"

            SSAwInfragisticsShared.CsGridRessources.SetResourceFrench()

        End If

        ' Runs on every load and replaces any earlier tooltip helper with a new one bound to
        ' GridLayers.
        InitToolTipGrid(True)

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0

    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Lets the form paint before the slow list loading below.
        System.Windows.Forms.Application.DoEvents()

        ' GetRegValues must come before the Try block, because it fills m_CurModelName, which is
        ' used at the end to reselect the last model.
        SetLstLayers()
        GetRegValues()

        Try

            If FormLoaded = False Then

                ' Loading the lists fires binding events that set DataChanged, so it is cleared
                ' here and again in Finally, so loaded data never counts as an edit.
                DataChanged = False

                StatusBar.Panels("Status").Text = "Veuillez Patienter, chargement des listes..."

                System.Windows.Forms.Application.DoEvents()

                If Not FormAcadShowMode Then
                    ' Définir un type de ligne par défaut,
                    ' pour les calques remplis lors de la convertion.
                    GridLayers.DisplayLayout.Bands(0).Columns("LineType").DefaultCellValue = "Continuous"
                End If

                ' The path box shows the database name for OleDb data and the XML file path
                ' otherwise. In both cases Delete is enabled only while the model combo has rows.
                If m_DataLyConvertType = sTypeDatas.OleDb Then
                    ' Gestion des informations de la base de données.
                    ChpFileXmlData.Text = CsAcDatasOleDbServer.SharedAcDatasServer.DataBaseName
                    If CbModel.Rows.Count > 0 Then
                        BtnDeleteModel.Enabled = True
                    Else ' Ne peut pas supprimer de modéles.
                        BtnDeleteModel.Enabled = False
                    End If

                Else ' Gestion des informations du fichier Xml.
                    ChpFileXmlData.Text = m_DataXmlFile
                    If CbModel.Rows.Count > 0 Then
                        BtnDeleteModel.Enabled = True
                    Else ' Ne peut pas supprimer de modéles.
                        BtnDeleteModel.Enabled = False
                    End If

                End If
                ListGridsColor()
                ListLineWeight()

                GridLayers.Refresh()

                ' Définit les valeur du formulaire,
                ' par défaut ou valeur de Registration.
                SetValues()

                ' Reached only if nothing above threw. After an error FormLoaded stays False, and
                ' the next show repeats the full setup.
                FormLoaded = True
            Else
                ' Redéfini uniquement les listes.
                StatusBar.Panels("Status").Text = "Actualise les listes..."
                StatusBar.Refresh()
                ListGridsColor()
                ListLineWeight()
                StatusBar.Panels("Status").Text = ""

            End If

            ' Récupère le dernier modéle traité.
            If ExistModelName(m_CurModelName, False) Then
                Dim oRow As UltraWinGrid.UltraGridRow

                For Each oRow In CbModel.Rows
                    If oRow.Cells("ModelName").Text = m_CurModelName Then
                        oRow.Selected = True
                    End If
                Next

            End If

        Catch ex As Exception
            ' Any failure above ends up here with a fixed message; the exception text is not
            ' shown, and the Finally block still resets state.
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation de CadNorm !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Clears the dirty flag even after an error, so closing then does not ask to save data
            ' loaded during setup.
            DataChanged = False ' Donnes d'origine.

            StatusBar.Panels("Status").Text = ""
        End Try

    End Sub

    '---------------------------------------------------------------------------------
    ' Gestion de l'Aide Infobulle pour les Grid.
    '---------------------------------------------------------------------------------
    Private Sub InitToolTipGrid(ByVal EnabledTips As Boolean)
        ' A new helper is created on each call, and all five tooltip areas share the same on/off
        ' flag.
        uToolTipGridLayers = New ToolTipGridLyConvert(GridLayers, UltraToolTipManager)
        With uToolTipGridLayers
            .EnabledEditButton = EnabledTips
            .EnabledGrid = EnabledTips
            .EnabledHeader = EnabledTips
            .EnabledRow = EnabledTips
            .EnabledCell = EnabledTips
        End With
    End Sub

    '----------------------------------------------------------------------------------
    ' Efface tout les filtres de filtrage.
    '----------------------------------------------------------------------------------
    Private Sub ClearAllFilters(ByVal RefreshGrids As Boolean)

        ' Filters are cleared on every band, not only the first, and the grid is then refreshed
        ' without reloading rows.
        For Each oBand As UltraWinGrid.UltraGridBand In GridLayers.DisplayLayout.Bands
            oBand.ColumnFilters.ClearAllFilters()
        Next

        RefreshGridLayers(False)

    End Sub

    '----------------------------------------------------------------------------------
    ' Actualise la grille contenant la liste des calques à convertir.
    '----------------------------------------------------------------------------------
    Private Sub RefreshGridLayers(ByVal ReloadData As Boolean)
        ' Ajoute la liste des couleurs et contiend le nom du calque.

        StatusBar.Panels("Status").Text = "Actualise les listes..."
        StatusBar.Refresh()

        ' The colour list is rebuilt before the grid refresh, so colour cells show current values.
        ListColor()

        ' UpdateData commits any cell still being edited to the data source before a reload could
        ' discard it.
        Me.GridLayers.UpdateData()
        If ReloadData Then
            Me.GridLayers.Rows.Refresh(UltraWinGrid.RefreshRow.ReloadData)
        End If
        ' Sort settings are reapplied to band 0 so rows changed by the reload fall into place.
        Me.GridLayers.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
        Me.GridLayers.Refresh()
        ' EnabledDbList reloads the grid rows itself, so rows are reloaded on this path whatever
        ' ReloadData is.
        EnabledDbList()

        ' Commits the current row edit of the layer list binding source to the dataset before the
        ' count is shown.
        Me.BdsModelToListLayers.EndEdit()

        GridLayers.Text = "Liste des noms de Calques à convertir (" & Me.GridLayers.Rows.Count.ToString & ")"

        StatusBar.Panels("Status").Text = ""
    End Sub

    '----------------------------------------------------------------------------------
    ' Active - Desactive les contrôles du formulaire. 
    '----------------------------------------------------------------------------------
    Private Sub EnabledDbList()

        ' Rows are reloaded before the model count decides which controls are enabled.
        GridLayers.Rows.Refresh(UltraWinGrid.RefreshRow.ReloadData)

        ' With no model at all, the model combo, the grid and the delete button are disabled;
        ' the add button stays enabled. LimitToList is on only while models exist.
        Dim Enabled As Boolean = (Not (Ds_AcLyConvert.CadNorm_LyConvert_Model.Count = 0))
        CbModel.Enabled = Enabled : CbModel.LimitToList = Enabled
        GridLayers.Enabled = Enabled
        BtnDeleteModel.Enabled = Enabled
        BtnAddModel.Enabled = True

    End Sub

#Region " Properties du Controle "

    ''' <summary>
    ''' Every property here is hidden from designer serialization, so runtime values such as
    ''' datasets and connections are never written into designer code.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property VersionDataBase() As String
        Get
            Return m_VersionDataBase
        End Get
        Set(ByVal Value As String)
            m_VersionDataBase = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property DataType() As sTypeDatas
        Get
            Return m_DataLyConvertType
        End Get
        Set(ByVal Value As sTypeDatas)
            m_DataLyConvertType = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property DataSetDatas() As DsAcLyConvert
        Get
            Return Ds_AcLyConvert
        End Get
        Set(ByVal value As DsAcLyConvert)
            ' The setter does not store the dataset directly; LoadDatas receives it and decides
            ' what Ds_AcLyConvert becomes.
            LoadDatas(value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property DataSetCadNorm() As DsAcCadNorm
        Get
            Return Ds_AcCadNorm
        End Get
        Set(value As DsAcCadNorm)
            ' As with DataSetDatas, the value goes through LoadCadNormDatas rather than being
            ' assigned.
            LoadCadNormDatas(value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property DataConnection() As OleDb.OleDbConnection
        Get
            Return m_CnDatas
        End Get
        Set(value As OleDb.OleDbConnection)
            m_CnDatas = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property DataXmlFile() As String
        Get
            Return m_DataXmlFile
        End Get
        Set(value As String)
            m_DataXmlFile = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ShowModeAc() As Boolean
        Get
            Return FormAcadShowMode
        End Get
        Set(value As Boolean)
            ' AutoCAD mode also changes how OK and Cancel behave: the form is hidden and kept
            ' alive instead of closed, so FormLoaded stays True for the next show.
            FormAcadShowMode = value
            If FormAcadShowMode Then
                BtnOk.Text = "O&k"
            Else
                BtnOk.Text = "&Fermer"
            End If
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LineTypeName As String
        Get
            Return m_LineTypeName
        End Get
        Set(value As String)
            m_LineTypeName = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LayerColl() As LayerColl
        Get
            Return m_LayerColl
        End Get
        Set(value As LayerColl)
            m_LayerColl = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property LayerCollToConvert() As LayerColl
        Get
            Return m_cLayerColl
        End Get
        Set(value As LayerColl)
            m_cLayerColl = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Test() As Boolean
        Get
            Return m_Test
        End Get
        Set(value As Boolean)
            m_Test = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property OwnerIdent() As String
        Get
            Return m_OwnerIdent
        End Get
        Set(value As String)
            m_OwnerIdent = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property MajLayers() As Boolean
        Get
            Return m_MajLayers
        End Get
        Set(value As Boolean)
            m_MajLayers = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property PurgeLayers() As Boolean
        Get
            Return m_PurgeLayers
        End Get
        Set(value As Boolean)
            m_PurgeLayers = value
        End Set
    End Property

#End Region

#Region " Valeurs du Controle "

    Private Sub SetValues()

    End Sub

    Private Sub GetRegValues()
        ' On first run no value is stored yet, so the form opens at its minimum size. MajLayers,
        ' PurgeLayers and IncludeLayer_0 default to True, and DisplayReduced defaults to False.
        Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "Width", MinimumSize.Width, False)
        Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "Height", MinimumSize.Height, False)
        m_CurModelName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "ModelName", "", False)
        m_MajLayers = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "MajLayers", True)
        m_PurgeLayers = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "PurgeLayers", True)
        m_IncludeLayer_0 = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "IncludeLayer_0", True)
        BdnDisplayReduced.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "DisplayReduced", False)
        ' The check boxes mirror the fields just read, so registry values show up in the form.
        CkPugeLayers.Checked = m_PurgeLayers
        CkMajLayers.Checked = m_MajLayers
        CkInclude_0.Checked = m_IncludeLayer_0
    End Sub

    Private Sub SetRegValues()
        ' Each value is written back under the same names GetRegValues reads. ModelName is taken
        ' from the combo text, so the model shown at close is reselected next time.
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "Width", Width, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "Height", Height, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "ModelName", CbModel.Text, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "DisplayReduced", BdnDisplayReduced.Checked, False)

        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "MajLayers", CkMajLayers.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "PurgeLayers", CkPugeLayers.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSLAYERCONVERTER", "IncludeLayer_0", CkInclude_0.Checked, False)
    End Sub

#End Region

    '----------------------------------------------------------------------------------
    ' Recupére la ou les lignes selectionnées dans la table LayerCollToConvert:
    ' LayerColl contenant les objets à convertir.
    '----------------------------------------------------------------------------------
    Private Sub GetSelectedLayers(ByVal Grid As UltraWinGrid.UltraGrid)
        Dim oRow As UltraWinGrid.UltraGridRow
        Dim LayerName, LayerNewName As String
        Dim oLayerItem As LayerItem
        ' The collection is emptied first, so callers only ever see the latest selection. With no
        ' selected rows it stays empty.
        LayerCollToConvert.Clear()
        If Grid.Rows.Count > 0 Then
            For Each oRow In Grid.Selected.Rows
                ' cLayerName holds the existing layer name and LayerName holds the target name;
                ' the caller renames from the first to the second.
                LayerName = oRow.Cells("cLayerName").Value.ToString()
                LayerNewName = oRow.Cells("LayerName").Value.ToString()

                oLayerItem = New LayerItem()
                oLayerItem.LayerName = LayerName
                oLayerItem.LayerNewName = LayerNewName

                ' Each cell must hold a value of the cast type. A DBNull cell makes CType throw,
                ' and that exception is not caught here.
                oLayerItem.ColorIndex = CType(oRow.Cells("ColorIndex").Value, Short)
                oLayerItem.Freeze = CType(oRow.Cells("Freeze").Value, Boolean)
                oLayerItem.LayerOn = CType(oRow.Cells("LayerOn").Value, Boolean)
                oLayerItem.Lock = CType(oRow.Cells("Lock").Value, Boolean)
                oLayerItem.LineType = CType(oRow.Cells("LineType").Value, String)
                oLayerItem.LineWeight = CType(oRow.Cells("LineWeight").Value, Integer)

                LayerCollToConvert.Add(oLayerItem)

            Next
        End If
    End Sub

    '----------------------------------------------------------------------------------
    ' Recupére toutes les lignes selectionnées dans la table LayerCollToConvert:
    ' LayerColl contenant les objets à convertir.
    '----------------------------------------------------------------------------------
    Private Sub GetAllsLayers(ByVal Grid As UltraWinGrid.UltraGrid)
        Dim oRow As UltraWinGrid.UltraGridRow
        Dim LayerName, LayerNewName As String
        Dim oLayerItem As LayerItem = Nothing
        ' Unlike GetSelectedLayers, every grid row is examined. Only rows whose ItemUse is
        ' LayerName or AliasName are kept; any other value is skipped.
        LayerCollToConvert.Clear()
        If Grid.Rows.Count > 0 Then
            For Each oRow In Grid.Rows
                LayerName = oRow.Cells("cLayerName").Value.ToString()
                LayerNewName = oRow.Cells("LayerName").Value.ToString()
                Dim TypeItem As clType = CType(oRow.Cells("ItemUse").Value, clType)
                Select Case TypeItem

                    ' Plain layer rows are copied as they are, even when the old and new names are
                    ' the same.
                    Case clType.LayerName

                        oLayerItem = New LayerItem()
                        oLayerItem.LayerName = LayerName
                        oLayerItem.LayerNewName = LayerNewName

                        oLayerItem.ColorIndex = CType(oRow.Cells("ColorIndex").Value, Short)
                        oLayerItem.Freeze = CType(oRow.Cells("Freeze").Value, Boolean)
                        oLayerItem.LayerOn = CType(oRow.Cells("LayerOn").Value, Boolean)
                        oLayerItem.Lock = CType(oRow.Cells("Lock").Value, Boolean)
                        oLayerItem.LineType = CType(oRow.Cells("LineType").Value, String)
                        oLayerItem.LineWeight = CType(oRow.Cells("LineWeight").Value, Integer)

                        LayerCollToConvert.Add(oLayerItem)

                    ' Alias rows take their target from the norms table rather than from the grid.
                    ' An alias that is not defined there drops the row silently.
                    Case clType.AliasName

                        Dim AliasName As String = oRow.Cells("AliasName").Value.ToString()
                        If CsAcCadNormes.ExistAliasName(AliasName) Then

                            ' Recherche le code de l'alias name.
                            oLayerItem = CsAcCadNormes.GetAliasLayer(AliasName,
                                                       "0", 7,
                                                       MelviBex.TypeCadNorm.Normes_NF,
                                                       False)

                            ' Place la valeur du Name Dans l'objet,
                            ' puisqu'A cet instant il vaut Alias Name.
                            oLayerItem.LayerName = LayerName

                            ' Ajoute le layer uniquement si le nom du layer Old est différent du New.
                            ' Ce qui permet de trier les layers à modifier uniquement.
                            If Not (LayerName = oLayerItem.LayerNewName Or
                                oLayerItem.LayerNewName = String.Empty) Then
                                LayerCollToConvert.Add(oLayerItem)
                            End If

                        End If

                End Select

            Next

        End If

    End Sub

#Region " Gestion Changement sur Liste "

    '------------------------------------------------------------------------
    ' Gestion Données Modifiées. Sauvegarde les Datas.
    '------------------------------------------------------------------------
    Private Sub DataModified()

        ' Prompts only when there are unsaved edits. Answering No, or a failed UpdateDatas, leaves
        ' DataChanged True.
        If DataChanged Then
            Dim intRep As DialogResult = MessageBox.Show("Des Modifications ont été apportées aux éléments de Listes !." & vbCrLf & "Voulez-vous les sauvegardées ?.",
                                        "Sauvegarder",
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                        MessageBoxDefaultButton.Button1)

            Select Case intRep

                Case DialogResult.Yes ' Sauvegarder.
                    If UpdateDatas() Then
                        DataChanged = False
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Setting the flag also keeps the two save buttons enabled exactly when there is something to
    ''' save; Enabled is written only when it differs.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal Value As Boolean)
            m_DataChanged = Value
            If Not BdnUpdateItem.Enabled = m_DataChanged Then
                ' Le Bouton de sauvegarde = Datachanged.
                BdnUpdateItem.Enabled = m_DataChanged
            End If
            If Not BtnUpdateModel.Enabled = m_DataChanged Then
                BtnUpdateModel.Enabled = m_DataChanged
            End If
        End Set
    End Property

    Private Sub BindingComplete(ByVal sender As Object,
                                ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BdsModelToListLayers.BindingComplete, BdsModel.BindingComplete
        ' Only a successful write from a writable binding marks the data as changed; failed or
        ' read-only updates do not.
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate Then
            If e.BindingCompleteState = BindingCompleteState.Success And
                e.Binding.Control.BindingContext.IsReadOnly = False Then
                DataChanged = True
            End If
        End If

        ' Any failed binding, in either direction, shows its error text to the user.
        If e.BindingCompleteState <> BindingCompleteState.Success Then
            MessageBox.Show("PartNumberBinding: " & e.ErrorText)
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Gestion Changement de DataSet sur Bds Model.
    '----------------------------------------------------------------------------------------------------
    Private Sub Bds_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsModelToListLayers.ListChanged, BdsModel.ListChanged
        ' Runs for every list change on either binding source. Example: deleting the last grid row
        ' makes the count 0, which disables OK, Apply and every row tool.
        GridLayers.Text = "Liste des noms de Calques à convertir (" & Me.GridLayers.Rows.Count.ToString & ")"
        BdnFindReplaceItem.Enabled = (Me.GridLayers.Rows.Count > 0)
        BdnMapLayersItem.Enabled = (Me.GridLayers.Rows.Count > 0)
        BdnDuplicateLayersItem.Enabled = CBool((Me.GridLayers.Rows.Count > 0))
        BdnDeleteItem.Enabled = CBool((Me.GridLayers.Rows.Count > 0))
        BdnClearLayersItem.Enabled = CBool((Me.GridLayers.Rows.Count > 0))
        BtnAppliquer.Enabled = CBool((Me.GridLayers.Rows.Count > 0))
        BtnOk.Enabled = CBool((Me.GridLayers.Rows.Count > 0))

        ' Gestion du changement de Item dans le Grid.
        Select Case e.ListChangedType
            Case System.ComponentModel.ListChangedType.ItemAdded,
            System.ComponentModel.ListChangedType.ItemDeleted,
            System.ComponentModel.ListChangedType.ItemChanged
                DataChanged = True
        End Select

    End Sub

    ''' <summary>
    ''' Handles the same ListChanged event as Bds_ListChanged, which has already marked the data
    ''' dirty on ItemAdded. This handler only names the new model, from m_NewModelName, and moves to
    ''' it.
    ''' </summary>
    Private Sub BdsModel_AddedNew(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles BdsModel.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsModel(e.NewIndex), DataRowView).IsNew Then Exit Sub
        Try
            Dim oRow As TelreNex.DsAcLyConvert.CadNorm_LyConvert_ModelRow = CType(CType(BdsModel(e.NewIndex), DataRowView).Row, TelreNex.DsAcLyConvert.CadNorm_LyConvert_ModelRow)
            oRow.ModelName = m_NewModelName
            ' MoveLast makes the new model the current one, so the layer list shows its (empty)
            ' children.
            BdsModel.MoveLast()
            DataChanged = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Modèle !." & vbCrLf & ex.Message,
                            "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rows.Contains searches by primary key value, so this needs a primary key on the model table.
    ''' When the name is absent, the function returns Boolean's default, False.
    ''' </summary>
    Private Function ExistModelName(ByVal ModelName As String, ByVal ShowMessage As Boolean) As Boolean
        If Ds_AcLyConvert.CadNorm_LyConvert_Model.Rows.Contains(ModelName) Then
            If ShowMessage Then
                Dim ErrMsg As String = "Le Model <" & ModelName & "> existe déjà !."
                Dim Titre As String = "Erreur"
                MessageBox.Show(ErrMsg,
                                Titre,
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' The scan restarts after each hit, so the order of the combo rows does not matter. Example:
    ''' with Model_0 and Model_1 present, i goes 0, 1, 2 and "Model_2" is returned.
    ''' </summary>
    Private Function GetNewModelName() As String
        Dim i As Integer = 0
        Dim Continu As Boolean = True
        Dim NewName As String

        While Continu
            Continu = False
            For j As Integer = 0 To CbModel.Rows.Count - 1
                ' Names are checked against the combo rows, not the dataset table.
                If CbModel.Rows(j).Cells("ModelName").Text = "Model_" & i Then
                    i += 1
                    Continu = True
                    Exit For
                End If
            Next
        End While
        NewName = "Model_" & i
        Return NewName
    End Function

    Private Sub BdsModelToListLayers_AddedNew(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles BdsModelToListLayers.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsModelToListLayers(e.NewIndex), DataRowView).IsNew Then Exit Sub
        Try
            Dim oRow As TelreNex.DsAcLyConvert.CadNorm_LyConvertRow = CType(CType(BdsModelToListLayers(e.NewIndex), DataRowView).Row, TelreNex.DsAcLyConvert.CadNorm_LyConvertRow)
            ' A new conversion row gets a unique placeholder source name, so it does not clash
            ' with an existing key. The user can edit it afterwards.
            oRow.cLayerName = GetNewcLayerName()
            BdsModelToListLayers.MoveLast()
            DataChanged = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Calque à convertir !." & vbCrLf & ex.Message,
                            "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function ExistcLayerName(ByVal cLayerName As String, ByVal ShowMessage As Boolean) As Boolean
        If Ds_AcLyConvert.CadNorm_LyConvert.Rows.Contains(cLayerName) Then
            If ShowMessage Then
                Dim ErrMsg As String = "Le calque à convertir <" & cLayerName & "> existe déjà !."
                Dim Titre As String = "Erreur"
                MessageBox.Show(ErrMsg,
                                Titre,
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Same search as GetNewModelName but over the grid rows. Example: with Calque_0 present and
    ''' Calque_1 absent, "Calque_1" is returned.
    ''' </summary>
    Private Function GetNewcLayerName() As String
        Dim i As Integer = 0
        Dim Continu As Boolean = True
        Dim ItemName As String = "Calque_"

        ' Recherche un nouveau nom de Id != Clayer a convertir.
        While Continu
            Continu = False
            For j As Integer = 0 To GridLayers.Rows.Count - 1
                If GridLayers.Rows(j).Cells("cLayerName").Text = ItemName & i.ToString Then
                    i += 1
                    Continu = True
                    Exit For
                End If
            Next
        End While
        Return ItemName & i.ToString
    End Function

#End Region

#Region " Gestion des Menus et du Toolbar "

    '-----------------------------------------------------------------------------------
    ' Gestion des Menus et des Toolbar 
    '-----------------------------------------------------------------------------------
    Private Sub Btn_Click(sender As Object, e As EventArgs) Handles BtnAppliquer.Click, BtnAnnuler.Click, BtnOk.Click, BtnSetOptions.Click
        ' Buttons are told apart by control name, so a renamed button would fall through without
        ' doing anything. The sender must be an UltraButton, or the cast throws.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnOk"
                ' OK saves pending edits without asking, and the result of UpdateDatas is not
                ' checked. Then the settings are saved and the selected rows are collected, before
                ' the form is hidden or closed.
                If m_DataChanged Then
                    UpdateDatas()
                End If
                SetRegValues()
                GetSelectedLayers(GridLayers)
                If FormAcadShowMode = True Then
                    Me.Hide()
                Else
                    Me.Close()
                End If
            ' Cancel neither saves nor collects layers. In standalone mode, Close leads to
            ' Form_Closing, which can still offer to save.
            Case "BtnAnnuler"
                If FormAcadShowMode = True Then
                    Me.Hide()
                Else
                    Me.Close()
                End If
            Case "BtnAppliquer"
                ' An empty message makes Apply use its default confirmation text.
                Apply("")
            Case "BtnSetOptions"
                SetRegValues()
        End Select
    End Sub
#End Region

#Region " Gestion Actualisation Silencieuse "

    ''' <summary>
    ''' Builds the layer list from all rows in every mode, but asks and raises Appliquer only in
    ''' AutoCAD mode.
    ''' </summary>
    Private Sub Apply(Optional ByVal Msg As String = "")
        If Msg = String.Empty Then
            Msg = "Voulez-vous appliquer la convertion de calques au dessin ?."
        End If

        StatusBar.Panels("Status").Text = "Convertis les Calques..."
        StatusBar.Refresh()

        SetRegValues()

        ' Recherche les calques à convertir et retourne les infos dans LayerCollToConvert.
        GetAllsLayers(GridLayers)

        If FormAcadShowMode Then ' Interface AutoCad.
            If MessageBox.Show(Msg,
                           "Appliquer les modifications",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                           MessageBoxDefaultButton.Button1) =
                           System.Windows.Forms.DialogResult.Yes Then

                ' Pending edits in the combo and grid, and on both binding sources, are committed
                ' before the event, so its handlers read the current data.
                Me.CbModel.UpdateData()
                Me.GridLayers.UpdateData()
                Me.Update()
                Me.BdsModel.EndEdit()
                Me.BdsModelToListLayers.EndEdit()
                ' m_MajLayerSucess is passed as the event argument; this method does not change it
                ' itself.
                RaiseEvent Appliquer(Me, m_MajLayerSucess)

            End If
        End If

        StatusBar.Panels("Status").Text = ""

    End Sub
#End Region

End Class
