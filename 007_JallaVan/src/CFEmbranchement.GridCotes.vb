' Shows and edits a table of branch dimensions ("cotes") in the GridCotes grid, bound through the
' BDsAcDatas binding source to the mCsl_Cotes table of Ds_Cotes. SetDatas loads and binds the
' rows, and GridCotesInitBand_0 sets up columns, defaults, the add-row template and the filter
' row. BeforeCellUpdate checks typed numbers. Row updates, confirmed deletions and completed
' bindings set DataChanged, which turns the navigator's save button on; saving runs UpdateDatas
' and clears the flag only on success. A double-click or BtnSetValues copies the active row's
' measures into the form's m_ fields, calls SetValues and selects tab 0.
Option Compare Text

Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class CFEmbranchement
    Inherits System.Windows.Forms.Form

#Region " Variables Privées "
#End Region

#Region " Constantes "
#End Region


#Region " Varaiables Privées "

#End Region

#Region " Implémentation 'UltraGridBand' "
    ' -------------------- ENTETES BANDES --------------------
    Private Sub GridCotesInitBand_0(ByVal GridBand As UltraGridBand)
        ' Hides the band header row; the caption and colours set just below apply to it whenever
        ' it is shown.
        GridBand.HeaderVisible = False

        ' -------------------- ENTETES BANDES --------------------
        With GridBand
            .Header.Caption = "Cotes Embranchements"
            .Header.Appearance.BackColor = Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(255, Byte))
            .Header.Appearance.BackColor2 = Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(255, Byte))
        End With

        ' Hidden column; rows added through the grid get "USER" here without the user seeing or
        ' typing it.
        With GridBand.Columns("Create")
            .Hidden = True
            .Header.Caption = "User Create"
            .DefaultCellValue = "USER"
        End With
        ' Hidden, read-only column whose default is TE_CATEGORIE. SetDatas filters the binding
        ' source on Catégorie = 'TE', so a new row stays visible after commit only if this default
        ' matches that filter.
        With GridBand.Columns("Catégorie")
            .Hidden = True
            .Header.Caption = "Catégorie"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 75
            .DefaultCellValue = TE_CATEGORIE
        End With


        ' The default is read from m_DefMateriel at band setup; BtnDefValues later writes the
        ' column's DefaultCellValue directly, since changing the field alone would not reach an
        ' already configured column.
        With GridBand.Columns("Materiel")
            .Hidden = False
            .Header.Caption = "Materiel"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 100
            .DefaultCellValue = m_DefMateriel
        End With
        ' Same rule as Materiel: the default comes from m_DefType now and is replaced by
        ' BtnDefValues afterwards.
        With GridBand.Columns("Type")
            .Hidden = False
            .Header.Caption = "Type"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .Width = 120
            .DefaultCellValue = m_DefType
        End With

        ' --------------------------------------------------
        With GridBand.Columns("NoArticle")
            .Hidden = False
            .Header.Caption = "No Article"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With
        With GridBand.Columns("Dimension")
            .Hidden = False
            .Header.Caption = "Dimension"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With
        ' Key "d" is shown as "Diamètre"; the double-click handler reads it into m_D.
        With GridBand.Columns("d")
            .Hidden = False
            .Header.Caption = "Diamètre"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 75
            .DefaultCellValue = 0
        End With
        With GridBand.Columns("d1")
            .Hidden = False
            .Header.Caption = "d1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' Hidden measure column; it is neither validated against other cells nor read into a field
        ' here.
        With GridBand.Columns("A")
            .Hidden = True
            .Header.Caption = "A"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' --- X1
        With GridBand.Columns("X1")
            .Hidden = False
            .Header.Caption = "X1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' --- X2
        With GridBand.Columns("X2")
            .Hidden = False
            .Header.Caption = "X2"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' --- X3
        With GridBand.Columns("X3")
            .Hidden = False
            .Header.Caption = "X3"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' --- H0
        With GridBand.Columns("H0")
            ' Key "H0" is displayed as "H". BeforeCellUpdate only accepts a value equal to this
            ' row's X1 + X3.
            .Hidden = False
            .Header.Caption = "H"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With

        ' Lower-case "h" is a separate hidden column from "H0" and "h1"; grid column keys are
        ' looked up as written.
        With GridBand.Columns("h")
            .Hidden = True
            .Header.Caption = "h"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' --- H1
        With GridBand.Columns("h1")
            .Hidden = True
            .Header.Caption = "h1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' --- K1
        With GridBand.Columns("K1")
            .Hidden = True
            .Header.Caption = "K1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' --- K2
        With GridBand.Columns("K2")
            .Hidden = True
            .Header.Caption = "K2"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' --- K3
        With GridBand.Columns("K3")
            .Hidden = True
            .Header.Caption = "K3"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With
        ' --- R
        With GridBand.Columns("r")
            .Hidden = True
            .Header.Caption = "Rayon"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 0
        End With


        ' --- Angle
        With GridBand.Columns("Angle")
            .Hidden = False
            .Header.Caption = "Angle"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            .Width = 50
            ' Default 45 sits on the upper edge of the -45..45 range that BeforeCellUpdate allows,
            ' so a new row's default passes validation.
            .DefaultCellValue = 45
        End With


        ' --- Overides
        With GridBand.Override
            ' Deletion is allowed at band level; each delete is still confirmed by
            ' GridCotes_BeforeRowsDeleted.
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True

            ' An empty template row stays at the bottom; typing into it creates a real row, which
            ' goes to the table once the row is committed.
            .AllowAddNew = UltraWinGrid.AllowAddNew.TemplateOnBottom

            .RowSizing = UltraWinGrid.RowSizing.AutoFree
            ' AutoFree lets rows grow with their content, capped at 5 text lines.
            .RowSizingAutoMaxLines = 5

            .RowSelectors = Infragistics.Win.DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.XPThemed
            .RowSizing = UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = UltraWinGrid.RowSelectorHeaderStyle.ExtendFirstColumn

            ' The prompt shows in the empty template row until the user starts a new row.
            .TemplateAddRowPrompt = "Click ici pour un nouvel Embranchement..."
            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(CType(245, Byte), CType(250, Byte), CType(255, Byte))
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue

            '-- Règle la taille de la ligne Template : AddRow
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1


            ' Draws a maroon separator under the special rows (filter row) to part them from the
            ' data rows.
            .SpecialRowSeparator = UltraWinGrid.SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon


            ' --- Filtrage
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            ' A filter row sits above the data; only columns whose AllowRowFiltering is True take
            ' part.
            .FilterUIType = UltraWinGrid.FilterUIType.FilterRow
            .FilterEvaluationTrigger = UltraWinGrid.FilterEvaluationTrigger.Default
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
            .FilterOperatorLocation = UltraWinGrid.FilterOperatorLocation.WithOperand
            ' Only the Equals operator is offered, and it is also the default, so filters match
            ' whole values rather than substrings.
            .FilterOperatorDropDownItems = UltraWinGrid.FilterOperatorDropDownItems.Equals

            .FilterOperatorDefaultValue = UltraWinGrid.FilterOperatorDefaultValue.Equals

            .FilterRowPrompt = ""
        End With 'GridBand.Override
    End Sub

#End Region

#Region " Méthodes Ultragrid "

    Private Sub GridCotes_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridCotes.BeforeRowsDeleted
        ' Turns off the grid's own confirmation so only the message box below is shown.
        e.DisplayPromptMsg = False

        ' The count comes from e.Rows; with 3 selected rows the text reads "supprimer 3
        ' Enregistrement(s)". Button2 makes "No" the default, so pressing Enter keeps the rows.
        Select Case MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Enregistrement(s) ?." _
                                    , "Supprimer" _
                                    , MessageBoxButtons.YesNo _
                                    , MessageBoxIcon.Question _
                                    , MessageBoxDefaultButton.Button2)
            ' On Yes the deletion goes on and the form is marked dirty; rows leave the database
            ' only when UpdateDatas is run by the save button.
            Case Windows.Forms.DialogResult.Yes
                Dim Selected As Infragistics.Win.UltraWinGrid.UltraGridRow() = e.Rows

                Me.DataChanged = True

            Case Windows.Forms.DialogResult.No
                ' Cancelling keeps every selected row; the whole batch is either deleted or kept.
                e.Cancel = True

        End Select
    End Sub

    ''' <summary>
    ''' Checks a cell's new value before the grid accepts it, and setting e.Cancel keeps the old
    ''' value. Only values that IsNumeric accepts are checked; text and cleared cells pass
    ''' untouched. Because the check covers every column, numeric text typed into NoArticle or
    ''' Dimension also goes through the negative rule, so "-5" there is refused.
    ''' </summary>
    Private Sub GridCotes_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridCotes.BeforeCellUpdate
        Dim Row As UltraGridRow = e.Cell.Row

        If Not e.NewValue Is Nothing AndAlso IsNumeric(e.NewValue) Then
            Dim NewValue As Double = Convert.ToDouble(e.NewValue)

            ' Option Compare Text makes these key comparisons case-insensitive.
            If e.Cell.Column.Key = "Angle" Then
                ' The bounds are inclusive: 45 and -45 pass, 45.5 or -46 are refused.
                If NewValue > 45 Then
                    MessageBox.Show("Valeur positive trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
                If NewValue < -45 Then
                    MessageBox.Show("Valeur négative trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            Else
                ' --- Interdiction de saisir une valeur négative
                If NewValue < 0 Then
                    MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            ' The cross-column rules run only when the range check above has passed.
            If Not e.Cancel = True Then


                Select Case e.Cell.Column.Key

                    Case "H0"
                        ' The check is against this row's X1 and X3 cells; an empty cell counts
                        ' as zero.
                        ' For example, with X1 = 30 and X3 = 20, only H0 = 50 is accepted. The
                        ' comparison is exact on Double, with no tolerance.
                        If NewValue <> MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("X1").Value) + MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("X3").Value) Then
                            MessageBox.Show("Cette valeur doit être égal à <X1 + X3> !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End If

                    ' The sum is taken from the form fields m_X3 and m_H0, which come from the
                    ' last row double-clicked, not from this row's cells; only the field m_H0
                    ' changes, not the grid's H0 cell. With m_X3 = 20 and X1 typed as 30, m_H0
                    ' becomes 50.
                    Case "X1"
                        If NewValue + m_X3 <> m_H0 Then
                            m_H0 = NewValue + m_X3

                        End If

                    ' Mirror of the X1 case: with m_X1 = 30 and X3 typed as 20, m_H0 becomes 50.
                    Case "X3"
                        If NewValue + m_X1 <> m_H0 Then
                            m_H0 = NewValue + m_X1

                        End If

                End Select
            End If
        End If
    End Sub

    Private Sub GridCotes_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridCotes.AfterCellUpdate
    End Sub

    Private Sub GridCotes_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridCotes.AfterSelectChange
    End Sub

    Private Sub GridCotes_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridCotes.AfterRowUpdate
        ' Fires once a row's edits are committed, for example on leaving the row, so any edited or
        ' newly added row turns on the save button.
        Me.DataChanged = True

    End Sub

    ''' <summary>
    ''' Reads GridCotes.ActiveRow rather than the event arguments, which is why BtnSetValues can
    ''' call this with e = Nothing. The template add row and the filter row are skipped because they
    ''' hold no stored record.
    ''' </summary>
    Private Sub GridCotes_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridCotes.DoubleClickRow
        If Not GridCotes.ActiveRow Is Nothing Then
            Dim Row As UltraGridRow = GridCotes.ActiveRow
            If Not Row.IsAddRow And Not Row.IsFilterRow Then
                ' Empty cells read as 0 through ConvertDBNull, so SetValues never gets DBNull.
                Me.m_Angle = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("Angle").Value)
                Me.m_D = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("d").Value)
                Me.m_D1 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("d1").Value)
                Me.m_H0 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("H0").Value)
                Me.m_X1 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("X1").Value)
                Me.m_X2 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("X2").Value)
                Me.m_X3 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("X3").Value)
                ' SetValues runs only after all seven fields are loaded, so it sees one consistent
                ' row; selecting tab 0 then brings the user to where those values are used.
                Call SetValues()
                Me.Tab.Tabs(0).Selected = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Saves pending changes and returns True when there was nothing to save or the save worked. It
    ''' returns False (the function's default) when the change set has errors or anything throws;
    ''' the save button uses this to decide whether DataChanged stays on.
    ''' </summary>
    Private Function UpdateDatas() As Boolean
        Try
            ' --- Initialisation
            GridCotes.UpdateData()
            ' Both commits are needed: GridCotes.UpdateData pushes the cell being edited into the
            ' binding source, and EndEdit pushes the current row into the DataTable. Without them
            ' the last edit would be left out of HasChanges.
            Me.BDsAcDatas.EndEdit()

            ' --- Verification si les datas sont en mode modif ... sinon je sors
            If Me.Ds_Cotes.HasChanges Then

                ' GetChanges copies only added, changed and deleted rows, so the adapter gets just
                ' the rows to write.
                Dim DsCoteTemp As TelreNex.DsAcDatas = _
                    CType(Me.Ds_Cotes.GetChanges(), TelreNex.DsAcDatas)

                If DsCoteTemp.HasErrors Then
                    MessageBox.Show("Erreur lors de l'enregistrement des données !." _
                                        , "UpdateDatas <HasErrors> " _
                                        , MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                    ' --- Mise à jours
                    Me.daCotes.Update(DsCoteTemp)
                    ' Once the adapter has written the copy, AcceptChanges marks the original rows
                    ' Unchanged, so the next save does not send them again.
                    Me.Ds_Cotes.AcceptChanges()

                    Return True
                End If

            Else
                Return True

            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & ex.Message _
                                        , "UpdateDatas" _
                                        , MessageBoxButtons.OK _
                                        , MessageBoxIcon.Error)

        End Try

    End Function

    ''' <summary>
    ''' Builds a new connection object each time and loads the table only if DataBaseIsValid;
    ''' otherwise the grid stays unbound and no message appears. Any error during fill or binding is
    ''' shown, and the connection is closed in every case where it is valid and open.
    ''' </summary>
    Private Sub SetDatas()
        Me.CnDatas = New TelreNex.CsDatasOleDbConnection(True)

        Try

            ' --- Vérifier la Connection
            If Me.CnDatas.DataBaseIsValid Then
                ' Fill loads every row of mCsl_Cotes; the 'TE' filter below only narrows what the
                ' grid shows, not what is loaded or saved.
                Me.daCotes.Fill(Me.Ds_Cotes.mCsl_Cotes)
                ' DataMember and DataSource are set before the filter and before the grid binds,
                ' so the grid gets the filtered list on its first bind.
                Me.BDsAcDatas.DataMember = "mCsl_Cotes"
                Me.BDsAcDatas.DataSource = Me.Ds_Cotes
                Me.BDsAcDatas.Filter = "Catégorie ='TE'"
                ' The grid's DataMember is cleared because the binding source is itself the list
                ' to show.
                Me.GridCotes.DataMember = ""
                Me.GridCotes.DataSource = Me.BDsAcDatas
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur de datas" & vbCrLf & vbCrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            If Me.CnDatas.DataBaseIsValid AndAlso Me.CnDatas.Connection.State = ConnectionState.Open Then
                Me.CnDatas.Connection.Close()

            End If
        End Try

    End Sub

#End Region

#Region " Barre de Navigation "
    ''' <summary>
    ''' Dirty flag of the form; its setter keeps the navigator's save button enabled exactly when
    ''' there are unsaved changes, and only writes Enabled when the state really differs.
    ''' </summary>
    Public Property DataChanged() As Boolean
        Get
            Return Me.m_DataChanged
        End Get
        Set(ByVal Value As Boolean)
            Me.m_DataChanged = Value
            If Not Me.BindingNavigatorSaveItem.Enabled = Me.m_DataChanged Then
                Me.BindingNavigatorSaveItem.Enabled = Me.m_DataChanged
            End If
        End Set
    End Property
    ''' <summary>
    ''' Marks the form dirty when a bound control has pushed a value into the data source and its
    ''' binding context is not read-only. Any binding that ends in a state other than Success shows
    ''' its error text, whatever the context.
    ''' </summary>
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BDsAcDatas.BindingComplete

        ' --- Check the Binding completion.
        ' This method shows how to do specific error diagnostics when
        ' binding completes and an error is detected.

        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate AndAlso _
            (e.BindingCompleteState = BindingCompleteState.Success And Not e.Binding.Control.BindingContext.IsReadOnly) Then
            Me.DataChanged = True
        End If
        If e.BindingCompleteState <> BindingCompleteState.Success Then
            MessageBox.Show("partNumberBinding: " + e.ErrorText)
        End If
    End Sub

    ''' <summary>
    ''' Handles the navigator buttons by name, and Option Compare Text makes those name tests
    ''' case-insensitive.
    ''' </summary>
    Private Sub NavigatorTexte_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles BindingNavigator.ItemClicked
        Select Case e.ClickedItem.Name

            Case "BindingNavigatorDeleteItem"
                ' Detaching the navigator's built-in delete item stops it from deleting the
                ' binding source's current item as well; the grid removes its selected rows
                ' instead, through the BeforeRowsDeleted confirmation.
                Me.BindingNavigator.DeleteItem = Nothing
                Me.BDsAcDatas.EndEdit()
                Me.GridCotes.DeleteSelectedRows()

            Case "BindingNavigatorAddNewItem"
                ' Same reason as delete: the navigator's own add is detached, and the row is added
                ' through band 0 so the column defaults set at band setup apply.
                Me.BindingNavigator.AddNewItem = Nothing
                Me.BDsAcDatas.EndEdit()
                Me.GridCotes.DisplayLayout.Bands(0).AddNew()

            Case "BindingNavigatorSaveItem"
                ' The flag follows the save result: off after a successful save, on after a failed
                ' one so the user can retry.
                If UpdateDatas() Then
                    Me.DataChanged = False
                Else
                    Me.DataChanged = True
                End If
                ' Re-applies the band's column sorting, since saved or newly added rows may now be
                ' out of order.
                Me.GridCotes.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)

            ' Uses the active row's Materiel and Type, as the text shown in the cells, as defaults
            ' for rows added afterwards. The template and filter rows are ignored.
            Case "BtnDefValues"
                If Not GridCotes.ActiveRow Is Nothing Then
                    Dim Row As UltraGridRow = GridCotes.ActiveRow
                    If Not Row.IsAddRow And Not Row.IsFilterRow Then
                        Me.m_DefMateriel = Row.Cells("Materiel").Text
                        Me.m_DefType = Row.Cells("Type").Text
                        Me.GridCotes.DisplayLayout.Bands(0).Columns("Materiel").DefaultCellValue = Me.m_DefMateriel
                        Me.GridCotes.DisplayLayout.Bands(0).Columns("Type").DefaultCellValue = Me.m_DefType
                    End If
                End If


            Case "BtnSetValues"
                ' The same steps as a row double-click.
                GridCotes_DoubleClickRow(GridCotes, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Undoes only the binding source's pending edit on its current item; rows already ended with
    ''' EndEdit keep their changes.
    ''' </summary>
    Private Sub CancelEdit()
        Me.BDsAcDatas.CancelEdit()
    End Sub

#End Region

End Class
