' Loads the radiator dimension rows from the database into a dataset, shows them in a grid through
' a binding source, checks edits, tracks unsaved changes and saves them back. Committed edits set
' DataChanged, which enables the save button; the navigator's save calls UpdateDatas and clears
' the flag or keeps it set, depending on the result. A double-click or the set-values button
' copies the active row into the form's fields, calls SetValues and shows the first tab. SetDatas
' must run first, because it fills the table and binds the grid.
Option Compare Text

Imports System.Data.OleDb
Partial Public Class CFRadiateur
    Inherits System.Windows.Forms.Form

    Private Sub GridCotes_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridCotes.BeforeCellUpdate
        Dim aRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        ' A Nothing or database null value is let through unchecked, because it cannot be converted.
        If e.NewValue Is Nothing OrElse IsDBNull(e.NewValue) Then Exit Sub
        ' Option Compare Text makes these key comparisons ignore case, so "Rtype" matches the
        ' "RType" column. Désignation accepts any text, RType must be a non-negative integer, and
        ' every other column must be a non-negative number. For example, -0.5 typed in Longueur
        ' converts to -0.5, which is below 0, so the update is cancelled and the cell keeps its
        ' old value.
        Select Case e.Cell.Column.Key
            Case "Désignation"
            Case "Rtype"
                If Convert.ToInt32(e.NewValue) < 0 Then MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error) : e.Cancel = True : Exit Sub
            Case Else
                If Convert.ToDouble(e.NewValue) < 0 Then MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error) : e.Cancel = True
                If Not e.Cancel Then
                    Select Case e.Cell.Column.Key
                        Case "Désignation"
                    End Select
                End If
        End Select

    End Sub

    Private Sub GridCotes_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridCotes.AfterCellUpdate
    End Sub

    Private Sub GridCotes_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridCotes.AfterSelectChange
    End Sub

    ''' <summary>
    ''' Each committed row sets the flag, and that enables the save button.
    ''' </summary>
    Private Sub GridCotes_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridCotes.AfterRowUpdate
        DataChanged = True
    End Sub

    Private Sub GridCotes_DoubleClickRow(sender As Object, e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridCotes.DoubleClickRow
        If Not GridCotes.ActiveRow Is Nothing Then
            Dim aRow As Infragistics.Win.UltraWinGrid.UltraGridRow = GridCotes.ActiveRow
            ' The add-row and the filter row hold no stored record, so they are skipped.
            If Not aRow.IsAddRow And Not aRow.IsFilterRow Then
                m_Longueur = CType(aRow.Cells("Longueur").Value, Double)
                m_Hauteur = CType(aRow.Cells("Hauteur").Value, Double)
                m_DistanceMur = CType(aRow.Cells("DistanceMur").Value, Double)
                m_Profondeur = CType(aRow.Cells("Profondeur").Value, Double)
                m_Modèle = CType(aRow.Cells("Désignation").Value, String)
                m_TypeRacc = CType(aRow.Cells("RType").Value, Integer)

                ' SetValues is called only after all six fields are assigned from this row.
                SetValues()
                Tab.Tabs(0).Selected = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns True when nothing has changed or the save succeeds. It returns False when the
    ''' changes hold errors or an exception is caught, because bRt starts as False.
    ''' </summary>
    Private Function UpdateDatas() As Boolean
        Dim bRt As Boolean

        Try
            ' Pending edits are pushed from the grid, then from the binding source, so they reach
            ' the dataset before HasChanges is checked.
            GridCotes.UpdateData()
            BDsAcDatas.EndEdit()

            If Ds_Cotes.HasChanges() Then
                ' Only the added, modified and deleted rows are sent to the adapter.
                Dim DsChanges As TelreNex.DsAcDatas = CType(Ds_Cotes.GetChanges, TelreNex.DsAcDatas)
                If DsChanges.HasErrors Then
                    MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    daCotes.Update(DsChanges)
                    ' Runs only after Update succeeds, so the rows in the original dataset stop
                    ' counting as changes. If Update throws, they stay pending and can be saved
                    ' again.
                    Ds_Cotes.AcceptChanges()
                    bRt = True
                End If
            Else
                bRt = True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return bRt

    End Function

    Private Sub SetDatas()
        CnDatas = New TelreNex.CsDatasOleDbConnection(True)
        Try
            If CnDatas.DataBaseIsValid Then
                ' The table is filled only when the connection wrapper reports a valid database,
                ' otherwise the grid stays unbound.
                daCotes.Fill(Ds_Cotes.mRad_Cotes)

                BDsAcDatas.DataMember = "mRad_Cotes"
                BDsAcDatas.DataSource = Ds_Cotes

                ' The grid binds to the binding source itself, which already points at the
                ' mRad_Cotes table.
                GridCotes.DataMember = ""
                GridCotes.DataSource = BDsAcDatas

            End If
        Catch ex As Exception
            MessageBox.Show("Erreur de datas" & vbCrLf & vbCrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the connection whether or not the fill succeeded, as long as it is valid and
            ' open.
            If CnDatas.DataBaseIsValid Then
                If CnDatas.Connection.State = ConnectionState.Open Then
                    CnDatas.Connection.Close()
                End If

            End If
        End Try
    End Sub

    Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(value As Boolean)
            m_DataChanged = value
            ' The button is written only when its state differs from the flag.
            If BindingNavigatorSaveItem.Enabled <> m_DataChanged Then BindingNavigatorSaveItem.Enabled = m_DataChanged
        End Set
    End Property

    Private Sub BindingComplete(sender As Object, e As System.Windows.Forms.BindingCompleteEventArgs) Handles BDsAcDatas.BindingComplete
        ' Only a successful write from an editable binding back into the data source counts as a
        ' change.
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate AndAlso _
    (e.BindingCompleteState = BindingCompleteState.Success And Not e.Binding.Control.BindingContext.IsReadOnly) Then
            DataChanged = True
        End If
        If e.BindingCompleteState <> BindingCompleteState.Success Then
            MessageBox.Show("partNumberBinding: " + e.ErrorText)
        End If
    End Sub

    Private Sub NavigatorTexte_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BindingNavigator.ItemClicked
        Dim StrName As String = e.ClickedItem.Name
        Select Case StrName
            Case "BindingNavigatorDeleteItem"
                ' pour empêcher le binding navigator de gérer (à la sogar avec un DataTable !!!)
                BindingNavigator.DeleteItem = Nothing
                BDsAcDatas.EndEdit()
                GridCotes.DeleteSelectedRows()
            Case "BindingNavigatorAddNewItem"
                ' pour empêcher le binding navigator de gérer à la sogar avec un DataTable !!!)
                BindingNavigator.AddNewItem = Nothing
                BDsAcDatas.EndEdit()
                GridCotes.DisplayLayout.Bands(0).AddNew()
            Case "BindingNavigatorSaveItem"
                ' If the save fails, the flag stays set and the save button stays enabled.
                If UpdateDatas() Then
                    DataChanged = False
                Else
                    DataChanged = True
                End If
                ' Sorts the rows again after saving, so the sorted columns take in the values just
                ' stored.
                GridCotes.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)
            Case "BtnDefValues"
                If Not GridCotes.ActiveRow Is Nothing Then
                    Dim aRow As Infragistics.Win.UltraWinGrid.UltraGridRow = GridCotes.ActiveRow
                    If Not aRow.IsAddRow And Not aRow.IsFilterRow Then
                        ' The active row becomes the template for new rows: its displayed
                        ' designation and its type become the column defaults.
                        m_DefModèle = aRow.Cells("Désignation").Text
                        m_DefTypeRacc = CType(aRow.Cells("RType").Value, Integer)

                        GridCotes.DisplayLayout.Bands(0).Columns("Désignation").DefaultCellValue = m_DefModèle
                        GridCotes.DisplayLayout.Bands(0).Columns("RType").DefaultCellValue = m_DefTypeRacc

                    End If
                End If
            ' Same transfer as a double-click on a row.
            Case "BtnSetValues"
                If Not GridCotes.ActiveRow Is Nothing Then
                    Dim aRow As Infragistics.Win.UltraWinGrid.UltraGridRow = GridCotes.ActiveRow
                    If Not aRow.IsAddRow And Not aRow.IsFilterRow Then
                        m_Longueur = CType(aRow.Cells("Longueur").Value, Double)
                        m_Hauteur = CType(aRow.Cells("Hauteur").Value, Double)
                        m_DistanceMur = CType(aRow.Cells("DistanceMur").Value, Double)
                        m_Profondeur = CType(aRow.Cells("Profondeur").Value, Double)
                        m_Modèle = CType(aRow.Cells("Désignation").Value, String)
                        m_TypeRacc = CType(aRow.Cells("RType").Value, Integer)

                        SetValues()

                        Tab.Tabs(0).Selected = True
                    End If
                End If

        End Select
    End Sub

    Private Sub CancelEdit()
        ' Discards the pending edit on the binding source's current item.
        BDsAcDatas.CancelEdit()
    End Sub


End Class
