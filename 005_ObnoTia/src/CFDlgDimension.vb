' Dialog that edits the dimension rows (Tarif, EDV, Saisie, Dimension) of a single price list in
' an Infragistics grid. The caller sets Tarif first, then assigns DataSet_Datas, which merges the
' caller's tables into the form's own Ds_Catalogue and filters the binding source BdsDimension to
' that Tarif. Grid events check that a new or edited EDV is unique within the Tarif through
' ExistDimension, and ask for confirmation before rows are deleted. OK commits pending edits
' before closing, and the caller reads the result back through DataSet_Datas. Option Compare Text
' makes the string comparisons in the Select Case blocks case-insensitive.
Option Compare Text

Imports System.IO
Imports System.ComponentModel

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraMessageBox
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinTabControl

Imports MelviBex.ComFunctions
Imports TelreNex
Imports CalriBexInfragisticsShared

Public Class CFDlgDimension

#Region " Attributs du Formulaire "
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
#End Region

#Region " Properties du Formulaire "

    ''' <summary>
    ''' The current price list code. It is used as the binding filter, in the window title, as the
    ''' default Tarif of new rows and as the first key part in duplicate checks, so it must be set
    ''' before DataSet_Datas is assigned.
    ''' </summary>
    Private m_Tarif As String

    ''' <summary>
    ''' The getter returns the form's internal Ds_Catalogue, not the object that was assigned. The
    ''' setter merges the given tables into it through LoadDatas.
    ''' </summary>
    Public Property DataSet_Datas() As DsCatalogue
        Get
            Return Me.Ds_Catalogue
        End Get
        Set(ByVal Value As DsCatalogue)
            Me.LoadDatas(Value)
        End Set
    End Property
    Public Property Tarif() As String
        Get
            Return m_Tarif
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property
#End Region
#Region " Fonctions du Formulaire "
    Private Sub SetRegValues()

    End Sub
    Private Sub GetRegValues()

    End Sub
#End Region
#Region " Form Events "
    ''' <summary>
    ''' Switches the grid's built-in texts to French and shows the Tarif in the caption. Any
    ''' exception is reported in a message box and the form still opens.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            Call CsGridRessources.SetResourceFrench()
            Me.Text = " Gestion des Dimensions dans le Tarif > " + m_Tarif

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'ouverture de Gestion des Dimensions" & vbCrLf & ex.Message, "Form_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.SetRegValues()
    End Sub
    ''' <summary>
    ''' OK and Cancel share this handler and are told apart by the control name. Because of Option
    ''' Compare Text, "BtnOK" also matches a button named "BtnOk".
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click
        Dim m_Button As String = DirectCast(sender, UltraButton).Name
        Select Case m_Button
            Case "BtnOK"
                ' UpdateData pushes the active cell or row edit to the data source, and EndEdit
                ' then commits the binding source's current item, so the last typed value reaches
                ' Ds_Catalogue before the form closes.
                GridDimension.UpdateData()
                Me.BdsDimension.EndEdit()
                Me.SetRegValues()
                Me.Close()
            Case "BtnAnnuler"
                Me.Close()
        End Select

    End Sub

#End Region
#Region " Gestion du Grid des Dimensions "

    ''' <summary>
    ''' Reapplies the band's sort after a row is committed so the edited row moves to its sorted
    ''' place, then makes the row at the updated row's index the active one.
    ''' </summary>
    Private Sub GridDimension_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridDimension.AfterRowUpdate

        Me.GridDimension.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)
        Me.GridDimension.Rows(e.Row.Index).Activate()

    End Sub
    ''' <summary>
    ''' Handles grid errors by kind. For data errors it writes the error details to the console,
    ''' cancels the change and shows a message, so the cell keeps focus for correction. For mask
    ''' errors it only logs and silences the beep. Any other error is cancelled and logged.
    ''' </summary>
    Private Sub GridDimension_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles GridDimension.Error

        If (e.ErrorType = ErrorType.Data) Then

            ' Data Error
            System.Console.WriteLine("Data Error: Error text = " + e.DataErrorInfo.ErrorText)

            If (e.DataErrorInfo.Exception IsNot Nothing) Then

                System.Console.WriteLine("Data Error: Exception type = " + e.DataErrorInfo.Exception.GetType.Name)

            Else

                System.Console.WriteLine("Data Error: No Exception.")

            End If

            If (e.DataErrorInfo.Cell IsNot Nothing) Then

                System.Console.WriteLine("DataError: Cell's column key = " + e.DataErrorInfo.Cell.Column.Key)

            Else

                System.Console.WriteLine("DataError: No cell.")

            End If

            If (e.DataErrorInfo.Row IsNot Nothing) Then

                System.Console.WriteLine("DataError: Index of the row involved = " & e.DataErrorInfo.Row.Index)

            Else

                System.Console.WriteLine("DataError: No row.")

            End If

            Debug.Write("DataError: Source of the error is ")

            Select Case e.DataErrorInfo.Source

                Case DataErrorSource.CellUpdating
                    If (e.DataErrorInfo.InvalidValue Is Nothing) Then

                        System.Console.WriteLine("Cell updating.")

                    Else

                        System.Console.WriteLine("Cell updating with invalid value of " + e.DataErrorInfo.InvalidValue.ToString())

                    End If

                    Exit Select

                Case DataErrorSource.RowAdding

                    System.Console.WriteLine("Row adding.")
                    Exit Select

                Case DataErrorSource.RowDeleting

                    System.Console.WriteLine("Row deleting.")
                    Exit Select

                Case DataErrorSource.RowUpdating

                    System.Console.WriteLine("Row updating.")
                    Exit Select

                Case DataErrorSource.Unknown

                    System.Console.WriteLine("Unknown.")
                    Exit Select

            End Select

            ' Cancel the update and show a custom message
            e.Cancel = True
            MessageBox.Show(Me, "Entrez une valeur valide pour cette cellule !." + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "Détail Erreur Data : " + e.ErrorText, "Entrée non valide", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf (e.ErrorType = ErrorType.Mask) Then

            ' Mask Error
            System.Console.WriteLine("Mask Error: Invalid text = " + e.MaskErrorInfo.InvalidText)

            System.Console.WriteLine("Mask Error: Character position = " & e.MaskErrorInfo.StartPos)

            e.MaskErrorInfo.CancelBeep = True

        Else

            ' Other Errors.
            e.Cancel = True

            System.Console.WriteLine("Unknown error occured with the error message of: " + e.ErrorText)

        End If

    End Sub
    ''' <summary>
    ''' Column and band setup is done in GridDimensionInitBand_0. The scroll and autofit settings
    ''' are applied afterwards, and a failure shows a message box instead of stopping the form.
    ''' </summary>
    Private Sub GridDimension_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridDimension.InitializeLayout
        Try
            Call GridDimensionInitBand_0(e.Layout.Bands(0))
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Configures the four bound columns and the band override. The column keys must match the
    ''' Article_Dimension column names, or the lookup by key fails.
    ''' </summary>
    Private Sub GridDimensionInitBand_0(ByVal GridBand As UltraGridBand)
        Dim ColGrid As UltraGridColumn
        Dim ColLayout As UltraGridOverride

        Me.GridDimension.UseOsThemes = DefaultableBoolean.False
        Me.GridDimension.Text = "Liste des Dimensions"

        ' Tarif is hidden and disabled. Its default value is m_Tarif, so a row added through the
        ' template row gets the current price list and still matches the BdsDimension filter after
        ' it is committed.
        ColGrid = GridBand.Columns("Tarif")
        With ColGrid
            .Header.Caption = "Tarif"
            .CellActivation = Activation.Disabled
            .CellClickAction = CellClickAction.CellSelect
            .CellMultiLine = DefaultableBoolean.False
            .Style = ColumnStyle.Default
            .Hidden = True
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = m_Tarif
        End With

        ColGrid = GridBand.Columns("EDV")
        With ColGrid
            .Header.Caption = "EDV"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .Style = ColumnStyle.Default
            .Hidden = False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            ' EDV, the per-Tarif number, starts at 0 on a new row. The duplicate checks in
            ' BeforeCellUpdate and BeforeRowUpdate compare it against the existing (Tarif, EDV)
            ' keys.
            .DefaultCellValue = 0
        End With

        ColGrid = GridBand.Columns("Saisie")
        With ColGrid
            .Header.Caption = "Saisie"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .Style = ColumnStyle.Default
            .Hidden = False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With

        ColGrid = GridBand.Columns("Dimension")
        With ColGrid
            .Header.Caption = "Dimension"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .Style = ColumnStyle.Default
            .Hidden = False
            ' Dimension is the only column with row filtering enabled. The filter row defined
            ' below therefore only offers an operand for it.
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
            .DefaultCellValue = ""
        End With

        ColLayout = GridBand.Override
        With ColLayout

            .AllowDelete = DefaultableBoolean.True
            ' New rows are entered in a template row at the bottom of the band. The add-row
            ' appearances below style that row before and during entry.
            .AllowAddNew = AllowAddNew.TemplateOnBottom
            .AllowColMoving = AllowColMoving.WithinBand
            .AllowColSizing = AllowColSizing.Free
            .AllowColSwapping = AllowColSwapping.WithinBand

            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsVista
            .RowSizing = RowSizing.AutoFree

            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement

            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True

            .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText

            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue

            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1

            .SpecialRowSeparator = SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

            .SelectedRowAppearance.BackColor = Color.Silver

            .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)
            .RowAlternateAppearance.ForeColor = Color.Black

            ' The filter row uses Contains by default and re-evaluates on every change of the
            ' filter cell. For example, typing "40" keeps every row whose Dimension contains "40".
            .FilterUIType = FilterUIType.FilterRow
            .FilterOperandStyle = FilterOperandStyle.EditorWithFilterOperators
            .FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange

            .FilterOperatorLocation = FilterOperatorLocation.Inline
            .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Contains

            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = Color.LightYellow

        End With
    End Sub
#Region " Gestion ligne du Grille  "
    ''' <summary>
    ''' Replaces the grid's built-in deletion prompt with a Yes/No box whose default button is No.
    ''' With 3 rows selected it asks about "3 Dimension(s)", and answering No cancels the whole
    ''' deletion.
    ''' </summary>
    Private Sub GridDimension_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridDimension.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        Dim iResp As DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Dimension(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If DialogResult.No = iResp Then
            e.Cancel = True
        End If
    End Sub
    Private Sub GridDimension_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDimension.AfterRowsDeleted
    End Sub

    ''' <summary>
    ''' Rejects an EDV edit when the new value is DBNull, or when ExistDimension finds the pair
    ''' (m_Tarif, new EDV) already in Article_Dimension. For example, if (m_Tarif, 5) exists, typing
    ''' 5 shows the message and the cell keeps its old value.
    ''' </summary>
    Private Sub GridDimension_BeforeCellUpdate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridDimension.BeforeCellUpdate
        Dim EDV As Short
        Dim ColName As String
        ColName = e.Cell.Column.Key
        Select Case ColName
            Case "EDV"
                If e.NewValue Is System.DBNull.Value Then
                    e.Cancel = True
                Else
                    ' The new value is converted implicitly to Short, the type of the EDV key part
                    ' passed to ExistDimension.
                    EDV = e.NewValue
                    If ExistDimension(m_Tarif, EDV) Then
                        MessageBox.Show("Ce No EDV existe déjà !." & vbCrLf & "Choisissez-en un autre.", "Nouvelle dimension", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
                End If
        End Select
    End Sub
    Private Sub GridDimension_BeforeRowUpdate(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableRowEventArgs) Handles GridDimension.BeforeRowUpdate
        Dim ColName As String
        Dim EDV As Short
        'Doublon (Sinon provoque un plantage lorsque la Cellule prend le Focus)
        ColName = "EDV"
        ' For a new row, the check runs again when the row is committed, using the cell value
        ' converted to Short, together with m_Tarif as the price list.
        If ColName = "EDV" AndAlso e.Row.IsAddRow Then
            ' The cell value is converted to Short before the lookup, as in BeforeCellUpdate. A
            ' cancelled commit leaves the add row open for correction.
            EDV = e.Row.Cells(ColName).Value
            If ExistDimension(m_Tarif, EDV) Then
                MessageBox.Show("Ce No EDV existe déjà !." & vbCrLf & "Choisissez-en un autre.", "Nouvelle dimension", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Before the context menu shows, its items are refreshed from the grid's current row
    ''' selection.
    ''' </summary>
    Private Sub CtxMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CtxMenuStrip.Opening
        Dim m_CtxMenu As ContextMenuStrip = DirectCast(sender, ContextMenuStrip)
        Dim m_Grid As UltraGrid
        Dim m_CollRowSel As SelectedRowsCollection
        m_Grid = Me.GridDimension
        m_CollRowSel = m_Grid.Selected.Rows
        Select Case m_Grid.Name
            Case "GridDimension"
                InitCtxGridCommun(m_CtxMenu, m_CollRowSel)
        End Select
    End Sub
    ''' <summary>
    ''' Actualise is always visible and enabled. Supprimer is visible but enabled only when at least
    ''' one row is selected, so the delete command below cannot run on an empty selection.
    ''' </summary>
    Private Sub InitCtxGridCommun(ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As SelectedRowsCollection)
        Dim m_CtxMenuStrip As ToolStripItem
        Select Case CtxMenu.Name
            Case "CtxMenuStrip"
                'Actualiser
                m_CtxMenuStrip = CtxMenu.Items("CtxActualise")
                m_CtxMenuStrip.Text = "Actualise"
                m_CtxMenuStrip.Visible = True
                m_CtxMenuStrip.Enabled = True
                'Supprimer (Lignes)
                m_CtxMenuStrip = CtxMenu.Items("CtxSupprimer")
                m_CtxMenuStrip.Text = "Supprimer"
                m_CtxMenuStrip.Visible = True
                If CollRowSel.Count = 0 Then
                    m_CtxMenuStrip.Enabled = False
                Else
                    m_CtxMenuStrip.Enabled = True
                End If

                m_CtxMenuStrip = Nothing

        End Select
    End Sub
    ''' <summary>
    ''' Both menu items share this handler and are dispatched by item name.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxActualise.Click, CtxSupprimer.Click
        Dim m_CtxItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim m_CtxMenu As ContextMenuStrip = DirectCast(m_CtxItem.Owner, ContextMenuStrip)
        Dim m_Grid As UltraGrid
        Dim m_CollRowSel As SelectedRowsCollection
        m_Grid = Me.GridDimension
        m_CollRowSel = m_Grid.Selected.Rows
        Select Case m_CtxItem.Name

            Case "CtxActualise"


            Case "CtxSupprimer"

                If m_CollRowSel.Count > 0 Then
                    ' DeleteSelectedRows goes through the grid's delete path, so the confirmation
                    ' in BeforeRowsDeleted still applies and can cancel it.
                    m_Grid.DeleteSelectedRows()
                End If

        End Select
    End Sub
#End Region
#Region " Fonctions "
    ''' <summary>
    ''' Sets the filter before merging, so only rows whose Tarif equals m_Tarif become visible.
    ''' Quotes in m_Tarif are doubled to keep the filter expression valid: "A'B" becomes
    ''' Tarif='A''B'. It returns True on success. On an exception it shows a message and returns
    ''' False, leaving any tables already merged in place.
    ''' </summary>
    Private Function LoadDatas(ByVal DataSet As TelreNex.DsCatalogue) As Boolean
        Try
            Me.BdsDimension.Filter = "Tarif='" & Replace(m_Tarif, "'", "''") & "'"
            ' Merge copies the caller's rows into the form's own dataset, so grid edits change
            ' Ds_Catalogue rather than the assigned dataset.
            Me.Ds_Catalogue.Article_Tarifs.Merge(DataSet.Article_Tarifs)
            Me.Ds_Catalogue.Article_Dimension.Merge(DataSet.Article_Dimension)

            Me.Text = " Gestion des Dimensions dans le Tarif > " + m_Tarif
            LoadDatas = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Looks up the row with primary key (Tarif, EDV) in Article_Dimension. The result stays False
    ''' when the table is Nothing, when it has no rows, or when the lookup throws. For example, with
    ''' rows ("T1", 1) and ("T1", 2), calling it with ("T1", 2) returns True and calling it with
    ''' ("T2", 2) returns False.
    ''' </summary>
    Private Function ExistDimension(ByVal Tarif As String, ByVal EDV As Short) As Boolean
        Dim ColDimKey(1) As Object
        Try
            If Not Ds_Catalogue.Article_Dimension Is Nothing Then
                If Ds_Catalogue.Article_Dimension.Rows.Count > 0 Then
                    ColDimKey(0) = Tarif : ColDimKey(1) = EDV
                    ' Rows.Contains with a two-element array needs the table's primary key to be
                    ' these two columns, in this order.
                    ExistDimension = Me.Ds_Catalogue.Article_Dimension.Rows.Contains(ColDimKey)
                End If
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Builds an Article_Dimension row from the four values and adds it to the form's table.
    ''' Nothing is added when the table is Nothing, and exceptions from the add are swallowed.
    ''' </summary>
    Private Function CreateDimension(ByVal Tarif As String, ByVal EDV As Short _
                                    , ByVal Saisie As String, ByVal Dimension As String) As Boolean
        Dim RowDim As DsCatalogue.Article_DimensionRow
        Try
            If Not Ds_Catalogue.Article_Dimension Is Nothing Then
                RowDim = Me.Ds_Catalogue.Article_Dimension.NewRow()
                RowDim.Tarif = Tarif
                RowDim.EDV = EDV
                RowDim.Saisie = Saisie
                RowDim.Dimension = Dimension
                Me.Ds_Catalogue.Article_Dimension.Rows.Add(RowDim)
            End If
        Catch ex As Exception

        End Try
    End Function
#End Region

End Class
