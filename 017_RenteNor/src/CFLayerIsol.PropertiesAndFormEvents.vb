Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports TelreNex
Imports MelviBex
Imports CalriBexInfragisticsShared

Partial Public Class CFLayerIsol
    Inherits System.Windows.Forms.Form


#Region "Base Declaration"

    ' Events to notify updates or delete

    Private WithEvents ObjAcDatasServer As CsAcDatasOleDbServer

    ' CadNorm Datas
    Public Property FormShowMode() As frmShowMode
        Get
            Return m_FormShowMode
        End Get
        Set(ByVal value As frmShowMode)
            m_FormShowMode = value
        End Set
    End Property

    Public Property LayerColl() As LayerColl
        Get
            Return m_LayerColl
        End Get
        Set(ByVal Value As LayerColl)
            m_LayerColl = Value
        End Set
    End Property

    Public Property DialogOnly() As Boolean
        Get
            Return m_DialogOnly
        End Get
        Set(ByVal Value As Boolean)
            m_DialogOnly = Value
        End Set
    End Property

    Public Property GroupeSelected() As String
        Get
            Return m_GroupeSelected
        End Get
        Set(ByVal Value As String)
            m_GroupeSelected = Value
        End Set
    End Property

    Public Property OwnerIdent() As String
        Get
            Return m_OwnerIdent
        End Get
        Set(ByVal Value As String)
            m_OwnerIdent = Value
        End Set
    End Property

    Public Property DataType() As sTypeDatas
        Get
            Return m_DataType
        End Get
        Set(ByVal Value As sTypeDatas)
            m_DataType = Value
        End Set
    End Property

    Public Property DataXmlFile() As String
        Get
            Return m_DataXmlFile
        End Get
        Set(ByVal Value As String)
            m_DataXmlFile = Value
        End Set
    End Property

    ' Form DataSet propertie
    ''' <summary>
    ''' Gets or sets the DataSet form used on CFLayerIsol
    ''' </summary>
    Public Property DataSetDatas() As DsAcLyIsol
        Get
            Return Ds_AcLyIsol
        End Get
        Set(ByVal value As DsAcLyIsol)
            ' Setting the property does not just store the DataSet. It goes through LoadDatas, and
            ' the getter returns whatever Ds_AcLyIsol holds afterwards.
            LoadDatas(value)
        End Set
    End Property

    Public Property DataSetCadNorm() As DsAcCadNorm
        Get
            Return Ds_CadNorm
        End Get
        Set(ByVal value As DsAcCadNorm)
            ' As with DataSetDatas, setting goes through LoadCadNormDatas, and the getter returns
            ' Ds_CadNorm.
            LoadCadNormDatas(value)
        End Set
    End Property

    ' DataConnection propertie
    Public Property DataConnection() As System.Data.OleDb.OleDbConnection
        Get
            Return m_CnDatas
        End Get
        Set(ByVal Value As System.Data.OleDb.OleDbConnection)
            m_CnDatas = Value
        End Set
    End Property

#End Region


#Region "Form Events"

    Private Sub Form_Closed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The chooser is a separate window beside the form and would otherwise stay open after the
        ' form closes.
        If Not ObjColumnChooser Is Nothing Then
            ObjColumnChooser.Close()
            ObjColumnChooser = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Size is written here before any branch, so it is kept even when the close skips the save
    ''' prompt.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Sauvegarde de la position de la fenetre
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERISOL", "Width", Me.Width, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERISOL", "Height", Me.Height, False)

        ' Only an OK result, or a user close with no result set, leads to the save prompt. Cancel,
        ' Abort and similar results, and closes for other reasons (shutdown, owner closing), leave
        ' without asking.
        Select Case (e.CloseReason)

            Case System.Windows.Forms.CloseReason.UserClosing

                Select Case (Me.DialogResult)

                    Case System.Windows.Forms.DialogResult.None, System.Windows.Forms.DialogResult.OK

                        ' Enregistrement de la position
                        SetRegValues()
                        DataModified()

                    Case Else
                        Exit Sub

                End Select

            Case System.Windows.Forms.CloseReason.None

                Select Case (Me.DialogResult)

                    Case System.Windows.Forms.DialogResult.OK

                        ' Enregistrement de la position
                        SetRegValues()
                        DataModified()

                End Select

        End Select

    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' m_FormLoaded is set only in Form_Shown, so the title and French grid resources are
        ' applied on the first load only.
        If Not m_FormLoaded Then

            Me.Text = "Gestion des groupes d'isolation de calques"
            CsGridRessources.SetResourceFrench()

        End If

        ' Initialise les Grids ToolTip's
        InitToolTipGrid(True)

        ' Vide la barre de status
        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Panels("Updated").Text = ""
        StatusBar.Panels("Deleted").Text = ""
        StatusBar.Panels("Added").Text = ""

    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try

            ' Permet de forcer l'affichage du Grid 
            ' de plan calque avant celui de métadonnées
            ' donc pas d'erreur d'affichage 
            System.Windows.Forms.Application.DoEvents()

            GetRegValues()

            ' Rempli la liste des Calques
            SetLstLayers()

            ' Remet le flag de Base à False
            DataChanged = False

            ' Flag forme chargée
            m_FormLoaded = True

            With GridGroupe

                ' Selecting and activating the first row raises AfterRowActivate, which filters
                ' the layer grid on that group.
                If .Rows.Count > 0 Then

                    .Rows(0).Selected = True
                    .ActiveRow = .Rows(0)

                End If

            End With

            ' Le Menu de Commande s'il est demandé 
            Select Case FormShowMode

                Case frmShowMode.Form
                    BtnAppliquerFiltre.Enabled = False
                    BtnLayerOn.Enabled = False
                    BtnImpLayers.Enabled = False

                Case frmShowMode.Dialog
                    If m_DialogOnly Then
                        BtnAppliquerFiltre.Enabled = False
                        BtnLayerOn.Enabled = False
                    End If
                    ' In dialog mode import stays available even when DialogOnly disables the
                    ' filter and layer commands.
                    BtnImpLayers.Enabled = True

            End Select

            System.Windows.Forms.Application.DoEvents()
            StatusBar.Panels("Status").Text = "Sélectionnez dans la liste un groupe, et éditer la liste des Calques..."

        Catch ex As Exception

            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation de CFAcLayerIsol !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' This runs even after an initialisation error, as long as the group panel is enabled.
            If GrpGroupe.Enabled Then StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

        End Try

    End Sub


    ' Methode InitToolTipGrid
    ' Initialisation des ToolTips sur les Cells et Headers des Grids
    Private Sub InitToolTipGrid(ByVal EnabledTips As Boolean)

        uToolTipGridLyIsol = New ToolTipGridLyIsol(GridLayers, UltraToolTipManager)
        With uToolTipGridLyIsol
            .EnabledEditButton = False
            .EnabledGrid = EnabledTips
            .EnabledHeader = EnabledTips
            .EnabledRow = EnabledTips
            .EnabledCell = EnabledTips
        End With

        uToolTipGridLyIsolGroupe = New ToolTipGridLyIsolGroupe(GridGroupe, UltraToolTipManager)
        With uToolTipGridLyIsolGroupe
            .EnabledEditButton = False
            .EnabledGrid = EnabledTips
            .EnabledHeader = EnabledTips
            .EnabledRow = EnabledTips
            .EnabledCell = EnabledTips
        End With

    End Sub

    ' Methode ClearAllFilters
    ' Efface tout les filtres appliqués dans tout les Bands de tout les grids 
    Private Sub ClearAllFilters(ByVal RefreshGrids As Boolean)

        ' Efface tout les filtres
        Dim Band As Infragistics.Win.UltraWinGrid.UltraGridBand
        ' This clears every band of both grids, including the GroupeName filter that ties the
        ' layer list to the active group.
        For Each Band In GridGroupe.DisplayLayout.Bands
            Band.ColumnFilters.ClearAllFilters()
        Next Band

        For Each Band In GridLayers.DisplayLayout.Bands
            Band.ColumnFilters.ClearAllFilters()
        Next Band

    End Sub

    ' Methode DataChanged
    ' Flag de données Modifiées ou non
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal Value As Boolean)
            ' Watch dog variable
            m_DataChanged = Value

            ' Met à jour la boutton de mise à jour de la toolbar
            If BdnUpdateItem.Enabled <> m_DataChanged Then BdnUpdateItem.Enabled = m_DataChanged
        End Set
    End Property

    ' Event BdsGroupIsol ListChanged (ItemAdded)
    ' une nouvelle ligne est créée
    Private Sub BdsGroupIsol_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsGroupIsol.ListChanged
        ' The row is the one the BindingSource's AddNew adds to the DataView (Mono's BindingSource adds a row
        ' handed back by AddingNew to the view a second time): it takes a unique name as it comes.
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsGroupIsol(e.NewIndex), DataRowView).IsNew Then Exit Sub
        Try
            Dim NewRow As DsAcLyIsol.LyIsol_GroupeNameRow
            NewRow = CType(CType(BdsGroupIsol(e.NewIndex), DataRowView).Row, DsAcLyIsol.LyIsol_GroupeNameRow)
            NewRow.GroupeName = GetNewGroupeName()
            ' Moving to the last row makes the new group current, so PositionChanged points
            ' m_CurGroupeRow at it.
            BdsGroupIsol.MoveLast()
            DataChanged = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Groupe !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Event Bds_ListChanged 
    ' Une donnée est modifiée
    Private Sub Bds_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsGroupIsol.ListChanged, BdsLayerIsol.ListChanged

        ' Activie la commande de suppression tant qu'il reste une/des lignes
        BdnDeleteItem.Enabled = (GridGroupe.Rows.Count > 0)

        ' Reset, move and property-descriptor notifications do not mark the data as modified.
        Select Case e.ListChangedType
            Case System.ComponentModel.ListChangedType.ItemAdded, System.ComponentModel.ListChangedType.ItemDeleted, System.ComponentModel.ListChangedType.ItemChanged
                DataChanged = True
        End Select

        ' Ip le Text du group en cours
        GridGroupe.Text = "Liste des groupes (" & GridGroupe.Rows.Count.ToString & ")"
        GridLayers.Text = "Liste des Calques - Groupe Alias ou Filtre (" & GridLayers.Rows.Count.ToString & ")"

    End Sub

    ' Event Bds_BindingComplete 
    ' Modification des données
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BdsLayerIsol.BindingComplete, BdsGroupIsol.BindingComplete

        ' Stop here if we are not changing any data values.
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate AndAlso (e.BindingCompleteState = BindingCompleteState.Success And Not e.Binding.Control.BindingContext.IsReadOnly) Then
            DataChanged = True
        End If

        ' Exit the method if there are no errors.
        If e.BindingCompleteState = BindingCompleteState.Success Then Return

        MessageBox.Show("partNumberBinding: " & e.ErrorText)

    End Sub

    ' Procédure DataModified
    ' Demande de sauvegarde des données Modifiés
    Private Sub DataModified()

        If DataChanged AndAlso MessageBox.Show("Des Modifications ont été apportées aux éléments de Listes !." & vbCrLf _
        & "Voulez-vous les sauvegardées ?.", "Sauvegarder", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            ' The flag is cleared only when UpdateDatas reports success. A failed save keeps the
            ' changes marked as pending.
            If UpdateDatas() Then
                DataChanged = False
            End If
        End If

    End Sub

    ' Event BdsGroupIsol.PositionChanged 
    ' Modification de la ligne courrante 
    Private Sub BdsGroupIsol_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BdsGroupIsol.PositionChanged

        Dim LyIsolBindSource As BindingSource = CType(sender, BindingSource)
        Dim LyIsolRowView As DataRowView

        ' Cleared first, so an empty list, a null Current or a failed cast leaves no stale group
        ' row. Errors here are swallowed on purpose by the empty Catch.
        m_CurGroupeRow = Nothing

        ' récupére le DataRowView courrant et assigne
        ' le DataRow courrant à la ligne de groupe courrante
        Try
            If LyIsolBindSource.Count > 0 Then
                LyIsolRowView = LyIsolBindSource.Current
                If Not LyIsolRowView Is Nothing Then
                    m_CurGroupeRow = CType(LyIsolRowView.Row, DsAcLyIsol.LyIsol_GroupeNameRow)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ' Refresh CadNorm Layers
    Private Sub RefreshCadNormLayers()

    End Sub

    ' Return a new Groupe name
    Private Function GetNewGroupeName() As String
        Dim I As Integer
        Dim Duplicate As Boolean
        Dim StartAtNumber As Integer

        StartAtNumber = 0
        Duplicate = True

        ' Ajout d'un nouveau Groupe
        GetNewGroupeName = "Groupe_"

        ' After each clash the scan restarts from the first row with the next number. The result
        ' is the lowest free suffix. With Groupe_0 and Groupe_1 present it returns Groupe_2.
        Do While Duplicate

            Duplicate = False

            For I = 0 To GridGroupe.Rows.Count - 1
                ' Option Compare Text makes this test case-insensitive, so an existing "groupe_0"
                ' also blocks "Groupe_0".
                If GridGroupe.Rows(I).Cells("GroupeName").Text = (GetNewGroupeName & StartAtNumber.ToString) Then
                    StartAtNumber = StartAtNumber + 1
                    Duplicate = True
                    Exit For
                End If
            Next I

        Loop

        GetNewGroupeName = GetNewGroupeName & StartAtNumber.ToString

    End Function


    ' Evènement BdnGroupe ItemClicked
    ' Tool pour la navigation, Ajout/Suppression, refresh et Mise à jour des données 
    Private Sub BdnGroupe_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BdnGroupe.ItemClicked

        Select Case e.ClickedItem.Name

            ' Commandes d'ajout de nouveaux éléments
            Case "BdnAddNewItem"
                Try
                    ' Ajoute un nouvel élément 
                    BdsGroupIsol.AddNew()

                Catch ex As Exception
                    MessageBox.Show("Erreur lors d'un nouveau groupe !." & vbCrLf & ex.Message, "Nouveau groupe", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                ' Commandes de suppression d'éléments sélectionnés ou en cours
            Case "BdnDeleteItem"
                ' Only rows that are selected are deleted. An active but unselected row is not.
                If GridGroupe.Selected.Rows.Count > 0 Then
                    GridGroupe.DeleteSelectedRows()
                Else
                    ' Répond si rien a supprimer 
                    Dim MessageInfo As String = "Aucun groupe sélectionné dans la liste !."
                    Dim CaptionInfo As String = "Suppression de groupe"
                    MessageBox.Show(MessageInfo, CaptionInfo, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

                ' Sauvegarder/Enregistrer les modifications dans la Base de donnée Courante
            Case "BdnUpdateItem"
                UpdateDatas()

            Case "BdnSaveFileItem"
                SaveXmlDataAs(Ds_AcLyIsol)

            Case "BdnCancelUpdateItem"
                BdnCancelUpdateItem.Enabled = False

            Case "BdnRefreshItem"

                RefreshCadNormLayers()

                ' Met à jour les Grids 
                GridGroupe.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)
                GridLayers.DisplayLayout.Bands(0).SortedColumns.RefreshSort(False)

                CbAliasGroupe.RefreshList()
                CbAliasName.RefreshList()
                CbItemUse.RefreshList()
                CbLayers.RefreshList()
                CbLayers.RefreshList()

        End Select

    End Sub

    Private Sub SetRegValues()

        ' Recup de la position
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERISOL", "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERISOL", "Width", Me.Width, False)

    End Sub


    Private Sub GetRegValues()

        ' Recup de la position
        Me.Height = CInt(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERISOL", "Height", Me.MinimumSize.Height, False))
        Me.Width = CInt(CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLAYERISOL", "Width", Me.MinimumSize.Width, False))

    End Sub

#End Region


#Region "Grid ColumnChooser Dialog"

    ' Winform Gestion Dialog de la liste des colonnes 
    ' Gestion de la position et mise en place de la DialogBox
    Private WithEvents ObjColumnChooser As Infragistics.Win.UltraWinGrid.ColumnChooserDialog

    ' Event déclenché au déplacement de la forme
    Private Sub Form_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

        ' In dialog mode the column chooser follows the form, placed 5 pixels right of its right
        ' edge and aligned with its top.
        If m_FormShowMode = MelviBex.frmShowMode.Dialog Then
            If Not ObjColumnChooser Is Nothing Then
                ObjColumnChooser.Location = New Point(Me.Location.X + Me.Size.Width + 5, Me.Location.Y)
            End If
        End If

    End Sub

    ' Event déclenché au redimensionnement de la forme
    Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If m_FormShowMode = MelviBex.frmShowMode.Dialog Then
            If Not ObjColumnChooser Is Nothing Then
                ObjColumnChooser.Location = New Point(Me.Location.X + Me.Size.Width + 5, Me.Location.Y)
            End If
        End If

    End Sub

    Private Sub Grid_BeforeColumnChooserDisplayed(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeColumnChooserDisplayedEventArgs) Handles GridLayers.BeforeColumnChooserDisplayed, GridGroupe.BeforeColumnChooserDisplayed
        ' Evenement anormal d'appel de la DialogBox de ColumnChooser
        ' oblige de retailler à la bonne dimension

        ObjColumnChooser = e.Dialog

        Select Case m_FormShowMode

            Case frmShowMode.Dialog

                With ObjColumnChooser

                    .Size = New Size(200, Me.MinimumSize.Height)
                    .Location = New Point(Me.Location.X + Me.Size.Width + 5, Me.Location.Y)
                    ' The chooser disposes itself on close. Form_Closed also closes it and drops
                    ' the reference, so it does not outlive the form.
                    .DisposeOnClose = Infragistics.Win.DefaultableBoolean.True
                    .StartPosition = FormStartPosition.Manual

                End With

            Case frmShowMode.Form

                With ObjColumnChooser
                    .MdiParent = Me.MdiParent
                    .Size = New Size(200, Me.MinimumSize.Height)
                    ' Form mode needs the form to be an MDI child. With MdiParent Nothing, reading
                    ' ClientSize throws. The chooser is placed at the top right of the parent's
                    ' client area.
                    .Location = New Point(.MdiParent.ClientSize.Width - (.Size.Width + 5), 0)
                    .DisposeOnClose = Infragistics.Win.DefaultableBoolean.True
                    .StartPosition = FormStartPosition.Manual
                End With

        End Select

        With ObjColumnChooser.ColumnChooserControl

            .MultipleBandSupport = 2
            .Style = 1
            .SyncLookWithSourceGrid = True

            .DisplayLayout.Appearance.BackColor = System.Drawing.SystemColors.Window
            .ColumnDisplayOrder = 1

        End With

    End Sub

    Public Shared Function HasVertScrollBar(ByVal UG As Infragistics.Win.UltraWinGrid.UltraGrid) As Boolean
        ' Test de l'existence de la scroll bar verticale sur la grid
        Dim UE As Infragistics.Win.UltraWinGrid.RowScrollbarUIElement
        ' GetDescendant returns Nothing when the grid shows no vertical row scrollbar element.
        UE = UG.DisplayLayout.UIElement.GetDescendant(GetType(Infragistics.Win.UltraWinGrid.RowScrollbarUIElement))
        If UE IsNot Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "Grid Groupe Events"

    Private Sub GridGroupe_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGroupe.AfterRowActivate

        ' Clear Calques Filter
        GridLayers.Rows.ColumnFilters.ClearAllFilters()

        If GridGroupe.ActiveRow IsNot Nothing Then
            Dim CurGroupeName = GridGroupe.ActiveRow.Cells("GroupeName").Value.ToString
            Me.CurGroupeName = CurGroupeName

            ' Filtre sur le Calques
            GridLayers.Rows.ColumnFilters("GroupeName").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, CurGroupeName)

        End If

        ' Set Grid Default Cell Value
        GridLayers.DisplayLayout.Bands(0).Columns("GroupeName").DefaultCellValue = CurGroupeName

    End Sub

    Private Sub GridGroupe_AfterRowsDeleted(ByVal sender As Object, ByVal e As EventArgs) Handles GridGroupe.AfterRowsDeleted

        If GridGroupe.Rows.Count > 0 Then
            ' Activating the first remaining row raises AfterRowActivate, which refilters the
            ' layer grid on that group.
            GridGroupe.Rows(0).Activate()
        Else
            ' Pending cell edits are committed before the filter changes, since the edited row may
            ' become hidden.
            GridLayers.UpdateData()
            GridLayers.Rows.ColumnFilters.ClearAllFilters()
            ' With no group left, only layers with an empty group name stay visible, so layers of
            ' deleted groups are not shown.
            GridLayers.Rows.ColumnFilters("GroupeName").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, "")
        End If

    End Sub

    ' For AllowEdit only
    Private Sub GridGroupe_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridGroupe.BeforeCellUpdate
        ' Blank or whitespace-only names are refused, and the cell keeps its old value. Duplicate
        ' names are not checked here.
        If e.Cell.Text.Trim = "" Then
            e.Cancel = True
        End If
    End Sub

    ' For AllowEdit only
    Private Sub GridGroupe_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridGroupe.BeforeRowsDeleted

        ' The grid's own prompt is replaced by this one. No is the default button, so pressing
        ' Enter keeps the groups.
        e.DisplayPromptMsg = False

        Dim MessageInfo As String = "Voulez-vous vraiment supprimer ce Groupe ?."
        If e.Rows.Length > 1 Then MessageInfo = "Voulez-vous vraiment supprimer ces Groupes ?."

        Dim MessageResult As System.Windows.Forms.DialogResult

        MessageResult = MessageBox.Show(MessageInfo, "Supprimer", _
              MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        ' Only an explicit No cancels. Yes lets the selected rows be deleted.
        If MessageResult = System.Windows.Forms.DialogResult.No Then e.Cancel = True

    End Sub

    ' Double click event 
    Private Sub GridGroupe_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridGroupe.DoubleClickRow
        If m_DialogOnly Then
            ' The chosen name is stored before closing, so the caller can read it from
            ' GroupeSelected.
            m_GroupeSelected = Me.CurGroupeName
            UpdateDatas()
            ' An OK result makes Form_Closing take the save prompt branch. The prompt appears only
            ' if DataChanged is still set after UpdateDatas.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
#End Region

End Class
