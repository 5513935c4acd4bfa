' Sets up the material-output form and keeps its header, line grids and toolbar in step with the
' bound data. Load configures the controls once and reads the saved option choices from the
' registry; Shown then selects the last header and applies totals, sort options and captions.
' m_FormLoaded is the shared switch: until Shown sets it, the list-change and option handlers do
' nothing. BdsEntete's position fills the current-header fields (m_CurNoSortie and the others),
' which the line AddedNew handlers use to number new rows, while DataChanged tracks unsaved edits.
' Option Compare Text makes string comparisons here ignore case, including the toolbar item names
' and tab keys that Select Case matches.
Option Compare Text

Imports System.Data.OleDb
Imports MelviBex
Imports MelviBex.CsRegistre
Imports TelreNex.DsDatas
Imports ObnoTia.CsMemory
Imports SSAwInfragisticsShared.CsGridRessources
Imports ObnoTia.CsDatas
Imports ObnoTia.CsVariables
Imports LanvoVia.CsVariables
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win


Partial Public Class CFsMateriel
    Private Sub CFAcMateriel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each showing starts from None, as .NET's ShowDialog does: Mono's keeps the Retry of the
        ' previous pick, so closing after it would send the host's loop round again.
        Me.DialogResult = DialogResult.None
        ' Mono raises Shown only at the first showing; the host's Retry loop needs it at each one.
        m_ShownPending = True
        ' On a later showing the one-time setup below is skipped, so Form_Shown is posted to run
        ' once this Load returns; m_ShownPending keeps it from running twice if Shown is raised as
        ' well.
        If m_FormLoaded Then BeginInvoke(New MethodInvoker(Sub() Form_Shown(Me, EventArgs.Empty)))
        ' One-time setup: m_FormLoaded is set only at the end of the first Form_Shown, so every
        ' later Load skips this block.
        If m_FormLoaded = False Then
            Try
                SetDualScreen()
                SetResourceFrench()

                GetRegValues()

                ' The quantity field accepts 1 to 10000, cannot be emptied, and starts at 1.
                With ChpQte
                    .MaxValue = 10000
                    .MinValue = 1
                    .Value = 1
                    .Nullable = False
                    .NullText = "1"
                    .MaskInput = ""
                    .NumericType = NumericType.Double
                End With

                ' Each total option set offers three price kinds at indices 0 to 2. The
                ' CheckedIndex read from the registry below selects among them.
                With OptRefTotal
                    .Items.Clear()
                    .Items.Add(0, "PrixNet")
                    .Items.Add(1, "PrixBrut")
                    .Items.Add(2, "PrixPrefab")
                    .ItemSpacingVertical = 3
                End With

                With OptMatTotal
                    .Items.Clear()
                    .Items.Add(0, "PrixNet")
                    .Items.Add(1, "PrixBrut")
                    .Items.Add(2, "PrixPrefab")
                    .ItemSpacingVertical = 3
                End With

                With OptPrefTotal
                    .Items.Clear()
                    .Items.Add(0, "PrixNet")
                    .Items.Add(1, "PrixBrut")
                    .Items.Add(2, "PrixPrefab")
                    .ItemSpacingVertical = 3
                End With

                ' The sort option sets have five choices, indices 0 to 4, with 0 meaning no sort.
                With OptPrefSort
                    .Items.Clear()
                    .Items.Add(0, "Aucun")
                    .Items.Add(1, "Standard")
                    .Items.Add(2, "Dési,Dim,Long...")
                    .Items.Add(3, "Tarif,Dési,Tronc...")
                    .Items.Add(4, "Tarif,Dési,Dim...")
                    .ItemSpacingVertical = 3
                End With

                With OptDebitageTotal
                    .Items.Clear()
                    .Items.Add(0, "PrixNet")
                    .Items.Add(1, "PrixBrut")
                    .Items.Add(2, "PrixPrefab")
                    .ItemSpacingVertical = 3
                End With

                With OptDebitageSort
                    .Items.Clear()
                    .Items.Add(0, "Aucun")
                    .Items.Add(1, "Standard")
                    .Items.Add(2, "Dési,Dim,Long...")
                    .Items.Add(3, "Tarif,Dési,Tronc...")
                    .Items.Add(4, "Tarif,Dési,Dim...")
                    .ItemSpacingVertical = 3
                End With

                ' Each grid gets its own tooltip helper sharing the form's UltraToolTipManager,
                ' with tips on edit buttons, grid, headers, rows and cells.
                uToolTipGridAcReference = New ToolTipGridsMateriel(GridAcReference, UltraToolTipManager)
                With uToolTipGridAcReference
                    .EnabledEditButton = True
                    .EnabledGrid = True
                    .EnabledHeader = True
                    .EnabledRow = True
                    .EnabledCell = True
                End With

                uToolTipGridMateriel = New ToolTipGridsMateriel(GridMateriel, UltraToolTipManager)
                With uToolTipGridMateriel
                    .EnabledEditButton = True
                    .EnabledGrid = True
                    .EnabledHeader = True
                    .EnabledRow = True
                    .EnabledCell = True
                End With

                uToolTipGridPrefab = New ToolTipGridsMateriel(GridPrefabrication, UltraToolTipManager)
                With uToolTipGridPrefab
                    .EnabledEditButton = True
                    .EnabledGrid = True
                    .EnabledHeader = True
                    .EnabledRow = True
                    .EnabledCell = True
                End With

                uToolTipCbEntete = New ToolTipComboMateriel(CbAdresse, UltraToolTipManager)
                With uToolTipCbEntete
                    .EnabledEditorButton = True
                    .EnabledEditorWithText = True
                End With

                uToolTipCbAffaire = New ToolTipComboMateriel(CbAffaire, UltraToolTipManager)
                With uToolTipCbAffaire
                    .EnabledEditorButton = True
                    .EnabledEditorWithText = True
                End With

                uToolTipChpDwg = New ToolTipComboMateriel(ChpDwgName, UltraToolTipManager)
                With uToolTipChpDwg
                    .EnabledEditorButton = True
                    .EnabledEditorWithText = True
                End With

                ' Saved choices come from the current user's registry section. Totals default to 0
                ' (PrixNet) and sorts to 1 (Standard) when no value is stored. Setting
                ' CheckedIndex raises ValueChanged, but Opt_ValueChanged ignores it because
                ' m_FormLoaded is still False.
                OptRefTotal.CheckedIndex = GetRegDWORD(RegRootKey.HkeyCurrentUser, REG_SECTION_MATERIEL, "OptRefTotal", 0, False)
                OptMatTotal.CheckedIndex = GetRegDWORD(RegRootKey.HkeyCurrentUser, REG_SECTION_MATERIEL, "OptMatTotal", 0, False)
                OptPrefTotal.CheckedIndex = GetRegDWORD(RegRootKey.HkeyCurrentUser, REG_SECTION_MATERIEL, "OptPrefTotal", 0, False)
                OptDebitageTotal.CheckedIndex = GetRegDWORD(RegRootKey.HkeyCurrentUser, REG_SECTION_MATERIEL, "OptDebitageTotal", 0, False)

                OptPrefSort.CheckedIndex = GetRegDWORD(RegRootKey.HkeyCurrentUser, REG_SECTION_MATERIEL, "OptPrefSort", 1, False)
                OptDebitageSort.CheckedIndex = GetRegDWORD(RegRootKey.HkeyCurrentUser, REG_SECTION_MATERIEL, "OptDebitageSort", 1, False)

                ' Keeps the navigator's delete button so the delete case of
                ' BdnMateriel_ItemClicked can detach it and restore it.
                DeleteButton = BdnMateriel.DeleteItem

                ' The grouped cutting grid takes exactly the bounds of GridDebitage and starts
                ' hidden, so the two occupy the same place on the tab.
                With GridDebitageRegroup
                    .Location = GridDebitage.Location
                    .Size = GridDebitage.Size
                    .Visible = False
                End With
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'ouverture de la gestion des sorties Matériels" & vbCrLf & ex.Message, "CFAcMateriel_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Grids are refreshed only once the user finishes resizing, not at each intermediate size.
    ''' </summary>
    Private Sub CFAcSMateriel_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        GridsRefresh()
    End Sub

    ''' <summary>
    ''' Set at every Load and cleared by the first Form_Shown that follows, so each showing runs the
    ''' Shown setup exactly once.
    ''' </summary>
    Private m_ShownPending As Boolean

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not m_ShownPending Then Exit Sub
        m_ShownPending = False
        Try
            ' DoEvents lets pending paint and binding messages be handled before the current
            ' header is chosen.
            Application.DoEvents()

            ' First showing only: selecting the last header raises PositionChanged, which loads
            ' the current-header fields. Setting m_FormLoaded afterwards enables the handlers
            ' gated on it.
            If Not m_FormLoaded Then
                BdsEntete.MoveLast()
                m_FormLoaded = True
            End If

            Application.DoEvents()

            ' In selection mode the chosen references are applied to the header and the articles
            ' are updated. Otherwise filters are cleared, the edit flag is reset, and the default
            ' tariff and all option sets are applied.
            If m_Select Then
                Debug.WriteLine("Select")

                If m_SelectedReferences.Length > 0 Then
                    SetSelected()
                    StatusBar.Panels("Status").Text = "Actualise les objets..."
                    MajArticles("Reference", False)
                    StatusBar.Panels("Status").Text = "Sélection Terminée..."
                End If
                ' SetCaptionGrid, called a few lines below, rewrites this caption with the
                ' filtered row count.
                With GridAcReference
                    .Text = "Liste des Réferences (" & .Rows.Count.ToString & ")"
                End With
            Else
                ClearAllFilters()
                DataChanged = False
                SetDefTarif()
                SetOptions()
            End If

            ' The selection and entity-view buttons work only when the form is not in Windows
            ' mode.
            BtnSelect.Enabled = Not m_ModeWindows
            BtnAddSelect.Enabled = Not m_ModeWindows
            BtnViewEntity.Enabled = Not m_ModeWindows

            m_Select = False
            SetCaptionGrid()

            ' Each grid's total column follows its option set's CheckedIndex (0 PrixNet, 1
            ' PrixBrut, 2 PrixPrefab).
            SetColumnTotal(GridAcReference.DisplayLayout.Bands(0), OptRefTotal.CheckedIndex, False)
            SetColumnTotal(GridMateriel.DisplayLayout.Bands(0), OptMatTotal.CheckedIndex, False)
            SetColumnTotal(GridPrefabrication.DisplayLayout.Bands(0), OptPrefTotal.CheckedIndex, False)
            SetColumnTotal(GridDebitage.DisplayLayout.Bands(0), OptDebitageTotal.CheckedIndex, False)

            ' Position -1 means there is no header at all. Header editing stays disabled and focus
            ' goes to the navigator so the user can add one.
            If BdsEntete.Position = -1 Then
                BdnMateriel.Select()
                EnableLoad(False)
                StatusBar.Panels("Status").Text = "Saisissez une nouvelle sortie Matériel..."
            Else
                EnableLoad(True)
                ChpNoSortie.Select()
                StatusBar.Panels("Status").Text = "Edition..."
            End If

            Me.Text = " Sortie Matériel dans > " & m_CnDatas.DataSource

            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            ' The output number as shown now is kept in the Tag.
            ChpNoSortie.Tag = ChpNoSortie.Text
            Me.StatusBar.Refresh()

            ' m_Select was cleared above, so this refresh runs on every showing.
            If Not m_Select Then
                GridsRefresh()
            End If

            Application.DoEvents()
        Catch ex As Exception
            ' Any failure leaves the form open but with header editing, tabs, filter clearing and
            ' printing disabled.
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation de la gestion des sorties Matériels !.", "Gestion des sorties Matériels", MessageBoxButtons.OK, MessageBoxIcon.Error)
            StatusBar.Panels("Status").Text = "Erreur lors de l'initialisation de la gestion des sorties Matériels..."

            EnableLoad(False)
        End Try
    End Sub

    Private Sub StatusBar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBar.Resize

    End Sub

    ''' <summary>
    ''' Enables or disables the header group, the tabs, and the clear-filter and print buttons
    ''' together. Loading, position changes and adding call it depending on whether a header exists.
    ''' </summary>
    Private Sub EnableLoad(ByVal fEnable As Boolean)
        GrpEntête.Enabled = fEnable
        Tab.Enabled = fEnable
        BdnClearAllFilter.Enabled = fEnable
        BdnImprime.Enabled = fEnable
    End Sub

    ''' <summary>
    ''' Clears the column filters on every band of the six grids and the two combos. Captions are
    ''' recomputed afterwards because they show filtered row counts.
    ''' </summary>
    Private Sub ClearAllFilters()
        Dim u As UltraGridBand

        For Each u In GridAcReference.DisplayLayout.Bands
            u.ColumnFilters.ClearAllFilters()
        Next
        For Each u In GridMateriel.DisplayLayout.Bands
            u.ColumnFilters.ClearAllFilters()
        Next
        For Each u In GridPrefabrication.DisplayLayout.Bands
            u.ColumnFilters.ClearAllFilters()
        Next
        For Each u In GridObjets.DisplayLayout.Bands
            u.ColumnFilters.ClearAllFilters()
        Next
        For Each u In GridDebitage.DisplayLayout.Bands
            u.ColumnFilters.ClearAllFilters()
        Next
        For Each u In GridDebitageRegroup.DisplayLayout.Bands
            u.ColumnFilters.ClearAllFilters()
        Next
        For Each u In CbAdresse.DisplayLayout.Bands
            u.ColumnFilters.ClearAllFilters()
        Next
        For Each u In CbAffaire.DisplayLayout.Bands
            u.ColumnFilters.ClearAllFilters()
        Next
        SetCaptionGrid()
    End Sub

    ''' <summary>
    ''' Setting the flag enables the save button only when there are unsaved changes, and the cancel
    ''' button always follows the save button.
    ''' </summary>
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal value As Boolean)
            m_DataChanged = value
            If BdnSaveItem.Enabled <> m_DataChanged Then BdnSaveItem.Enabled = m_DataChanged
            BdnEscItem.Enabled = BdnSaveItem.Enabled
        End Set
    End Property

    ''' <summary>
    ''' One handler serves all six BindingSources. Until the first Shown has finished, list changes
    ''' caused by loading do not touch the captions.
    ''' </summary>
    Private Sub Bds_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsEntete.ListChanged, BdsMateriel.ListChanged, BdsPrefabrication.ListChanged, BdsAcReference.ListChanged, BdsDebitage.ListChanged, BdsDebitageRegroup.ListChanged
        Dim b As BindingSource = sender

        If Not m_FormLoaded Then Exit Sub

        SetCaptionGrid()
    End Sub

    ''' <summary>
    ''' Each caption shows the rows that pass the grid's current filters, not the full row count.
    ''' </summary>
    Private Sub SetCaptionGrid()
        With GridAcReference
            .Text = "Liste des Références (" & .Rows.FilteredInRowCount.ToString & ")"
        End With
        With GridMateriel
            .Text = "Liste Materiel (" & .Rows.FilteredInRowCount.ToString & ")"
        End With
        With GridPrefabrication
            .Text = "Liste Préfabrication (" & .Rows.FilteredInRowCount.ToString & ")"
        End With
        With GridDebitage
            .Text = "Liste Debitage (" & .Rows.FilteredInRowCount.ToString & ")"
        End With
        With GridDebitageRegroup
            .Text = "Liste de débitage regroupée par Quantité (" & .Rows.FilteredInRowCount.ToString & ")"
        End With
        With GridObjets
            .Text = "Liste des Objets (" & .Rows.FilteredInRowCount.ToString & ")"
        End With
    End Sub

    ''' <summary>
    ''' Asks whether to save pending edits. The flag is cleared only when the user answers Yes and
    ''' UpdateDatas reports success; a No answer leaves it set. MsgBoxResult.Yes and
    ''' DialogResult.Yes share the value 6, so the comparison holds.
    ''' </summary>
    Private Sub DataModified()
        Dim rep As System.Windows.Forms.DialogResult

        If DataChanged Then
            rep = MessageBox.Show("Des Modifications ont été apportées à la Sortie Materiel !." & vbCrLf & _
                                           "Voulez-vous les sauvegardées ?.", _
                                           "Sortie Materiel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If rep = MsgBoxResult.Yes Then
                If UpdateDatas() Then DataChanged = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' DataSourceUpdate means a control's value was written into the header row. A successful write
    ''' from an editable binding marks the form dirty. A change to the output number is also noted
    ''' separately.
    ''' </summary>
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BdsEntete.BindingComplete
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate Then

            If e.BindingCompleteState = BindingCompleteState.Success And Not e.Binding.Control.BindingContext.IsReadOnly Then
                DataChanged = True
                If e.Binding.Control.Name = "ChpNoSortie" Then m_CurNoSortieChanged = True
            End If
        End If

        ' Errors are reported for any binding context, not only for writes to the data source.
        If e.BindingCompleteState <> BindingCompleteState.Success Then
            MessageBox.Show("partNumberBinding: " & e.ErrorText)
        End If
    End Sub

    Private Sub SetBtnEnableNew(ByVal Enable As Boolean)
    End Sub

    ''' <summary>
    ''' Also called directly by the add button with an empty AddingNewEventArgs. NewObject is never
    ''' set; the row goes straight into the table, and MoveLast then makes the last row of BdsEntete
    ''' current.
    ''' </summary>
    Private Sub Binding_AddingNew(ByVal sender As Object, ByVal e As System.ComponentModel.AddingNewEventArgs) Handles BdsEntete.AddingNew
        Try
            ' creates the new record in the table: on Mono, a DataView.AddNew row is cancelled by
            ' the grid bound to the same list (GridObjets) as soon as it becomes current
            Dim NewRow As sMat_EnteteRow = Ds_Datas.sMat_Entete.NewsMat_EnteteRow

            ' The new header gets the next free number for today (see GetNewNoSortie) and the
            ' current date and time.
            With NewRow
                .NoSortie = GetNewNoSortie()
                ._Date = Date.Now
            End With

            ' takes note of the new row
            Ds_Datas.sMat_Entete.AddsMat_EnteteRow(NewRow)

            ' MoveLast raises PositionChanged when the position moves, which loads m_CurNoSortie
            ' and the related fields for the new header. EndEdit then commits the pending edit.
            With BdsEntete
                .MoveLast()
                .EndEdit()
            End With
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'une nouvelle sortie Materiel !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs whenever the current header changes and loads the fields the rest of the form reads,
    ''' notably m_CurNoSortie, which the line AddedNew handlers use for numbering.
    ''' </summary>
    Private Sub Binding_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BdsEntete.PositionChanged
        Dim bs As BindingSource

        bs = sender
        If bs.Count > 0 Then

            EnableLoad(True)

            If bs.Position <> -1 Then
                With CType(bs.Current, DataRowView)
                    m_CurEnteteRow = .Row
                    m_CurNoSortie = m_CurEnteteRow.NoSortie
                    ' The new lines of the line grids take the current header's number.
                    For Each Grid As UltraGrid In {GridAcReference, GridMateriel, GridPrefabrication, GridDebitage, GridDebitageRegroup}
                        ' Only grids whose first band has a NoSortie column are changed; the
                        ' others are left as they are.
                        If Grid.DisplayLayout.Bands(0).Columns.Exists("NoSortie") Then Grid.DisplayLayout.Bands(0).Columns("NoSortie").DefaultCellValue = m_CurNoSortie
                    Next
                    m_CurNoAffaire = m_CurEnteteRow.NoAffaire
                    m_CurNoClient = m_CurEnteteRow.NoClient
                    ' The header's markup rates for material and prefabrication are applied to
                    ' those lists.
                    SetMajorationMateriel(m_CurEnteteRow.MajorationMat)
                    SetMajorationPrefabrication(m_CurEnteteRow.MajorationPref)
                End With
            End If
        Else
            BdnMateriel.Select()
            EnableLoad(False)
        End If
        ' Deleting is possible only while at least one header exists.
        BdnDeleteItem.Enabled = bs.Count > 0
    End Sub

    ''' <summary>
    ''' Builds the year followed by two-digit month and day, plus a three-digit suffix. For month 3,
    ''' day 5 the date part ends in 0305. If suffixes _000 and _001 already exist, _002 is returned.
    ''' </summary>
    Private Function GetNewNoSortie() As String
        Dim d As Date = Date.Now
        Dim NewId As String = d.Year.ToString & Format(d.Month, "00") & Format(d.Day, "00")
        Dim Id As String = NewId & "_000"

        Try
            ' On an empty table _000 is returned without any lookup.
            If Ds_Datas.sMat_Entete.Rows.Count > 0 Then
                Dim i As Integer = -1

                ' Suffixes are tried upward from 000 until one is not found. Rows.Contains
                ' searches by the table's primary key. Past 999, Format gives four digits, e.g.
                ' 1000.
                Do
                    i += 1
                    Id = NewId & "_" & Format(i, "000")
                Loop Until Not Ds_Datas.sMat_Entete.Rows.Contains(Id)

            End If
        Catch ex As Exception
            ' If the lookup throws, the error is shown and the last Id tried is still returned.
            MessageBox.Show("Erreur de datas" & vbCrLf & vbCrLf & ex.Message, "GetNoSortie", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Id
    End Function

#Region "References"
    ''' <summary>
    ''' The new reference row receives the next index for the current slip's output number (the
    ''' related view gives the row that number only once it is added), then is committed at once.
    ''' </summary>
    Private Sub BdsAcReference_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsAcReference.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsAcReference(e.NewIndex), DataRowView).IsNew Then Exit Sub
        Dim NewRecord As DataRowView
        Dim NewRow As sMat_ReferenceRow
        Try
            ' creates the DataRowView for a new record
            NewRecord = CType(BdsAcReference(e.NewIndex), DataRowView)
            NewRow = CType(NewRecord.Row, sMat_ReferenceRow)
            With NewRow
                .Index = GetNewRefIndex(m_CurNoSortie)
            End With

            ' takes note of the new row
            BdsAcReference.EndEdit()
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'une nouvelle ligne !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The caption is updated only when the current row is an existing or committed one. It shows
    ''' BdsAcReference.Count, not the filtered count that SetCaptionGrid uses.
    ''' </summary>
    Private Sub BdsAcReference_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BdsAcReference.CurrentChanged
        Dim curRow As DataRowView

        curRow = BdsAcReference.Current
        If Not curRow Is Nothing Then
            If Not curRow.IsNew Then
                GridAcReference.Text = "Liste des Réferences (" & BdsAcReference.Count.ToString & ")"
            End If
        End If
    End Sub

    Private Sub BdsPrefabrication_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsPrefabrication.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsPrefabrication(e.NewIndex), DataRowView).IsNew Then Exit Sub
        Dim NewRecord As DataRowView
        Dim NewRow As sMat_PrefabricationRow
        Try
            ' creates the DataRowView for a new record
            NewRecord = CType(BdsPrefabrication(e.NewIndex), DataRowView)
            NewRow = CType(NewRecord.Row, sMat_PrefabricationRow)
            With NewRow
                .Index = GetNewPrfIndex(m_CurNoSortie)
            End With

            ' takes note of the new row
            BdsPrefabrication.EndEdit()
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'une nouvelle ligne !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the reference caption: skipped while the current row is still new, and shows
    ''' the unfiltered count.
    ''' </summary>
    Private Sub BdsPrefabrication_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BdsPrefabrication.CurrentChanged
        Dim curRow As DataRowView

        curRow = BdsPrefabrication.Current
        If Not curRow Is Nothing Then
            If Not curRow.IsNew Then
                GridPrefabrication.Text = "Liste Préfabrication (" & BdsPrefabrication.Count.ToString & ")"
            End If
        End If
    End Sub

    Private Sub BdsDebitage_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsDebitage.ListChanged
        ' the row that the BindingSource's AddNew adds to the view (Mono's adds a row handed back by AddingNew a second time)
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsDebitage(e.NewIndex), DataRowView).IsNew Then Exit Sub
        Dim NewRecord As DataRowView
        Dim NewRow As sMat_DebitageRow
        Try
            ' creates the DataRowView for a new record
            NewRecord = CType(BdsDebitage(e.NewIndex), DataRowView)
            NewRow = CType(NewRecord.Row, sMat_DebitageRow)
            With NewRow
                .Index = GetNewPrfIndex(m_CurNoSortie)
            End With

            ' takes note of the new row
            BdsDebitage.EndEdit()
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'une nouvelle ligne !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the other captions: the cutting caption shows the unfiltered count and is
    ''' skipped for a new current row.
    ''' </summary>
    Private Sub BdsDebitage_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BdsDebitage.CurrentChanged
        Dim curRow As DataRowView

        curRow = BdsDebitage.Current
        If Not curRow Is Nothing Then
            If Not curRow.IsNew Then
                GridDebitage.Text = "Liste Debitage (" & BdsDebitage.Count.ToString & ")"
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Handles every navigator button by its item name, compared without regard to case under
    ''' Option Compare Text.
    ''' </summary>
    Private Sub BdnMateriel_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BdnMateriel.ItemClicked
        Select Case e.ClickedItem.Name
            Case "BdnDeleteItem"
                ' A header that has just been added and not saved cannot be deleted.
                If NewRecord Then Exit Sub
                ' Restoring DeleteItem lets the navigator delete the current header for this
                ' click. Clearing it detaches the button, so a No answer deletes nothing. A
                ' confirmed delete marks the form dirty.
                If MessageBox.Show("Voulez-vous supprimer cette sortie Materiel ?.", "Supression d'une Adresse", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = MsgBoxResult.Yes Then
                    BdnMateriel.DeleteItem = DeleteButton
                    DataChanged = True
                Else
                    BdnMateriel.DeleteItem = Nothing
                End If
            Case "BdnAddNewItem"
                Try
                    ' The new header is made here rather than by the navigator's AddNew: Mono's
                    ' BindingSource cannot take back a row that AddingNew already added to its view.
                    Binding_AddingNew(BdsEntete, New System.ComponentModel.AddingNewEventArgs())
                    ChpNoSortie.Select()
                    EnableLoad(True)

                    SetBtnEnableNew(True)

                    ' The new header counts as an unsaved change. NewRecord blocks deleting it
                    ' until it is saved or cancelled.
                    DataChanged = True
                    NewRecord = True
                    BdnEscItem.Enabled = True

                    SetBtnEnableNew(False)
                Catch ex As Exception
                    CancelEdit()
                End Try
            Case "BdnEscItem"
                CancelEdit()
            Case "BdnSaveItem"
                ' Saving is refused while the output number is empty.
                If ChpNoSortie.Text = "" Then
                    MessageBox.Show("le No de Sortie Materiel n'est pas valide ou Vide !." & vbCrLf, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                SetBtnEnableNew(True)
                UpdateDatas()
                SetBtnEnableNew(False)
                ' Re-sorts the objects grid after the save so it reflects the saved data.
                With GridObjets.DisplayLayout.Bands(0).SortedColumns
                    .RefreshSort(True)
                End With
            Case "BdnClearAllFilter"
                ClearAllFilters()
            Case "BdnImprime"
                ' Printing follows the active tab. The Objet and Divers tabs have no print, and
                ' any other key does nothing.
                Select Case Tab.ActiveTab.Key
                    Case "Reference"
                        PrMs_Reference()
                    Case "Materiel"
                        PrMs_Materiel()
                    Case "Prefabrication"
                        PrMs_Pefabrication()
                    Case "Debitage"
                        PrMs_Debitage()
                    Case "Objet", "Divers"
                        MessageBox.Show("Aucune impression disponible !.", "Impression", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Select
            Case "BdnClose"
                ' Outside Windows mode the option choices are written back to the registry and
                ' selection mode is cleared before closing.
                If m_ModeWindows Then
                    Me.Close()
                Else
                    SetRegValues()
                    m_Select = False
                    Me.Close()
                End If
            Case "BdnCtrlDatas"
                ContrôleDatas()
        End Select
    End Sub

    ''' <summary>
    ''' Cancels the pending edit on the current header and clears the new-header state; the cancel
    ''' button is disabled again.
    ''' </summary>
    Private Sub CancelEdit()
        BdsEntete.CancelEdit()

        SetBtnEnableNew(False)

        NewRecord = False
        BdnEscItem.Enabled = False
    End Sub

    Private Sub Opt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptDebitageTotal.ValueChanged, OptPrefTotal.ValueChanged, OptMatTotal.ValueChanged, OptRefTotal.ValueChanged, OptPrefSort.ValueChanged, OptDebitageSort.ValueChanged
        Dim opSelected As UltraOptionSet
        Dim uLayout As UltraGridLayout

        ' Changes made while loading, such as setting CheckedIndex from the registry, are ignored.
        ' Form_Shown applies all options through SetOptions instead.
        If Not m_FormLoaded Then Exit Sub

        opSelected = sender
        uLayout = Nothing
        SetOption(opSelected)
    End Sub

    ''' <summary>
    ''' Applies all six option sets in turn: the four totals first, then the two sorts.
    ''' </summary>
    Private Sub SetOptions()
        SetOption(OptRefTotal)
        SetOption(OptMatTotal)
        SetOption(OptPrefTotal)
        SetOption(OptDebitageTotal)
        SetOption(OptPrefSort)
        SetOption(OptDebitageSort)
    End Sub
End Class
