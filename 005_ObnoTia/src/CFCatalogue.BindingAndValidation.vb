' Handles the events of the catalogue form: grid edits recompute a gross price, grid keys and list
' picks drive editing, the unit dialog merges its changes back, the navigator buttons add, save,
' cancel or delete, and the binding source events give new articles their defaults. The
' DataChanged property is the shared state. Most handlers set it, and its setter keeps the save
' button, the save menu and the status LED in step. A new article goes through three steps: the
' navigator's add button, then BindingTexte_AddedNew, which asks GetNewNoArticle for a number,
' then ExistNoArticle, which checks each candidate. Option Compare Text makes every string
' comparison here case-insensitive, including the Select Case tests on column keys and control
' names.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports TelreNex.DsCatalogue
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinCalcManager
Imports MelviBex.CsHandleValidation

Partial Public Class CFCatalogue
    Inherits System.Windows.Forms.Form

#Region "Déclarations"

#End Region

#Region "DpdTexte_xxxx"
    ''' <summary>
    ''' Gross price is PrixNet × FacteurMatériel + PrixHeure × TempsMontage; for example, net 10,
    ''' factor 1.5, hourly rate 60 and 0.5 hours give 15 + 30 = 45. A cell whose Value is Nothing
    ''' makes ToString throw, which lands in the Catch and shows the error box.
    ''' </summary>
    Private Sub GridArticlePrix_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridArticleTexte.AfterCellUpdate, GridArticlePrix.AfterCellUpdate, GridArticleDétailPrix.AfterCellUpdate
        Dim R As UltraGridRow = e.Cell.Row
        Select Case e.Cell.Column.Key
            ' Only these four inputs trigger the recalculation; writing PrixBrut raises
            ' AfterCellUpdate again, but its key matches no case, so the handler does not recurse.
            Case "PrixNet", "FacteurMatériel", "TempsMontage", "PrixHeure"
                With R.Cells
                    Try
                        Dim PrixNet        As Double = MelviBex.CsStringConverter.ConvertToDouble(.Item("PrixNet").Value.ToString, 0, 0)
                        Dim FacteurMat     As Double = MelviBex.CsStringConverter.ConvertToDouble(.Item("FacteurMatériel").Value.ToString, 1, 1)
                        Dim PrixHeure      As Double = MelviBex.CsStringConverter.ConvertToDouble(.Item("PrixHeure").Value.ToString, 0, 0)
                        Dim TempsMontage   As Double = MelviBex.CsStringConverter.ConvertToDouble(.Item("TempsMontage").Value.ToString, 0, 0)
                        .Item("PrixBrut").Value = PrixNet * FacteurMat + PrixHeure * TempsMontage
                    Catch ex As Exception
                        MessageBox.Show("Erreur lors du calcule du Prix Brut!." & vbCrLf & ex.Message, "Calcule le Prix Brut", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End With
        End Select
    End Sub
#End Region
#Region "Grid_xxxx"
    ''' <summary>
    ''' A deletion in any of the three grids marks the data as changed, which enables saving.
    ''' </summary>
    Private Sub Grid_AfterRowsDeleted(sender As Object, e As EventArgs) Handles GridArticleTexte.AfterRowsDeleted, GridArticlePrix.AfterRowsDeleted, GridArticleDétailPrix.AfterRowsDeleted
        DataChanged = True
    End Sub
    ''' <summary> Gives the developer an opportunity to add code handle the situation  </summary>
    ''' <param name="sender">Type:  System.Object .
    '''	<para>The actual Windows object that is calling this procedure when an event has occured!.</para>
    '''	</param>
    ''' <param name="e">Type:  Infragistics.Win.UltraWinGrid.CellEventArgs.
    '''	<para>Infragistics.Win.UltraWinGrid.CellEventArgs providing additional information regarding an event.  For almost
    '''	all events, two arguments are used in calls to a Sub procedure.  The first argument always identifies the
    ''' .Net Windows object that has detected an event.  The second uses the name ' e ' as an instance of a
    ''' CellEventArgs class, and provides additional information regarding the particular event itsel</para>
    '''	</param>
    Private Sub Grid_CellListSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridArticleTexte.CellListSelect, GridArticlePrix.CellListSelect, GridArticleDétailPrix.CellListSelect

        ' Only cells whose column has a value list report a selected index, and it goes to the
        ' console.
        If Not e.Cell.Column.ValueList Is Nothing Then
            Dim SelectedItem As Integer = e.Cell.Column.ValueList.SelectedItemIndex
            Console.WriteLine("Selected Item Index = " & SelectedItem)
        End If

        ' The grid is taken from sender, so SetTabelle below works on whichever of the three grids
        ' raised the event.
        Dim Grid        As Infragistics.Win.UltraWinGrid.UltraGrid      = sender
        Select Case e.Cell.Column.Key
            Case "Dimension"
                Dim R               As UltraGridRow
                ' The EDV value comes from the row currently selected in the DpdDimension
                ' drop-down and is copied into the row being edited.
                R = Me.DpdDimension.SelectedRow
                e.Cell.Row.Cells.Item("EDV").Value = R.Cells.Item("EDV").Value

            Case "NoTabelle"
                Dim NoTab As Short
                ' A null table number is treated as 0 before it is passed to SetTabelle with the
                ' grid's active row.
                If e.Cell.EditorResolved.Value IsNot DBNull.Value Then
                    NoTab = CType(e.Cell.EditorResolved.Value, Short)
                Else
                    NoTab = 0
                End If
                Console.WriteLine(NoTab.ToString)
                SetTabelle(Grid.ActiveRow, NoTab)
        End Select
    End Sub

    ''' <summary>
    ''' Enter in a single-line cell commits the value and stays in the grid instead of moving on;
    ''' multi-line cells are excluded so Enter can still add a line break. The detail price grid is
    ''' not wired to this handler.
    ''' </summary>
    Private Sub Grid_KeyUp(sender As Object, e As KeyEventArgs) Handles GridArticleTexte.KeyUp, GridArticlePrix.KeyUp
        Dim gridCur     As UltraGrid        = CType(sender, UltraGrid)
        Dim cell        As UltraGridCell    = gridCur.ActiveCell
        If e.KeyCode = Keys.Enter AndAlso Not cell Is Nothing AndAlso cell.Column.CellMultiLine <> Infragistics.Win.DefaultableBoolean.True Then

            If (Not (cell) Is Nothing AndAlso cell.CanEnterEditMode) Then
                ' The column index is taken before leaving edit mode so the same cell of the
                ' active row can be reactivated and edited again.
                Dim iCol As Integer = gridCur.ActiveCell.Column.Index
                gridCur.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                gridCur.ActiveRow.Cells(iCol).Activate()
                gridCur.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            Else
                ' When the active cell cannot be edited, the cells are scanned in index order and
                ' the first editable one gets focus in edit mode; a row with none is left as it
                ' is.
                Dim row As UltraGridRow = gridCur.ActiveRow
                Dim iCounter As Integer = 0
                Do While (iCounter < row.Cells.Count)

                    If row.Cells(iCounter).CanEnterEditMode Then
                        Dim iCol As Integer = iCounter
                        row.Cells(iCol).Activate()
                        gridCur.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                        Exit Do
                    End If
                    iCounter += 1
                Loop
            End If
        End If

    End Sub

    Private Sub Grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridArticlePrix.KeyPress
        Dim grid As UltraGrid = Nothing
        Dim cell As UltraGridCell = Nothing
        If TypeOf sender Is UltraGrid Then
            grid = CType(sender, UltraGrid)
        End If
        If Not grid Is Nothing Then
            cell = grid.ActiveCell
        End If


    End Sub
    ''' <summary>
    ''' Relabels the grid's custom filter dialog in French and gives it the filter icon; controls
    ''' are matched by their internal names, and "&amp;" marks the access key letter.
    ''' </summary>
    Private Sub Grid_BeforeCustomRowFilterDialog(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCustomRowFilterDialogEventArgs) Handles GridArticleTexte.BeforeCustomRowFilterDialog, GridArticlePrix.BeforeCustomRowFilterDialog

        e.CustomRowFiltersDialog.Icon = My.Resources.Filter

        ' get all the sub controls of the custom row filter dialog in a collection
        Dim controls As Form.ControlCollection = CType(e.CustomRowFiltersDialog.Controls, Form.ControlCollection)

        For Each ctrl As Control In controls
            Select Case ctrl.Name
                Case "okButton"
                    ctrl.Text = "&Ok"
                Case "CancelButton"
                    ctrl.Text = "&Annuler"
                Case "addConditionButton"
                    ctrl.Text = "&Add une Conditio&n"
                Case "andRadioButton"
                    ctrl.Text = "&Et Conditions"
                Case "orRadioButton"
                    ctrl.Text = "&Or Conditions"
            End Select
        Next
    End Sub

#End Region
#Region "DpdUnité_xxxx"

    Private Sub CbUnité_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles CbUnité.InitializeLayout
    End Sub

    ''' <summary>
    ''' After OK, changes are merged only when Article_Unité has no row errors and GetChanges
    ''' returns a table, meaning there are pending changes. A table with errors shows a message and
    ''' merges nothing. Cancel leaves everything untouched.
    ''' </summary>
    Private Sub CbUnité_EditorButtonClick(sender As Object, e As EditorButtonEventArgs) Handles CbUnité.EditorButtonClick
        Dim Dlg As CFDlgUnité = DlgUnité
        Dlg.DataSet_Datas = Me.Ds_Catalogue
        Dlg.ShowDialog()
        If Dlg.DialogResult = Windows.Forms.DialogResult.OK Then
            '' Les données ne contiennent pas d'erreurs
            If Not Dlg.DataSet_Datas.Article_Unité.HasErrors Then
                Dim DsChanges As Article_UnitéDataTable = CType(Dlg.DataSet_Datas.Article_Unité.GetChanges, Article_UnitéDataTable)
                If Not DsChanges Is Nothing Then
                    '' On ne travail pas directement t=la Datatable
                    Ds_Catalogue.Article_Unité.Merge(Dlg.DataSet_Datas.Article_Unité)
                    DataChanged = True
                End If
            Else
                '' Les données contiennent des erreurs !.
                MessageBox.Show("Erreur dans une des lignes !.", "Unité <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A tooltip provider is attached when the mouse enters an editor button element.
    ''' </summary>
    Private Sub CbUnité_MouseEnterElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) Handles CbUnité.MouseEnterElement
        If TypeOf e.Element Is EditorButtonUIElement Then
            e.Element.ToolTipItem = New EditorButtonToolTipProvider
        End If
    End Sub

    Private Sub CbUnité_MouseLeaveElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) Handles CbUnité.MouseLeaveElement
        ' Only a provider of this type is removed on leave, so any other tooltip set on the
        ' element is kept.
        If TypeOf e.Element Is EditorButtonUIElement AndAlso _
            TypeOf e.Element.ToolTipItem Is EditorButtonToolTipProvider Then
            e.Element.ToolTipItem = Nothing
        End If
    End Sub
#End Region
#Region "BdnArticle_xxxxx"
#Region "BdnArticle_Items"
    ''' <summary>Event de l'objet Bindinfavigator</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks> La méthode traite les items du Bindingavigator
    ''' </remarks>
    Private Sub BdnTarifToTexte_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles BdnTarifToTexte.ItemClicked
        ' Dispatches on the clicked item's name. The default values of an added row are filled in
        ' by the ListChanged handler, not here.
        Select Case e.ClickedItem.Name
            Case "BdnDeleteItem"
                ' The default button is No. Yes hands DeleteButton to the navigator as its
                ' DeleteItem, and No sets DeleteItem to Nothing.
                If MessageBox.Show("Voulez-vous supprimer cet Article ?.", "Supression d'un Article", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    BdnTarifToTexte.DeleteItem = DeleteButton
                Else
                    BdnTarifToTexte.DeleteItem = Nothing
                End If
            Case "BdnAddNewItem"
                Try
                    ' Adding enables the Esc button so the new article can be abandoned. NewRecord
                    ' and DataChanged mark the pending record. Any failure rolls back through
                    ' CancelEdit.
                    BdnEscItem.Enabled = True
                    BdnEscItem.ToolTipText = "Annuler nouveau Article"
                    NewRecord = True
                    DataChanged = True
                Catch ex As Exception
                    CancelEdit()
                End Try
                ' Saving
            Case "BdnSaveItem"
                UpdateDatas()
                '' Discard data

            Case "BdnEscItem"
                ' Esc cancels the pending edit on the article binding source and puts the Esc
                ' button back to its idle state and tooltip.
                BdsTarifToTexte.CancelEdit()
                BdnEscItem.Enabled = False
                NewRecord = False
                BdnEscItem.ToolTipText = "Annuler"
        End Select
    End Sub

#End Region
#Region "BindingTexte_xxxx"
    ''' <summary>
    ''' Pending edits on all four binding sources are committed as the new row comes, so the article
    ''' being left is not lost or half-edited. The row is the one the binding source's AddNew adds to
    ''' the view (Mono's adds a row handed back by AddingNew a second time); it gets its defaults here.
    ''' </summary>
    Private Sub BindingTexte_AddedNew(ByVal sender As System.Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsTarifToTexte.ListChanged
        ' Reacts only to an added item whose row view is still new; every other list change,
        ' including rows already committed, is ignored. BdsTarifToTexte_ListChanged also runs on
        ' each of these events.
        If e.ListChangedType <> ListChangedType.ItemAdded OrElse Not CType(BdsTarifToTexte(e.NewIndex), DataRowView).IsNew Then Exit Sub
        '' Le BindingSource passe à Edit
        BdsTarif.EndEdit()
        BdsTarifToTexte.EndEdit()
        BdsTexteToPrix.EndEdit()
        BdsTarifToDimension.EndEdit()
        Try
            Dim bindingSource As BindingSource = CType(sender, BindingSource)
            Dim view As DataView = CType(bindingSource.List, DataView)

            Dim dataRowView As DataRowView = view(e.NewIndex)
            ' The defaults are the form's current tariff, the first free article number under that
            ' tariff, and the CAN tariff typed in ChpDefTarifCAN.
            dataRowView("Tarif") = m_Tarif
            dataRowView("NoArticle") = GetNewNoArticle()
            dataRowView("TarifCAN") = ChpDefTarifCAN.Text

            ' Focus goes to the article number field so the user can replace the generated number
            ' at once.
            ChpNoArticle.Select()
            DataChanged = True
            Dim newIndex As Integer = bindingSource.List.IndexOf(dataRowView)
            ' The second EndEdit pass commits the row with its defaults. MoveLast then positions
            ' on the last row, which fires PositionChanged when the position moves.
            BdsTarif.EndEdit()
            BdsTarifToTexte.EndEdit()
            BdsTexteToPrix.EndEdit()
            BdsTarifToDimension.EndEdit()
            BdsTarifToTexte.MoveLast()
        Catch ex As Exception
            MessageBox.Show("Erreur lors d'un nouveau Article !." & vbCrLf & ex.Message, "Nouveau Article", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '''<summary>Change l'objet m_CurArticleTexteRow et m_CurNoArticle en fonction de la ligne sélectionnée !.</summary>
    '''<param name="sender"></param>
    '''<param name="e"></param>
    Private Sub BdsTarifToTexte_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BdsTarifToTexte.PositionChanged
        ' Caches the current Article_Texte row and its article number, and keeps the number in
        ' ChpNoArticle.Tag as well.
        Dim bs As BindingSource = CType(sender, BindingSource)
        Dim rowView As DataRowView = CType(bs.Current, DataRowView)
        If Not rowView Is Nothing Then
            m_CurArticleTexteRow = CType(rowView.Row, Article_TexteRow)
            m_CurNoArticle = m_CurArticleTexteRow.NoArticle
            ChpNoArticle.Tag = m_CurNoArticle
        End If
        ' Position -1 means the list has no current item, so the detail controls are disabled.
        ' Otherwise they are enabled, but only if they are currently off.
        If Not bs.Position = -1 AndAlso Not ChpNoArticle.Enabled Then
            Chp_Enabled(True)
        ElseIf bs.Position = -1 Then
            Chp_Enabled(False)
        End If

    End Sub

    Private Sub BdsTarifToTexte_ListChanged(sender As Object, e As ListChangedEventArgs) Handles BdsTarifToTexte.ListChanged
        Dim Bs As BindingSource = CType(sender, BindingSource)
        ' Runs on every list change, so the grid caption always shows the current article count.
        GridArticleTexte.Text = "Liste des Articles (" & Bs.Count.ToString & ")"
    End Sub

#End Region
    ''' <summary>
    ''' An empty list gives "000.000". Otherwise candidates are tried in order: counter 0 gives
    ''' "000.000", 1 gives "001.000", and 10 gives "0010.000". For example, if "000.000" and
    ''' "001.000" already exist under the tariff, the result is "002.000".
    ''' </summary>
    Private Function GetNewNoArticle() As String
        Dim iCounter As Integer = 0
        Dim NewNoArticle As String = "000.000"
        If BdsTarifToTexte.Count > 0 Then
            Do
                NewNoArticle = "00" & iCounter.ToString & ".000"
                iCounter += 1
            Loop While ExistNoArticle(NewNoArticle)
        End If
        Return NewNoArticle
    End Function

    Private Function ExistNoArticle(ByVal NoArticle As String) As Boolean
        ' Rows.Contains with a two-value key relies on Article_Texte having the primary key
        ' (Tarif, NoArticle) in that order; when the binding source is empty the answer is False
        ' without looking at the table.
        If BdsTarifToTexte.Count > 0 AndAlso Ds_Catalogue.Article_Texte.Rows.Contains({m_Tarif, NoArticle}) Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Function GetIndexNoArticle(ByVal Bs As BindingSource, ByVal NoArticle As String) As Integer
        For Each View As DataRowView In Bs
        Next
        ' Find searches the NoArticle column and returns -1 when no row matches.
        Return Bs.Find("NoArticle", NoArticle)

    End Function
#End Region

#Region "Control Validating"
#Region "Lst_Validating, Chp_Validating"
    ''' <summary>
    ''' Sets the field, not the DataChanged property, so the save button, menu and LED keep their
    ''' state until DataChanged is next assigned.
    ''' </summary>
    Private Sub LstUnité_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CbUnité.Validating
        '' On a modifié quelque c'hose !
        m_DataChanged = True
    End Sub
    Private Sub Text_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpNoEDV.Validating, ChpDésignation.Validating, ChpLibellé.Validating, ChpTarifCAN.Validating, ChpNoCAN.Validating, ChpNoFabriquant.Validating, ChpNoArticle.Validating
        Dim Chp As UltraTextEditor = CType(sender, UltraTextEditor)
        ' Unmodified fields skip validation entirely. ChpNoEDV is validated with both flags True,
        ' and every other field in the Handles list with both False.
        If Chp.Modified Then
            Select Case Chp.Name
                Case "ChpDefFM", "ChpDefPH", "ChpNoEDV"
                    HandleValidation(sender, e, Chp.Text.Trim, Chp.Value, True, True)
                Case Else
                    HandleValidation(sender, e, Chp.Text.Trim, Chp.Value, False, False)
            End Select
            ' HandleValidation answers True on every path and tells an invalid value by e.Cancel:
            ' the cancel keeps focus in the field and Undo restores its previous text.
            If e.Cancel Then
                Chp.Undo()
                Exit Sub
            Else
                ' A value that passes enables Esc and marks the form as changed.
                BdnEscItem.Enabled = True
                '' On a modifié quelque c'hose !
                m_DataChanged = True
            End If
        End If
    End Sub

    Private Sub Text_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpNoEDV.Validated
        Dim Chp As UltraTextEditor = CType(sender, UltraTextEditor)
        Select Case Chp.Name
            Case "ChpDefFM", "ChpDefPH"
                ' Values are rewritten with three decimals (1.5 shows as "1.500"), and the band 1
                ' column defaults are taken from the table and EDV default controls.
                Chp.Text = Format(Convert.ToDouble(Chp.Value), "0.000")
                GridArticleTexte.DisplayLayout.Bands(1).Columns("FacteurMatériel").DefaultCellValue() = CbDefNoTabelle.Value
                GridArticleTexte.DisplayLayout.Bands(1).Columns("PrixHeure").DefaultCellValue() = ChpDefNoEDV.Value
            Case "ChpNoEDV"
                ' The EDV number is rewritten with the "0" pattern, so it shows no decimals.
                Chp.Text = Format(Convert.ToInt16(Chp.Value), "0")
        End Select
    End Sub

    ''' <summary>
    ''' Used when adding an article fails: drops the pending edit and clears the new-record state,
    ''' like the Esc button but without resetting its tooltip.
    ''' </summary>
    Private Sub CancelEdit()
        BdsTarifToTexte.CancelEdit()
        BdnEscItem.Enabled = False
        NewRecord = False
    End Sub
    Private Sub Chp_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpNoEDV.Validating
        Dim Chp As UltraTextEditor = CType(sender, UltraTextEditor)
        If Chp.Modified Then
            ' The Handles list has only ChpNoEDV, so both flags passed to HandleValidation are
            ' always True here.
            HandleValidation(sender, e, Chp.Text.Trim, Chp.Value, (Chp.Name = "ChpNoEDV"), (Chp.Name = "ChpNoEDV"))
            If e.Cancel Then
                Chp.Undo()
                Exit Sub
            Else
                BdnEscItem.Enabled = True
                '' On a modifié quelque c'hose !
                m_DataChanged = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the direct children of GrpDétail are switched, except the navigator so it stays usable;
    ''' the detail price grid sits outside the group and is switched separately.
    ''' </summary>
    Private Sub Chp_Enabled(ByVal Enabled As Boolean)
        Dim Ctrl As Control
        For Each Ctrl In GrpDétail.Controls  '' On active ou désactive tout les controls de GrpDétail,
            If Ctrl.Name <> "BdnTarifToTexte" Then
                Ctrl.Enabled = Enabled
            End If
        Next
        GridArticleDétailPrix.Enabled = Enabled
    End Sub

#End Region
#End Region

#Region "Form"

    Private Sub Form_BindingContextChanged(sender As Object, e As EventArgs) Handles Me.BindingContextChanged

    End Sub
    ''' <summary>This is the current state of the data changed in the DataSet.</summary>
    ''' <value type="Boolean">
    ''' True to indicate that the data has been changed. False indicates that it has not.
    ''' </value>
    ''' <returns>
    ''' Data Changed state.  True means that data since last save has changed.
    ''' </returns>
    ''' <remarks>Data in the current form has changed. Provided by the developer</remarks>
    Public Property DataChanged() As Boolean
        Get
            ' The backing field is also written directly elsewhere, and those writes bypass the
            ' setter's updates to the buttons and LED.
            Return m_DataChanged
        End Get
        Set(ByVal value As Boolean)
            m_DataChanged = value

            ' The save button is assigned only when its state differs, and the save menu always
            ' copies the button.
            If BdnSaveItem.Enabled <> m_DataChanged Then
                BdnSaveItem.Enabled = m_DataChanged
            End If
            '' La Variable Me.m_DataChanged est tilisé par cette méthode 
            MnuSave.Enabled = BdnSaveItem.Enabled
            ' The status LED is red while there are unsaved changes and lime once the data is
            ' clean.
            If m_DataChanged Then
                StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
            Else
                StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            End If
        End Set
    End Property


    ''' <summary>
    ''' A successful push to the data source, where the control's binding context is not read-only,
    ''' counts as a change. Any result other than Success shows the binding's error text.
    ''' </summary>
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As BindingCompleteEventArgs) Handles BdsTarifToTexte.BindingComplete
        '' La mise à jour des Datas est reussi !.
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate _
        AndAlso (e.BindingCompleteState = BindingCompleteState.Success And Not e.Binding.Control.BindingContext.IsReadOnly) Then
            DataChanged = True
        End If
        If Not e.BindingCompleteState = BindingCompleteState.Success Then
            MessageBox.Show("PartNumberBinding: " & e.ErrorText)
        End If
    End Sub
    Private Sub OptMultiLine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptMultiLine.CheckedChanged
        ' Checked lets each row of band 0 size itself to its content; unchecked returns to fixed
        ' row height.
        If OptMultiLine.Checked = True Then
            GridArticleTexte.DisplayLayout.Bands(0).Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Else
            GridArticleTexte.DisplayLayout.Bands(0).Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        End If
    End Sub


#End Region

End Class
