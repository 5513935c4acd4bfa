' Edits calibration lists in two linked grids: material types in GridObjectType and calibres in
' GridCalibre, with GridCalibre filtered to the active material. Both grids are bound through
' binding sources to the local Ds_AcDatas, which is filled by merging the dataset passed to
' DataSet_Datas. The catalogue dataset passed to DataSet_Catalogue feeds the tarif drop-downs and
' the article lookups, and a tarif that is listed but not yet loaded is requested from the host
' through the LoadCatalogue event. Edits set DataChanged, which enables the Apply button.
' UpdateDatas hands the pending changes to the host through DataUpdated and accepts them locally
' only when the handler reports no error; on close, unsaved changes prompt for a save, and a
' failed save keeps the form open. Option Compare Text makes every string equality test and Select
' Case on names below case-insensitive, so "acier" matches "ACIER".
Option Compare Text
#Region "Imports"
Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports TelreNex
Imports System.IO
Imports SSAwInfragisticsShared
Imports MelviBex
Imports ObnoTia
#End Region
''' <summary>
''' Callers set Types, EnabledTypes, Tarif, DataSet_Datas and DataSet_Catalogue before showing the
''' form: Tarif is copied into the Tarif column default when GridObjectType lays out, and Form_Shown
''' reads Types and EnabledTypes once.
''' </summary>
Public Class CFAwCalibrage

#Region "Déclarations"
    ''' <summary>
    ''' Stays False until the first Form_Shown completes without error; Form_Load uses it to set the
    ''' caption and the French grid resources only while it is False.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    Private m_FormShowMode As frmShowMode
    ''' <summary>
    ''' Right-click context for the grid menu: Grid_MouseDown clears all five and records only the
    ''' row under the pointer in m_RowContext, which ContextMenuStrip_Opening requires to be set.
    ''' </summary>
    Private m_CellContext As UltraGridCell
    Private m_RowContext As UltraGridRow
    Private m_ColumnContext As UltraGridColumn
    Private m_BandContext As UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader
    ''' <summary>
    ''' Created on first use and reused by both the Tarif cell button and the Tarif menu item, so
    ''' later requests show the same dialog instance.
    ''' </summary>
    Private ObjCatalogueList As CFCatalogueList
    Private ObjCatalogue As CFCatalogue
    ''' <summary>
    ''' Created with the form and reused for every NoArticle button click; its Tarif and
    ''' DataSetCatalogue are reassigned before each ShowDialog.
    ''' </summary>
    Private ObjDlgArticle As New CFDlgArticle
    ''' <summary>
    ''' CurTypeName and CurTarif are taken from the active GridObjectType row in AfterRowActivate.
    ''' CurTypeName is the calibre filter value and the default TypeName for new calibres, and
    ''' CurTarif is the tarif that AfterCellUpdate loads.
    ''' </summary>
    Private CurTypeName, CurBaseName, CurTarif, m_Types As String
    ''' <summary>
    ''' Applied to CbTypes only when one of its rows matches Types; with no match CbTypes keeps its
    ''' designer Enabled state.
    ''' </summary>
    Private m_EnabledTypes As Boolean
    Private m_DataLoaded, m_DataUpdated, m_DataChanged As Boolean
    ''' <summary>
    ''' Set by DataModified when the user accepts the save prompt but UpdateDatas fails;
    ''' Form_Closing reads it, cancels the close and resets it.
    ''' </summary>
    Private m_SaveFailed As Boolean
    Private m_CnDatas As OleDbConnection
    ''' <summary>
    ''' Raised by UpdateDatas with only the changed rows and the full dataset. The handler reports
    ''' failure by setting UpdateError on the arguments, which stops AcceptChanges, and it supplies
    ''' the modified, deleted and added counts that are shown in the status bar.
    ''' </summary>
    Public Event DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs)
    ''' <summary>
    ''' Raised by LoadTarif with the tarif name when that tarif is listed in TblListCatalogue but
    ''' its Loaded flag is False; the event is synchronous, so LoadTarif continues only after the
    ''' handler returns.
    ''' </summary>
    Public Event LoadCatalogue(ByVal sender As Object, ByVal e As LoadCatalogueEndEventArgs)
    ''' <summary>
    ''' Its DataLoad and Progress events drive the Status panel and the progress bar.
    ''' </summary>
    Private WithEvents ObjAcDatasServer As CsAcDatasOleDbServer
    Private CnCatalogue As OleDbConnection
    ''' <summary>
    ''' Backing value for Tarif. SetBdsTarif also replaces it when a matching row is found. It seeds
    ''' the default Tarif of new material rows, chooses the row that SetDefTarif selects, and is the
    ''' tarif used by the public GetNoArticle.
    ''' </summary>
    Private m_DefTarif As String
    Private CbDefTarifRowSelected As UltraGridRow
    ''' <summary>
    ''' Results of the last GetArticleTexte call: the article text row and its price rows. Each
    ''' GetNoArticle clears both first, so a lookup that misses returns Nothing instead of the
    ''' previous article.
    ''' </summary>
    Private m_ArticleTexteRow As DsCatalogue.Article_TexteRow
    Private m_ArticlePrixRows() As DsCatalogue.Article_PrixRow
#End Region
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub
    Property FormShowMode() As frmShowMode
        Get
            Return m_FormShowMode
        End Get
        Set(ByVal Value As frmShowMode)
            m_FormShowMode = Value
        End Set
    End Property
    ''' <summary>
    ''' Material type name to preselect in CbTypes when the form is shown; an empty string skips the
    ''' preselection.
    ''' </summary>
    Property Types() As String
        Get
            Return m_Types
        End Get
        Set(ByVal Value As String)
            m_Types = Value
        End Set
    End Property
    Property EnabledTypes() As Boolean
        Get
            Return m_EnabledTypes
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledTypes = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting this does not replace the bound dataset: LoadDatas clears Ds_AcDatas and merges the
    ''' given one into it, so the getter returns the form's own dataset and not the object that was
    ''' passed in.
    ''' </summary>
    Property DataSet_Datas() As DsAcDatas
        Get
            Return Ds_AcDatas
        End Get
        Set(ByVal Value As DsAcDatas)
            LoadDatas(Value)
        End Set
    End Property
    ''' <summary>
    ''' Merges into Ds_Catalogue without clearing it first, so repeated sets accumulate catalogue
    ''' rows. With preserveChanges False, incoming values overwrite the current values of rows that
    ''' share a key, and SetDefTarif then reselects the default tarif.
    ''' </summary>
    Property DataSet_Catalogue() As DsCatalogue
        Get
            Return Ds_Catalogue
        End Get
        Set(ByVal Value As DsCatalogue)
            LoadDatasCatalogue(Value)
        End Set
    End Property
    Property DataConnection() As OleDbConnection
        Get
            Return m_CnDatas
        End Get
        Set(ByVal Value As OleDbConnection)
            m_CnDatas = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before GridObjectType initialises its layout, because the Tarif column copies
    ''' this value as its default at that point and does not read it again.
    ''' </summary>
    Property Tarif() As String
        Get
            Return m_DefTarif
        End Get
        Set(ByVal Value As String)
            m_DefTarif = Value
        End Set
    End Property
    'Evénement de fermeture de la feuille
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Sauvagarde de la taille de la feuille
        CsRegistre.SetRegDWORD(RegRootKey.Params, "SSCALIBRAGE", "Width", Me.Width, False)
        CsRegistre.SetRegDWORD(RegRootKey.Params, "SSCALIBRAGE", "Height", Me.Height, False)
        ' The prompt path depends on why the form closes and on DialogResult. For a user close
        ' such as the title-bar X (DialogResult None) or an OK result, DataModified may ask to
        ' save. For CloseReason.None only OK prompts. Every other combination closes without a
        ' prompt and leaves any unsaved edits unsaved.
        Select Case e.CloseReason
            Case CloseReason.UserClosing
                Select Case DialogResult
                    Case DialogResult.OK, DialogResult.None
                        DataModified()
                    Case DialogResult.Cancel, DialogResult.Abort, DialogResult.Ignore
                        Exit Select
                    Case Else
                        Exit Select
                End Select
            Case CloseReason.None
                Select Case DialogResult
                    Case DialogResult.OK
                        DataModified()
                    Case DialogResult.Cancel, DialogResult.None, DialogResult.Abort, DialogResult.Retry
                        Exit Select
                    Case Else
                        Exit Select
                End Select
            Case Else
                Exit Select
        End Select
        ' A save accepted at the prompt that did not succeed keeps the form open.
        If m_SaveFailed Then
            ' Reset so that the next close attempt is judged afresh and is not blocked by an
            ' earlier failure.
            m_SaveFailed = False
            e.Cancel = True
        End If
    End Sub
    ' Proprietés de chargement de la feuille
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form_Load can run again for a form instance that is shown more than once; the caption
        ' and grid resources are set only before the first successful Shown.
        If Not m_FormLoaded Then
            Me.Text = " Calibrages"
            ' Positionne les ressources Grids en français
            CsGridRessources.SetResourceFrench()
        End If
        ' Clears any status text and progress value left from a previous showing.
        StatusBar.Panels.Item("Status").Text = ""
        StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
    End Sub
    'Chargement de la feuille
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Affichage et vérification du Types de materiaux Comboxbox
        Try
            ' Lets pending paint messages run so the form is drawn before the registry read and
            ' the row selection that follow.
            Application.DoEvents()
            'Lit les valeurs en regitre
            GetRegValues()
            'Si Types n'est pas vide
            If m_Types <> String.Empty Then
                If CbTypes.Rows.Count > 0 Then
                    ' The loop does not stop at the first match, so every matching row is selected
                    ' in turn and the last one wins. CbTypes takes m_EnabledTypes only when at
                    ' least one row matches.
                    For Each RowType In CbTypes.Rows
                        Dim TypeName As String = RowType.Cells(0).Value.ToString
                        If TypeName = m_Types Then
                            CbTypes.SelectedRow = RowType
                            CbTypes.Enabled = m_EnabledTypes
                        End If
                    Next
                End If
            End If
            ' GrpCalibrage is forced on only when CbTypes is empty; otherwise its designer state
            ' is kept.
            If CbTypes.Rows.Count = 0 Then GrpCalibrage.Enabled = True
            Application.DoEvents()
            ' Row selection and binding activity during setup can raise BindingComplete and
            ' ListChanged, which set DataChanged; clearing it here starts the session with nothing
            ' to save and the Apply button disabled.
            DataChanged = False
            ' Si la feuille est chargé
            m_FormLoaded = True
        Catch ex As System.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'ouverture des listes de Calibrage !.", "Affiche les Clients", MessageBoxButtons.OK, MessageBoxIcon.Error)
            StatusBar.Panels.Item("Status").Text = "Erreur lors de l'ouverture des listes de Calibrage !...."
        Finally
            ' The Finally block runs after both the normal path and the Catch, so the Status panel
            ' ends with the edit prompt either way.
            StatusBar.Panels.Item("Status").Text = "Edition..."
        End Try
    End Sub
    ' Lecture des valeurs en registre
    Private Sub GetRegValues()
        ' Lecture de la taille de la feuille
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.Params, "SSCALIBRAGE", "Width", Me.MinimumSize.Width, False)
        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.Params, "SSCALIBRAGE", "Height", Me.MinimumSize.Height, False)
        ' Selecting the first material row raises AfterSelectChange, which activates it, and
        ' activation filters GridCalibre to that material.
        If GridObjectType.Rows.Count > 0 Then
            GridObjectType.Rows(0).Selected = True
        End If
    End Sub
    ' Demande la sauvegarde
    Private Sub DataModified()
        ' Does nothing when there are no pending edits. Answering No leaves the edits unsaved and
        ' lets the close go ahead.
        If DataChanged Then
            ' Demande la sauvegarde
            If MessageBox.Show("Des Modifications ont été apportées aux éléments de Calibrages !." & ControlChars.CrLf & "Voulez-vous les sauvegardées ?.", "Calibrages", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                ' Mise a jour des donnèes
                If UpdateDatas() Then
                    ' A successful save clears the flag and disables Apply; UpdateDatas has
                    ' already done this on success, so the line repeats it.
                    DataChanged = False
                Else
                    ' Read by Form_Closing right after this method returns, to cancel the close.
                    m_SaveFailed = True
                End If
            End If
        End If
    End Sub
    ' Change l'état du Btn ToolBar
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal Value As Boolean)
            m_DataChanged = Value
            ' Keeps the Apply button enabled exactly while edits are pending; the comparison
            ' avoids setting Enabled when it already has the right value.
            If BtnAppliquer.Enabled <> m_DataChanged Then
                BtnAppliquer.Enabled = m_DataChanged
            End If
        End Set
    End Property
    ' Gestion des bindings modifications
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As BindingCompleteEventArgs) Handles BdsTypes.BindingComplete, BdsType.BindingComplete, BdsCalibrage.BindingComplete
        ' Only a successful push from a control into the data source counts as an edit, and only
        ' for a binding context that is not read-only. Reads into controls (Format) do not count.
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate AndAlso (e.BindingCompleteState = BindingCompleteState.Success And e.Binding.Control.BindingContext.IsReadOnly = False) Then
            DataChanged = True
        End If
        ' Any unsuccessful binding in any context, in either direction, shows its error text.
        If e.BindingCompleteState <> BindingCompleteState.Success Then
            MessageBox.Show("PartNumberBinding: " & e.ErrorText)
        End If
    End Sub
    Private Sub Bds_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsTypes.ListChanged, BdsType.ListChanged, BdsCalibrage.ListChanged
        Dim CurBds As BindingSource
        CurBds = sender
        Select Case e.ListChangedType
            ' Adding, deleting, moving or changing an item in any of the three binding sources
            ' counts as an edit. Other change types, such as Reset, leave DataChanged as it is.
            Case System.ComponentModel.ListChangedType.ItemAdded, System.ComponentModel.ListChangedType.ItemDeleted, System.ComponentModel.ListChangedType.ItemMoved, System.ComponentModel.ListChangedType.ItemChanged
                DataChanged = True
                Exit Select
            Case Else
        End Select
        ' Both grid captions are refreshed with their current visible row counts on every list
        ' change, whatever its type.
        GridObjectType.Text = "Liste des Matériaux (" & GridObjectType.Rows.Count.ToString & ")"
        GridCalibre.Text = "Liste des Calibres (" & GridCalibre.Rows.Count.ToString & ")"
    End Sub
#Region "Evénements Grid 'GridType'"
    ' Initialisation de la liste CbTypes
    Private Sub CbTypes_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CbTypes.InitializeLayout
        ' CbTypes shows a single read-only ObjectType column. A click selects the whole row, so
        ' the user picks a type and cannot edit it.
        Dim Band As UltraGridBand = e.Layout.Bands(0)
        Band.HeaderVisible = False
        Band.Header.Caption = "Liste des Types d'objets SELREVEL"
        Band.Header.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Band.Header.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))

        Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn
        ' Champ 'ObjectType'
        Column = Band.Columns("ObjectType")
        Column.Hidden = False ' Affich ou non le champ dans la grille
        Column.Header.Caption = "Type d'objet SELREVEL"
        Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect


        ' Propriétés de chargement du GridType
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        ' Override de l'aspect
        With Band.Override
            .AllowDelete = DefaultableBoolean.False
            .AllowAddNew = AllowAddNew.No
            .AllowUpdate = DefaultableBoolean.True
            .SelectTypeRow = SelectType.Single
            .AllowColMoving = AllowColMoving.NotAllowed
            .AllowColSizing = AllowColSizing.None
            .AllowColSwapping = AllowColSwapping.NotAllowed
            .RowSizing = RowSizing.Fixed
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement
            .SpecialRowSeparator = SpecialRowSeparator.TemplateAddRow
            .SpecialRowSeparatorAppearance.BackColor = System.Drawing.Color.Maroon
        End With
        ' Applique l'apparence du GridType
        SSAwInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)

    End Sub
    ' Initialisation de la grille GridObjectType
    Private Sub GridObjectType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridObjectType.InitializeLayout
        Dim Band As UltraGridBand = e.Layout.Bands(0)
        Band.HeaderVisible = False
        Band.Header.Caption = "Liste des Matériaux"
        Band.Header.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Band.Header.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))

        Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn
        ' Champ 'ObjectType'
        Column = Band.Columns("ObjectType")
        ' ObjectType stays editable although hidden, so values can still be set in code or by
        ' default. Null is not allowed, so a new row needs a value before it can be committed.
        Column.Hidden = True ' Affich ou non le champ dans la grille
        Column.Header.Caption = "Type d'objet"
        Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Default
        Column.CellMultiLine = DefaultableBoolean.False
        Column.AllowRowFiltering = DefaultableBoolean.False
        Column.Width = 100
        Column.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        ' Champ 'TypeName'
        Column = Band.Columns("TypeName")
        Column.Hidden = False ' Affich ou non le champ dans la grille
        Column.Header.Caption = "Nom du Matériel"
        Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Column.CellMultiLine = DefaultableBoolean.False
        Column.AllowRowFiltering = DefaultableBoolean.False
        Column.Width = 120
        Column.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Column.InvalidValueBehavior = Infragistics.Win.UltraWinGrid.InvalidValueBehavior.RetainValueAndFocus
        ' TypeName carries an ascending sort indicator, so material rows are listed by name.
        Column.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

        ' Champ 'Prefix'
        Column = Band.Columns("Prefix")
        Column.Hidden = False ' Affich ou non le champ dans la grille
        Column.Header.Caption = "Prefixe"
        Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Column.CellMultiLine = DefaultableBoolean.False
        Column.AllowRowFiltering = DefaultableBoolean.False
        Column.Width = 100
        Column.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Column.InvalidValueBehavior = Infragistics.Win.UltraWinGrid.InvalidValueBehavior.RetainValueAndFocus
        Column.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.None

        ' Champ 'FirstDiamètre'
        Column = Band.Columns("FirstDiamètre")
        Column.Hidden = False ' Affich ou non le champ dans la grille
        Column.Header.Caption = "Premier diamètre"
        Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Column.CellMultiLine = DefaultableBoolean.False
        Column.AllowRowFiltering = DefaultableBoolean.False
        Column.Width = 100
        Column.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Column.InvalidValueBehavior = Infragistics.Win.UltraWinGrid.InvalidValueBehavior.RetainValueAndFocus
        Column.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.None


        ' Champ 'Unité'
        Column = Band.Columns("Unité")
        Column.Hidden = False ' Affich ou non le champ dans la grille
        Column.Header.Caption = "Unité"
        Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Column.CellMultiLine = DefaultableBoolean.False
        Column.AllowRowFiltering = DefaultableBoolean.False
        Column.Width = 50
        Column.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Column.InvalidValueBehavior = Infragistics.Win.UltraWinGrid.InvalidValueBehavior.RetainValueAndFocus
        Column.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.None
        ' New material rows start with the unit "UR".
        Column.DefaultCellValue = "UR"

        ' Champ 'Tarif'
        Column = e.Layout.Bands(0).Columns("Tarif")
        Column.Header.Caption = "Tarif"
        Column.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
        Column.Hidden = False
        Column.Width = 150
        ' The default is copied from m_DefTarif when the layout initialises; a later change to
        ' Tarif affects new rows only after the layout is initialised again.
        Column.DefaultCellValue = m_DefTarif
        Column.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
        Column.EditorComponent = CbTarif
        Column.AllowRowFiltering = DefaultableBoolean.True
        Column.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.DropDownList
        Column.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Match
        Column.FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
        Column.FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand

        ' Propriétés de chargement du GridType
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        ' Override de l'aspect
        With Band.Override
            .AllowDelete = DefaultableBoolean.True
            ' A template row at the bottom lets the user add materials; new material rows are
            ' saved only by Apply, OK or the close prompt.
            .AllowAddNew = AllowAddNew.TemplateOnBottom
            .AllowRowFiltering = DefaultableBoolean.False
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.Default
            .TemplateAddRowAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
            .TemplateAddRowAppearance.BorderColor = System.Drawing.Color.Red
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
            .AddRowAppearance.BackColor = System.Drawing.Color.LightYellow
            .AddRowAppearance.ForeColor = System.Drawing.Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = 2
            .SpecialRowSeparator = SpecialRowSeparator.TemplateAddRow
            .SpecialRowSeparatorAppearance.BackColor = System.Drawing.Color.Maroon
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        End With
        ' Applique l'apparence du GridType
        SSAwInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)
    End Sub
    'Evénement lorsque l'ont change de ligne active de GridObjectType
    Private Sub GridObjectType_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridObjectType.AfterSelectChange
        ' Selection drives activation: selecting a row, by a click or by GetRegValues, makes it
        ' the active row, which raises AfterRowActivate and refilters the calibres.
        If Me.GridObjectType.Selected.Rows.Count > 0 Then
            GridObjectType.ActiveRow = Me.GridObjectType.Selected.Rows(0)
        End If
    End Sub
    ' Evènement avant d'activer une ligne du Grid GridObjectType
    Private Sub GridObjectType_BeforeRowActivate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridObjectType.BeforeRowActivate
    End Sub
    ' Evènement après d'activer une ligne du Grid GridTypes
    Private Sub GridObjectType_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles GridObjectType.AfterRowActivate
        ' For the add row, the first cell is selected and activated so the user starts at the
        ' beginning of the row.
        If GridObjectType.ActiveRow.IsAddRow Then
            ' Rend possible le change de row au lieu d'aller directement à la dernier colonne de la grille
            Me.GridObjectType.DisplayLayout.ActiveRow.Cells(0).Selected = True
            Me.GridObjectType.ActiveRow.Cells(0).Activate()
        End If
        'Supprime tous les filtres sur la grille GridCalibre
        GridCalibre.Rows.ColumnFilters.ClearAllFilters()

        ' GridCalibre is usable only while a material row is active, and the calibre handlers
        ' below depend on this when they read GridObjectType.ActiveRow.
        If GridObjectType.ActiveRow Is Nothing Then
            Me.GridCalibre.Enabled = False
        Else
            GridCalibre.Enabled = True
            'Définie le TypeName actif
            CurTypeName = GridObjectType.ActiveRow.Cells("TypeName").Value.ToString
            ' Stored for GridCalibre_AfterCellUpdate, which loads this tarif when an article
            ' number changes.
            CurTarif = GridObjectType.ActiveRow.Cells("Tarif").Value.ToString
            ' Filterer la grille par rapport à CurTypeName
            GridCalibre.Rows.ColumnFilters("TypeName").FilterConditions.Add(FilterComparisionOperator.Equals, CurTypeName)
            ' Affecte la valeur par défaut de CurTypeName sur la colonne TypeName du Grid GridCalibre
            Me.GridCalibre.DisplayLayout.Bands(0).Columns("TypeName").DefaultCellValue = CurTypeName
        End If

    End Sub
    ' Evènement lors de la modification d'un enregistrement du Grid GridTypes
    Private Sub GridObjectType_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridObjectType.BeforeCellUpdate
    End Sub
    ' Evènement avant de supprimer un enregistrement du Grid GridTypes
    Private Sub GridObjectType_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridObjectType.BeforeRowsDeleted
        Dim DeleteRows As DialogResult
        ' The grid's own prompt is suppressed and replaced by a Yes/No box with No as the default;
        ' for example, deleting 3 rows asks about "3 ObjectType(s)", and No cancels the whole
        ' deletion.
        e.DisplayPromptMsg = False
        DeleteRows = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " ObjectType(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If DeleteRows = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub
    'Evénement après avoir supprimer un enregistrement
    Private Sub GridObjectType_AfterRowsDeleted(ByVal sender As Object, ByVal e As EventArgs) Handles GridObjectType.AfterRowsDeleted
        'Mise a jour de la base de données
        UpdateDatas()

    End Sub
    ' Evènement lorsque une erreur survient en lien avec les données
    Private Sub GridObjectType_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles GridObjectType.Error
        ' Comme il s'agit d'une erreur db (ERROR_SOURCE_DATA) on peut
        '	l'interpreter en tant que telle
        If e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Data Then
            ' Data errors are written to the console with their exception type, column, row index
            ' and source.
            Console.WriteLine("Data Error: Error text = " + e.DataErrorInfo.ErrorText)
            If e.DataErrorInfo.Exception IsNot Nothing Then
                Console.WriteLine("Data Error: Exception type = " + e.DataErrorInfo.Exception.[GetType]().Name)
            Else
                Console.WriteLine("Data Error: No Exception.")
            End If
            If e.DataErrorInfo.Cell IsNot Nothing Then
                Console.WriteLine("DataError: Cell's column key = " + e.DataErrorInfo.Cell.Column.Key)
            Else
                Console.WriteLine("DataError: No cell.")
            End If
            If e.DataErrorInfo.Row IsNot Nothing Then
                Console.WriteLine("DataError: Index of the row involved = " & e.DataErrorInfo.Row.Index)
            Else
                Console.WriteLine("DataError: No row.")
            End If
            Console.Write("DataError: Source of the error is ")
            Select Case e.DataErrorInfo.Source
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.CellUpdating
                    If e.DataErrorInfo.InvalidValue Is Nothing Then
                        Console.WriteLine("Cell updating.")
                    Else
                        Console.WriteLine("Cell updating with invalid value of " + e.DataErrorInfo.InvalidValue.ToString())
                    End If
                    Exit Select
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowAdding
                    Console.WriteLine("Row adding.")
                    Exit Select
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowDeleting
                    Console.WriteLine("Row deleting.")
                    Exit Select
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowUpdating
                    Console.WriteLine("Row updating.")
                    Exit Select
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.Unknown
                    Console.WriteLine("Unknown.")
                    Exit Select
            End Select
            ' Cancelling stops the grid's own error handling; this message box takes its place.
            ' Because the edited columns use RetainValueAndFocus, the invalid text normally stays
            ' in the cell for correction.
            e.Cancel = True
            MessageBox.Show(Me, "Entrez une valeur Valide !." & ControlChars.CrLf & ControlChars.CrLf & "Détail : " & e.ErrorText, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Si l'erreur est de type input de mask (ERROR_TYPE_MASK),
        '	on peut l'interpreter en tant que telle
        If e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Mask Then
            Console.WriteLine("Mask Error: Invalid text = " + e.MaskErrorInfo.InvalidText)
            Console.WriteLine("Mask Error: Character position = " & e.MaskErrorInfo.StartPos)
            e.MaskErrorInfo.CancelBeep = True
            Return
        End If

        ' Any other error type is cancelled and only logged, so the user sees no message for it.
        e.Cancel = True
        Console.WriteLine("Unknown error occured with the error message of: " + e.ErrorText)
    End Sub
    ' Evènement lorsque l'ont désir visualiser le catalogue
    Private Sub GridObjectType_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridObjectType.ClickCellButton
        ' Only the Tarif column reacts. OK writes both the chosen tarif and its database name into
        ' the row, and Cancel leaves the row unchanged.
        If e.Cell.Column.Key = "Tarif" Then
            Dim CurRow As UltraGridRow = e.Cell.Row

            If ObjCatalogueList Is Nothing Then ObjCatalogueList = New CFCatalogueList
            With ObjCatalogueList
                .ShowDialog()
                Select Case .DialogResult
                    Case DialogResult.OK
                        e.Cell.Value = .Tarif
                        CurRow.Cells("BaseName").Value = .DataBaseName
                    Case DialogResult.Cancel
                        Exit Select
                End Select
            End With
        End If
    End Sub
#End Region
#Region "Evénement Grid 'GridCalibre'"
    ' Initialisation de la grille GridCalibre
    Private Sub GridCalibre_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridCalibre.InitializeLayout
        Dim Band As UltraGridBand = e.Layout.Bands(0)
        Band.HeaderVisible = False
        Band.Header.Caption = "Liste des Calibres"
        Band.Header.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Band.Header.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))

        Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn
        ' Champ 'TypeName'
        Column = Band.Columns("TypeName")
        ' TypeName is hidden and read-only on existing rows; its layout default is CurTypeName at
        ' layout time, and AfterRowActivate replaces that default on each activation.
        Column.Hidden = True ' Affich ou non le champ dans la grille
        Column.Header.Caption = "Nom du Type"
        Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Column.CellMultiLine = DefaultableBoolean.False
        Column.AllowRowFiltering = DefaultableBoolean.False
        Column.Width = 65
        Column.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Column.DefaultCellValue = CurTypeName
        Column.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.None

        ' Champ 'Diamètre'
        Column = Band.Columns("Diamètre")
        Column.Hidden = False ' Affich ou non le champ dans la grille
        Column.Header.Caption = "Diamètre"
        Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Column.CellMultiLine = DefaultableBoolean.False
        Column.AllowRowFiltering = DefaultableBoolean.False
        Column.Width = 100
        Column.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Column.InvalidValueBehavior = Infragistics.Win.UltraWinGrid.InvalidValueBehavior.RetainValueAndFocus
        Column.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.None


        ' Champ 'Débit'
        Column = Band.Columns("Débit")
        Column.Hidden = False ' Affich ou non le champ dans la grille
        Column.Header.Caption = "Débit"
        Column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Column.CellMultiLine = DefaultableBoolean.False
        Column.AllowRowFiltering = DefaultableBoolean.False
        Column.Width = 65
        Column.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Column.InvalidValueBehavior = Infragistics.Win.UltraWinGrid.InvalidValueBehavior.RetainValueAndFocus
        ' Calibres are sorted by ascending Débit within the active material.
        Column.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

        'Champ 'NoArticle'
        Column = e.Layout.Bands(0).Columns("NoArticle")
        Column.Hidden = False
        Column.Header.Caption = "No Article"
        Column.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Column.CellMultiLine = DefaultableBoolean.False
        ' NoArticle is an edit button column: the button opens the article dialog, and the text
        ' can also be typed in directly.
        Column.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        Column.CellButtonAppearance.Image = My.Resources.GListe
        Column.AllowRowFiltering = DefaultableBoolean.True
        Column.Width = 100

        ' Override de l'aspect
        With Band.Override
            .AllowDelete = DefaultableBoolean.True
            .AllowAddNew = AllowAddNew.TemplateOnBottom
            .AllowRowFiltering = DefaultableBoolean.False
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement
            ' A filter row sits above the calibres. NoArticle is the only column here whose own
            ' setting allows filtering.
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Edit
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
            ' With the operator hidden and defaulting to StartsWith, typing "12" in the NoArticle
            ' filter cell keeps only calibres whose article number starts with "12", and the rows
            ' are refiltered on each keystroke.
            .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = System.Drawing.Color.LightYellow
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.Default
            .TemplateAddRowAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
            .TemplateAddRowAppearance.BorderColor = System.Drawing.Color.Red
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
            .AddRowAppearance.BackColor = System.Drawing.Color.LightYellow
            .AddRowAppearance.ForeColor = System.Drawing.Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = 2
            .SpecialRowSeparator = SpecialRowSeparator.TemplateAddRow
            .SpecialRowSeparatorAppearance.BackColor = System.Drawing.Color.Maroon
            .HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        End With
        ' Applique l'apparence du GridCalibre
        SSAwInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)
    End Sub
    ' Evènement lors de la modification d'un enregiistrement du Grid GridCalibre
    Private Sub GridCalibre_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridCalibre.BeforeCellUpdate
    End Sub
    ' Evènement avant d'activer une ligne du Grid GridCalibre
    Private Sub GridCalibre_BeforeRowActivate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridCalibre.BeforeRowActivate
        Dim CurRow As UltraGridRow = e.Row
        ' TypeName becomes editable only while the add row is active, so new calibres can receive
        ' a type while existing ones keep theirs; the setting is made on the column, so it is
        ' switched back on every activation.
        If CurRow.IsAddRow Then
            CurRow.Band.Columns("TypeName").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            CurRow.Band.Columns("TypeName").CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Else
            CurRow.Band.Columns("TypeName").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            CurRow.Band.Columns("TypeName").CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        End If
    End Sub
    ' Evènement avant de supprimer un enregistrement du Grid GridCalibre
    Private Sub GridCalibre_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridCalibre.BeforeRowsDeleted
        Dim DeleteRows As DialogResult
        ' Same confirmation as for materials; unlike materials, confirmed calibre deletions are
        ' not saved until UpdateDatas runs.
        e.DisplayPromptMsg = False
        DeleteRows = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Calibre(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If DeleteRows = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub
    ' Evènement lorsque une erreur survient en lien avec les données
    Private Sub GridCalibre_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles GridCalibre.Error
        ' Comme il s'agit d'une erreur db (ERROR_SOURCE_DATA) on peut
        ' l'interpreter en tant que telle
        If e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Data Then
            ' Same handling as GridObjectType_Error: data errors are logged, cancelled and
            ' reported in a message box, mask errors only lose their beep, and other errors are
            ' cancelled silently.
            Console.WriteLine("Data Error: Error text = " + e.DataErrorInfo.ErrorText)
            If e.DataErrorInfo.Exception IsNot Nothing Then
                Console.WriteLine("Data Error: Exception type = " + e.DataErrorInfo.Exception.[GetType]().Name)
            Else
                Console.WriteLine("Data Error: No Exception.")
            End If
            If e.DataErrorInfo.Cell IsNot Nothing Then
                Console.WriteLine("DataError: Cell's column key = " + e.DataErrorInfo.Cell.Column.Key)
            Else
                Console.WriteLine("DataError: No cell.")
            End If
            If e.DataErrorInfo.Row IsNot Nothing Then
                Console.WriteLine("DataError: Index of the row involved = " & e.DataErrorInfo.Row.Index)
            Else
                Console.WriteLine("DataError: No row.")
            End If
            Console.Write("DataError: Source of the error is ")
            Select Case e.DataErrorInfo.Source
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.CellUpdating
                    If e.DataErrorInfo.InvalidValue Is Nothing Then
                        Console.WriteLine("Cell updating.")
                    Else
                        Console.WriteLine("Cell updating with invalid value of " + e.DataErrorInfo.InvalidValue.ToString())
                    End If
                    Exit Select
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowAdding
                    Console.WriteLine("Row adding.")
                    Exit Select
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowDeleting
                    Console.WriteLine("Row deleting.")
                    Exit Select
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowUpdating
                    Console.WriteLine("Row updating.")
                    Exit Select
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.Unknown
                    Console.WriteLine("Unknown.")
                    Exit Select
            End Select
            e.Cancel = True
            MessageBox.Show(Me, "Entrez une valeur Valide !." & ControlChars.CrLf & ControlChars.CrLf & "Détail : " & e.ErrorText, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Si l'erreur est de type input de mask (ERROR_TYPE_MASK), 
        ' on peut l'interpreter en tant que telle
        If e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Mask Then
            Console.WriteLine("Mask Error: Invalid text = " + e.MaskErrorInfo.InvalidText)
            Console.WriteLine("Mask Error: Character position = " & e.MaskErrorInfo.StartPos)
            e.MaskErrorInfo.CancelBeep = True
            Return
        End If

        e.Cancel = True
        Console.WriteLine("Unknown error occured with the error message of: " + e.ErrorText)
    End Sub
    ' Evènement après la mise a jour d'un enregistrement du Grid GridCalibre
    Private Sub GridCalibre_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridCalibre.AfterCellUpdate
        ' Changing an article number makes sure the active material's tarif is loaded, using the
        ' CurTarif field set on activation; the result of LoadTarif is not used here.
        If e.Cell.Column.Key = "NoArticle" Then
            LoadTarif(CurTarif)
        End If
    End Sub
    ' Evènement lorsque l'ont désir visualiser le catalogue
    Private Sub GridCalibre_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridCalibre.ClickCellButton
        ' Handles the NoArticle button: it loads the tarif of the active material, then shows the
        ' article dialog for that tarif.
        Dim CurGrid As UltraGrid = sender
        Dim CurRow As UltraGridRow = e.Cell.Row
        ' This local CurTarif hides the field of the same name and is read from the cell's display
        ' text. GridCalibre is enabled only while GridObjectType has an active row, so ActiveRow
        ' is set whenever the button can be clicked.
        Dim CurTarif As String = GridObjectType.ActiveRow.Cells("Tarif").Text
        If e.Cell.Column.Key = "NoArticle" Then
            ' The dialog opens only when LoadTarif returns True, which it does unless an exception
            ' occurred while loading.
            If LoadTarif(CurTarif) Then
                With ObjDlgArticle
                    .Tarif = CurTarif
                    .DataSetCatalogue = Ds_Catalogue
                    .ShowDialog()
                    If .DialogResult = DialogResult.OK Then
                        ' An empty article number from the dialog leaves the cell unchanged. A
                        ' non-empty one is written to the cell, which raises AfterCellUpdate and
                        ' calls LoadTarif again, this time with the CurTarif field.
                        If .NoArticle <> String.Empty Then CurRow.Cells("NoArticle").Value = .NoArticle
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Alternative picker that opens CFCatalogue modally in dialogue mode for CurTarif. OK writes
    ''' the chosen article number into the given row, and Cancel leaves it unchanged.
    ''' </summary>
    Private Sub GetNoArticle(ByVal iRow As UltraGridRow)
        If ObjCatalogue Is Nothing Then ObjCatalogue = New CFCatalogue
        With ObjCatalogue
            .ModeDialogue = True
            .Tarif = CurTarif
            .ShowDialog()
            Select Case .DialogResult
                Case DialogResult.OK
                    iRow.Cells("NoArticle").Value = .NoArticle
                Case DialogResult.Cancel
                    Exit Select
            End Select
        End With
    End Sub
#End Region
#Region "Evénements Grid 'CbTarif'"
    ''' <summary>
    ''' Shared by both tarif combos. CbDefTarif's DisplayMember is set here whichever of the two
    ''' combos raised the event.
    ''' </summary>
    Private Sub CbDefTarif_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CbDefTarif.InitializeLayout, CbTarif.InitializeLayout
        ' Appliquer l'apparence de la grille
        SSAwInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)
        e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        ' Only Tarif, Information and Loaded are shown; the other catalogue list columns stay
        ' hidden but remain in the bound data.
        CbDefTarif.DisplayMember = "Tarif"
        ' Propriétés des colonnes
        ' Mise a jour des Caption des Colonnes
        Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn
        ' Champ 'Tarif'
        Column = e.Layout.Bands(0).Columns("Tarif")
        Column.Header.Caption = "Tarif"
        Column.Hidden = False
        Column.Width = 150

        ' Champ 'Information'
        Column = e.Layout.Bands(0).Columns("Information")
        Column.Header.Caption = "Information"
        Column.Hidden = False
        Column.Width = 200

        ' Champ 'DataBaseName'
        Column = e.Layout.Bands(0).Columns("DataBaseName")
        Column.Header.Caption = "DataBaseName"
        Column.Hidden = True
        Column.Width = 200

        ' Champ 'NoTarif'
        Column = e.Layout.Bands(0).Columns("NoTarif")
        Column.Header.Caption = "NoTarif"
        Column.Hidden = True
        Column.Width = 100

        ' Champ 'URL'
        Column = e.Layout.Bands(0).Columns("URL")
        Column.Header.Caption = "URL"
        Column.Hidden = True
        Column.Width = 100

        ' Champ 'IdList'
        Column = e.Layout.Bands(0).Columns("IdList")
        Column.Header.Caption = "IdList"
        Column.Hidden = True
        Column.Width = 50

        ' Champ 'IdYear'
        Column = e.Layout.Bands(0).Columns("IdYear")
        Column.Header.Caption = "IdYear"
        Column.Hidden = True
        Column.Width = 50

        ' Champ 'Loaded'
        Column = e.Layout.Bands(0).Columns("Loaded")
        ' The Loaded flag is the one LoadTarif checks, so this column shows which tarifs are
        ' already in memory.
        Column.Header.Caption = "Chargé"
        Column.Hidden = False
        Column.Width = 50
    End Sub
    'Evénement de survol des listes de Tarif
    Private Sub CbDefTarif_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbDefTarif.MouseHover, CbTarif.MouseHover
        StatusBar.Panels.Item("Status").Text = "Sélectionnez un Tarif"
    End Sub
    Private Sub CbDefTarif_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbDefTarif.MouseLeave, CbTarif.MouseLeave
        StatusBar.Panels.Item("Status").Text = ""
    End Sub
    ' Positionne la base de données a la bonne position.
    Private Sub SetBdsTarif(ByVal Tarif As String)
        ' Moves BdsTarif to the row whose Tarif matches, ignoring case. m_DefTarif changes only on
        ' a match, so an unknown tarif leaves both the position and the default as they were.
        If BdsTarif.Count > 0 Then
            For Each BdsRowView As DataRowView In BdsTarif.List
                If Tarif = BdsRowView("Tarif").ToString Then
                    ' The loop continues after a match, so if several rows match, the last one
                    ' sets the position.
                    BdsTarif.Position = BdsTarif.List.IndexOf(BdsRowView)
                    m_DefTarif = Tarif
                End If
            Next
        End If
    End Sub
    ' Recherche l'element par defaut du CbDefTarif et l'active
    Private Sub SetDefTarif()
        Dim Loaded As Boolean
        ' Writes each catalogue's tarif and Loaded state to the console, for diagnosis only.
        If Ds_Catalogue.TblListCatalogue.Count > 0 Then
            For Each Row As DsCatalogue.TblListCatalogueRow In Ds_Catalogue.TblListCatalogue
                Console.WriteLine("Tarif " & Row.Tarif.ToString & " chargé : " & Row.Loaded.ToString)
            Next
        End If
        ' Selects every CbDefTarif row whose Tarif equals m_DefTarif. The local Loaded records a
        ' match found here, not that a catalogue has been loaded.
        If Not CbDefTarif.Rows Is Nothing Then
            If m_DefTarif <> String.Empty Then
                For Each BandRow As UltraGridRow In CbDefTarif.Rows
                    If BandRow.Cells("Tarif").Value.ToString = m_DefTarif Then
                        BandRow.Selected = True
                        Loaded = True
                    End If
                Next
            End If
            ' With no match, for example when m_DefTarif is empty, the first row is selected
            ' instead.
            If (CbDefTarif.Rows.Count > 0) And Not Loaded Then
                CbDefTarif.Rows(0).Selected = True
            End If
        End If
    End Sub
#End Region
#Region " Evénements de la ContextMenuStrip "
    ' Evènement Mouvedown du Grid
    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridObjectType.MouseDown, GridCalibre.MouseDown
        'Vérifie si l'ont est dans le Grid
        Dim CurGrid As UltraGrid = sender

        ' Only the right button is handled. The previous context is cleared first, so a
        ' right-click outside any row leaves m_RowContext Nothing and the menu is then cancelled.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            NullifyAllContextObjects()
            Dim gridPoint As New Point(e.X, e.Y)
            Dim CurElement As UIElement = CurGrid.DisplayLayout.UIElement.ElementFromPoint(gridPoint)

            ' No UI element under the pointer means there is nothing to record.
            If CurElement Is Nothing Then Exit Sub
            ' Récupère le row
            Dim row As UltraGridRow = _
                DirectCast(CurElement.GetContext(GetType(UltraGridRow)), _
                           UltraGridRow)
            ' The right-click only records the row; it does not select it. The menu actions work
            ' on the grid's selected rows, which can differ from the clicked row.
            If Not row Is Nothing Then
                m_RowContext = row
            End If
        End If
    End Sub
    Private Sub NullifyAllContextObjects()
        m_BandContext = Nothing
        m_CellContext = Nothing
        m_ColumnContext = Nothing
        m_ColumnHeaderContext = Nothing
        m_RowContext = Nothing
    End Sub
    'Evénement d'ouverture de la ContextMenuStrip 
    Private Sub ContextMenuStrip_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCtxMenuStrip.Opening
        ' Runs before the menu appears and cancels it unless it was opened on one of the grids.
        Dim CurCtxMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)
        If TypeOf (CurCtxMenu.SourceControl) Is UltraGrid Then
            'Récupère le Grid source
            Dim CurGrid As UltraGrid = CType(CurCtxMenu.SourceControl, UltraGrid)
            ' The menu is cancelled when no row was right-clicked, the grid is empty or no row is
            ' selected. With Or every test is evaluated, and the SourceControl cast above
            ' guarantees CurGrid is set.
            If m_RowContext Is Nothing Or CurGrid.Rows.Count = 0 Or CurGrid.Selected.Rows.Count = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            'Ne pas Afficher le menu si le row est un add row template
            If m_RowContext.IsTemplateAddRow Or m_RowContext.IsAddRow Then
                e.Cancel = True
                Exit Sub
            End If
            ' Initialisation du menu 
            Dim CollRowSel As SelectedRowsCollection = CurGrid.Selected.Rows
            ' Dispatches on the control name, so renaming either grid in the designer would leave
            ' the menu items unconfigured.
            Select Case CurGrid.Name
                Case "GridObjectType" ' Menu Contextuel Grid GridObjectType
                    InitCtxGridObjectType(CurCtxMenu, CollRowSel)
                Case "GridCalibre" ' Menu Contextuel du Grid GridCalibre
                    InitCtxGridCalibre(CurCtxMenu, CollRowSel)
                Case Else
            End Select
        Else
            e.Cancel = True
        End If
    End Sub
    'Initialisation du Menu Contextuel Pour le Type GridObjectType
    Private Sub InitCtxGridObjectType(ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As SelectedRowsCollection)
        ' Acts only when the menu's Name is "ContextMenuStrip"; for any other name the items keep
        ' their earlier text and state.
        If CtxMenu.Name = "ContextMenuStrip" Then
            Dim Ctxitem As ToolStripItem
            ' Initialise le menu Suppression  des lignes sélectionnées
            Ctxitem = DirectCast(CtxMenu.Items.Item("CtxDel"), ToolStripItem)
            Ctxitem.Text = "Supprimer"
            Ctxitem.Visible = True
            Ctxitem.Enabled = True
            ' Initialise l'ouverture du Catalogue
            Ctxitem = DirectCast(CtxMenu.Items.Item("CtxTarif"), ToolStripItem)
            Ctxitem.Text = "Tarif"
            Ctxitem.Visible = True
            Ctxitem.Enabled = True
        End If
    End Sub
    'Initialisation du Menu Contextuel Pour le Type GridCalibre
    Private Sub InitCtxGridCalibre(ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As SelectedRowsCollection)
        If CtxMenu.Name = "ContextMenuStrip" Then
            Dim Ctxitem As ToolStripItem
            ' Initialise le menu Suppression
            Ctxitem = DirectCast(CtxMenu.Items.Item("CtxDel"), ToolStripItem)
            Ctxitem.Text = "Supprimer"
            Ctxitem.Visible = True
            Ctxitem.Enabled = True
            ' Initialise l'ouverture du Catalogue
            Ctxitem = DirectCast(CtxMenu.Items.Item("CtxTarif"), ToolStripItem)
            Ctxitem.Text = "Tarif"
            Ctxitem.Visible = True
            ' The same items as for materials, but Tarif is shown disabled for the calibre grid.
            Ctxitem.Enabled = False
        End If
    End Sub
    ' Evènement click du Menu Contextuel des Grids
    Private Sub ContextMenuStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxTarif.Click, CtxDel.Click
        Dim CurMnuItem As ToolStripMenuItem = sender
        ' SourceControl is the grid the menu was opened on, which Opening has already checked to
        ' be an UltraGrid.
        Dim CurGrid As UltraGrid = CType(CurMnuItem.Owner, ContextMenuStrip).SourceControl
        Dim CurRow As UltraGridRow
        Select Case CurMnuItem.Name
            Case "CtxDel"
                If CurGrid.Rows.Count > 0 Then
                    If CurGrid.Selected.Rows.Count > 0 Then
                        ' DeleteSelectedRows raises BeforeRowsDeleted, so the confirmation box
                        ' appears. On the material grid AfterRowsDeleted then saves at once.
                        CurGrid.DeleteSelectedRows()
                    End If
                End If
            Case "CtxTarif"
                If CurGrid.Rows.Count > 0 Then
                    If CurGrid.Selected.Rows.Count > 0 Then
                        ' Only the first selected row receives the chosen tarif and its database
                        ' name, as with the Tarif cell button.
                        CurRow = CurGrid.Selected.Rows(0)
                        If ObjCatalogueList Is Nothing Then ObjCatalogueList = New CFCatalogueList
                        With ObjCatalogueList
                            .ShowDialog()
                            Select Case .DialogResult
                                Case DialogResult.OK
                                    CurRow.Cells("Tarif").Value = .Tarif
                                    CurRow.Cells("BaseName").Value = .DataBaseName
                                    Exit Select
                                Case DialogResult.Cancel
                                    Exit Select
                            End Select
                        End With
                    End If
                End If
        End Select
    End Sub
#End Region
#Region " Evènéments des Boutons "
    'Evénement de cliques sur les boutons
    Private Sub BtnEvents(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click
        Dim CurButton As Infragistics.Win.Misc.UltraButton = sender
        Select Case CurButton.Name
            Case "BtnAnnuler"
                ' Closes without saving; Form_Closing still prompts if DialogResult is None or OK
                ' and edits are pending.
                Me.Close()
            Case "BtnOk"
                ' Close runs whether or not the save succeeded. A failed save leaves DataChanged
                ' set, so Form_Closing may prompt again, depending on DialogResult.
                UpdateDatas()
                Me.Close()
            Case "BtnAppliquer"
                ' Saves and keeps the form open; on success DataChanged becomes False, which
                ' disables this button.
                UpdateDatas()
        End Select
    End Sub
#End Region
#Region " Evènéments des Grids "
    'Evénement de survol des Grids
    Private Sub Grid_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridObjectType.MouseHover, GridCalibre.MouseHover
        Dim CurGrid As UltraGrid = sender
        Select Case CurGrid.Name
            Case "GridObjectType"
                ' These hover texts go to the status bar's Text and not to its Status panel, which
                ' other messages use.
                StatusBar.Text = "Liste des Types"
            Case "GridCalibre"
                StatusBar.Text = "Liste des Calibres"
        End Select
    End Sub
    Private Sub Grid_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridObjectType.MouseLeave, GridCalibre.MouseLeave
        StatusBar.Text = ""
    End Sub
#End Region
#Region " Evènéments des Boutons "
    'Evénement de survol des boutons
    Private Sub BtnAppliquer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAnnuler.MouseHover, BtnOk.MouseHover, BtnAppliquer.MouseHover
        Dim CurButton As Infragistics.Win.Misc.UltraButton = sender
        Select Case CurButton.Name
            Case "BtnAnnuler"
                StatusBar.Text = "Annuler"
            Case "BtnOk"
                StatusBar.Text = "Appliquer les modifications et retour"
            Case "BtnAppliquer"
                StatusBar.Text = "Appliquer les modifications"
        End Select
    End Sub
    Private Sub BtnAppliquer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAnnuler.MouseLeave, BtnOk.MouseLeave, BtnAppliquer.MouseLeave
        StatusBar.Text = ""
    End Sub
#End Region
#Region " Evenements de datas "
    ' Evénement de creations des différentes Datasets
    Private Sub ObjDataServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjAcDatasServer.DataLoad
        ' The data server's loading message goes to the Status panel; DoEvents lets it paint
        ' during long synchronous loads.
        StatusBar.Panels.Item("Status").Text = MsgLoading
        ' Force l'affichage du message
        Application.DoEvents()
    End Sub
    ' Evenement de positionnement de la barre de progréssion
    Private Sub ObjDataServer_Progress(ByVal sender As Object, ByVal e As DataServerProgressEventArgs) Handles ObjAcDatasServer.Progress
        With StatusBar.Panels.Item("ProgressBar").ProgressBarInfo
            ' An InitValue notice resets the bar and sets its range and message, and later notices
            ' only move the value. For example, Min 0 and Max 50 followed by Value 25 shows the
            ' bar half full.
            If e.InitValue = True Then
                .Value = 0
                .Minimum = e.Min
                .Maximum = e.Max
                StatusBar.Panels.Item("Status").Text = e.Message
            Else
                .Value = e.Value
            End If
        End With
        StatusBar.Refresh()
    End Sub
    'Chargement des données des Calibres
    Private Function LoadDatas(ByVal DataSet As DsAcDatas) As Boolean
        ' The BindingLed panel is red while data is being loaded and turns lime again in Finally,
        ' whether the load succeeded or not.
        StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Red

        StatusBar.Panels.Item("Status").Text = "Veuillez patienter, chargement des Listes de Calibrages..."
        StatusBar.Refresh()
        Try
            ' Clearing first makes the merge a full replacement of the calibration data. Merged
            ' rows keep the row states they had in the source dataset, so pending changes there
            ' are sent by the next UpdateDatas. After an exception the function returns its
            ' default, False.
            Ds_AcDatas.Clear()
            Ds_AcDatas.Merge(DataSet)
            Return True
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors du chargement des Listes de Calibrages !." & ControlChars.CrLf & ex.Message, "LoadDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels.Item("Status").Text = ""
        End Try
    End Function
    'Charge les données des Catalogues 
    Private Function LoadDatasCatalogue(ByVal DataSet As DsCatalogue) As Boolean
        StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Red

        StatusBar.Panels.Item("Status").Text = "Veuillez patienter, chargement des Catalogues..."
        StatusBar.Refresh()
        Try
            ' No Clear here, so catalogue rows from earlier sets remain. Incoming values replace
            ' those of rows with the same key, and SetDefTarif then picks the default tarif in
            ' CbDefTarif.
            Ds_Catalogue.Merge(DataSet, False)
            SetDefTarif()
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors du chargement des Catalogues !." & ControlChars.CrLf & ex.Message, "SetDatasCatalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels.Item("Status").Text = ""
        End Try
    End Function

    'Mise a jour de l'origine des données
    Private Function UpdateDatas() As Boolean
        Dim DataSetChange As DsAcDatas
        ' UpdateState starts with no datasets, zero counts and no error. The EndEdit calls that
        ' follow commit any edit still open in a bound control, such as a cell being typed in, so
        ' HasChanges sees it.
        Dim UpdateState As New UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)
        'Valide les éditions en cours
        BdsTypes.EndEdit()
        BdsType.EndEdit()
        BdsCalibrage.EndEdit()

        Try
            With StatusBar
                .Panels.Item("Updated").Text = String.Empty
                .Panels.Item("Deleted").Text = String.Empty
                .Panels.Item("Added").Text = String.Empty
                .Panels.Item("Status").Text = "Veuillez patienter, Enregistrements des Listes de Calibrages..."
            End With
            With StatusBar.Panels.Item("ProgressBar").ProgressBarInfo
                .Value = 0
                .Minimum = 0
                .Maximum = 100
            End With
            StatusBar.Refresh()

            StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Red
            ' With no changes, the success path below still runs: the counts show 0, 0 and 0,
            ' DataChanged is cleared and the function returns True.
            If Ds_AcDatas.HasChanges Then
                DataSetChange = Ds_AcDatas.GetChanges
                If DataSetChange Is Nothing Then
                    ' RAS
                Else
                    ' Rows carrying errors stop the save before the host is called, and the
                    ' dataset keeps its pending changes.
                    If DataSetChange.HasErrors Then
                        MessageBox.Show("Erreur lors de l'enregistrement des Listes de Calibrages !.", "UpdateDbDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        UpdateState.UpdateError = True
                    Else
                        UpdateState.DataSetChange = DataSetChange
                        UpdateState.DataSet = Ds_AcDatas
                        ' The handler runs synchronously and reports back through UpdateState;
                        ' only when UpdateError stays False are the changes accepted, so a failed
                        ' save keeps the rows pending for another attempt.
                        RaiseEvent DataUpdated(Me, UpdateState)
                        If Not UpdateState.UpdateError Then
                            StatusBar.Panels.Item("Status").Text = "Listes de Calibrages enregistrée(s)..."
                            ' Accepter les changements
                            Me.Ds_AcDatas.AcceptChanges()
                        End If
                    End If
                End If
            End If
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de Calibrages !." & ControlChars.CrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            UpdateState.UpdateError = True
        End Try
        If UpdateState.UpdateError Then
            StatusBar.Panels.Item("Status").Text = "Erreur lors de l'enregistrement des Listes de Calibrages !."
        Else
            With StatusBar
                .Panels.Item("Updated").Text = UpdateState.DatasModified.ToString
                .Panels.Item("Deleted").Text = UpdateState.DatasDeleted.ToString
                .Panels.Item("Added").Text = UpdateState.DatasAdded.ToString
            End With
            ' Assigning the function name sets the return value; the error path never does this,
            ' so it returns False and leaves DataChanged set.
            UpdateDatas = True
            Me.DataChanged = False
            StatusBar.Panels.Item("BindingLed").Appearance.BackColor = Color.Lime
        End If
        ' The progress bar is reset on both outcomes; on error the BindingLed panel stays red.
        StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Refresh()
    End Function
    'Evénement de chargement des catalogue du tarif actif
    Private Function LoadTarif(ByVal Tarif As String) As Boolean
        Dim RowList As New ArrayList
        ' Rows.Contains and Rows.Find need a primary key on TblListCatalogue, which here is the
        ' tarif name.
        Try
            ' Verifie si le catalogue à charger fait partie de la liste
            If Ds_Catalogue.TblListCatalogue.Rows.Contains(Tarif) Then
                ' Si celui si n'est pas chargé
                If Not DirectCast(Ds_Catalogue.TblListCatalogue.Rows.Find(New Object() {Tarif}), DsCatalogue.TblListCatalogueRow).Loaded Then
                    ' Runs only for a listed tarif whose Loaded flag is False. CbDefTarif's events
                    ' are switched off while its first row is selected, so no handler runs during
                    ' the load, and the Finally block switches them back on. Example: "T1" listed
                    ' and not loaded raises LoadCatalogue; "T1" already loaded, or not listed at
                    ' all, raises nothing and still returns True.
                    StatusBar.Panels.Item("Status").Text = "Charge le Tarif " & Tarif & " ..."
                    StatusBar.Refresh()
                    ' On désactive tous les événements du CbDefTarif
                    CbDefTarif.EventManager.AllEventsEnabled = False
                    ' Sélectionne la première ligne
                    CbDefTarif.PerformAction(UltraComboAction.FirstRowSelect)
                    ' The host is expected to load the tarif when it handles this event; this
                    ' method does not set the Loaded flag itself.
                    RaiseEvent LoadCatalogue(Me, New LoadCatalogueEndEventArgs(Tarif))
                    StatusBar.Panels.Item("Status").Text = "Tarif " & Tarif & " Chargé..."
                    StatusBar.Refresh()
                End If
            End If
            ' True means no exception occurred, not that the tarif was found or loaded.
            Return True
        Catch ex As System.Exception
            ' On an exception the message is shown and the function returns its default, False,
            ' which keeps GridCalibre_ClickCellButton from opening the article dialog.
            MessageBox.Show("Une Erreur c'est produite lors du chargement d'un Tarifs !.", "LoadTarif", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels.Item("Status").Text = ""
            StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
            StatusBar.Refresh()
            ' On réactive tous les événements du CbDefTarif
            CbDefTarif.EventManager.AllEventsEnabled = True
        End Try
    End Function
    ' retourne le Row du catalogue correspondant au Tarif et  l'Article
    Public Function GetNoArticle(ByVal NoArticle As String) As DsCatalogue.Article_TexteRow
        ' Uses the form's default tarif. Exceptions are swallowed, so callers get Nothing both
        ' when the article is missing and when the lookup fails; the matching price rows are left
        ' in m_ArticlePrixRows.
        Try
            m_ArticleTexteRow = Nothing
            m_ArticlePrixRows = Nothing
            If Tarif <> String.Empty Then
                ' Récupère le Row correspond à l'article
                GetArticleTexte(m_DefTarif, NoArticle)
            End If
        Catch ex As System.Exception
        End Try
        Return m_ArticleTexteRow
    End Function
    ' retourne le Row du catalogue correspondant au Tarif et  l'Article
    Private Function GetNoArticle(ByVal Tarif As String, ByVal NoArticle As String) As DsCatalogue.Article_TexteRow
        ' Same lookup as the public overload, but with an explicit tarif instead of the default
        ' one.
        Try
            m_ArticleTexteRow = Nothing
            m_ArticlePrixRows = Nothing
            If Tarif <> String.Empty Then
                ' Récupère le Row correspond à l'article
                GetArticleTexte(Tarif, NoArticle)
            End If
        Catch ex As System.Exception
        End Try
        Return m_ArticleTexteRow
    End Function
    ' Obtien le Row de l'Article demandé
    Private Sub GetArticleTexte(ByVal Tarif As String, ByVal NoArticle As String)
        ' Single quotes are doubled for the filter expression, so the article number O'X becomes
        ' 'O''X' and cannot end the literal early.
        Dim CurFilter As String = "Tarif ='" & Replace(Tarif, "'", "''") & "' And NoArticle='" & Replace(NoArticle, "'", "''") & "'"
        Try
            ' An empty Article_Texte table leaves both results as Nothing.
            If Not Ds_Catalogue.Article_Texte Is Nothing Then
                If Ds_Catalogue.Article_Texte.Rows.Count > 0 Then
                    ' Récupère le Row correspond à l'article
                    m_ArticleTexteRow = DirectCast(Ds_Catalogue.Article_Texte.Rows.Find(New Object() {Tarif, NoArticle}), DsCatalogue.Article_TexteRow)
                    ' Récupère les Rows de la table Ds_Catalogue.Article_Prix correspond à l'article
                    If (Not m_ArticleTexteRow Is Nothing) And (Not Ds_Catalogue.Article_Prix Is Nothing) Then
                        ' Price rows are looked up only when the text row exists. Find above uses
                        ' the composite key (Tarif, NoArticle), while Article_Prix is filtered
                        ' with the same two values through Select.
                        m_ArticlePrixRows = DirectCast(Ds_Catalogue.Article_Prix.Select(CurFilter), DsCatalogue.Article_PrixRow())
                    End If
                End If
            End If
        Catch ex As System.Exception
        End Try
    End Sub

#End Region
End Class
