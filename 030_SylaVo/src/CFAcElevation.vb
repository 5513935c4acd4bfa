' Loads elevation rows into an editable grid and writes the user's edits back through a table
' adapter. When the form is first shown, SetDatas fills TblElevation and binds it to
' GridElevation, and binding triggers the column and row layout set in InitializeLayout. Edits,
' template-row additions and deletions change TblElevation in memory; only UpdateDatas, run from
' Ok or Appliquer, sends them to the database. A right-click stores the clicked row in
' m_RowContext, and the context menu's Opening handler reads it to decide whether to offer
' Supprimer. Option Compare Text makes every string comparison here case-insensitive, including
' the Select Case on control names and the blank-text check.
Option Compare Text

Imports TelreNex.DsAcDatasTableAdapters
Imports TelreNex
Imports TelreNex.DsAcDatas
Imports System.Data.OleDb
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Public Class CFAcElevation

#Region " Page Globals "
    ''' <summary>
    ''' Context fields for the grid element under the last right-click; only m_RowContext is ever
    ''' assigned (in Grid_MouseDown), the rest are only cleared by NullifyAllContextObjects.
    ''' </summary>
    Private m_CellContext As Infragistics.Win.UltraWinGrid.UltraGridCell
    Private m_RowContext As Infragistics.Win.UltraWinGrid.UltraGridRow
    Private m_ColumnContext As Infragistics.Win.UltraWinGrid.UltraGridColumn
    Private m_BandContext As Infragistics.Win.UltraWinGrid.UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader
#Region " Data Globals "
    ''' <summary>
    ''' A new connection object is created on every SetDatas call; it gates the fill through
    ''' DataBaseIsValid and is closed in that method's Finally block.
    ''' </summary>
    Private CnDatas As CsDatasOleDbConnection
    ''' <summary>
    ''' The adapter fills and updates this one table instance, which is also the grid's DataSource,
    ''' so grid edits land directly in the rows the adapter later saves.
    ''' </summary>
    Private DaElevation As New Prp_ElevationTableAdapter
    Private TblElevation As New Prp_ElevationDataTable
#End Region
#End Region

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Processes pending window messages so the form can finish painting before SetDatas blocks
        ' on the database.
        Application.DoEvents()
        SetDatas()
    End Sub

    ''' <summary>
    ''' BtnOk and BtnAnnuler carry a DialogResult, so the form closes once this handler returns,
    ''' unless a failed save on BtnOk resets it to None;
    ''' BtnAppliquer has none and leaves the dialog open after saving.
    ''' </summary>
    Private Sub BtnEvents(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click
        Dim Btn As Infragistics.Win.Misc.UltraButton = sender
        Select Case Btn.Name
            Case "BtnAnnuler"
            Case "BtnOk"
                ' UpdateDatas has already shown the error, so resetting DialogResult keeps the
                ' dialog open and the unsaved edits stay in the grid.
                If Not UpdateDatas() Then
                    Me.DialogResult = DialogResult.None
                End If
            Case "BtnAppliquer"
                ' The result is ignored because the dialog stays open whether or not the save
                ' worked.
                UpdateDatas()
        End Select
    End Sub

    ''' <summary>
    ''' Runs when SetDatas assigns the DataSource, and relies on the bound table exposing columns
    ''' keyed DisplayTexte and DataValue.
    ''' </summary>
    Private Sub GridElevation_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles GridElevation.InitializeLayout
        'Définir le Layout avec les colonnes de la grille

        ' Récupération du 1er Band
        Dim Band_0 As UltraGridBand = e.Layout.Bands(0)

        ' Propriétés du Band principal
        Band_0.HeaderVisible = False

        ' Définitions du Band principal
        With Band_0.Header
            .Caption = "Liste élevations"
            .Appearance.BackColor = Color.FromArgb(255, 128, 255)
            .Appearance.BackColor2 = Color.FromArgb(255, 192, 255)
        End With

        'Définition de la colonne DisplayTexte
        Dim Col As UltraGridColumn = Band_0.Columns("DisplayTexte")
        Col.Hidden = False
        Col.Header.Caption = "Texte"
        Col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Col.CellClickAction = CellClickAction.EditAndSelectText
        Col.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Col.Width = 175
        ' Nulls are refused and new rows start with an empty string; BeforeCellUpdate then rejects
        ' any blank text the user tries to commit.
        Col.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Col.DefaultCellValue = ""
        Col.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.None
        Col = Band_0.Columns("DataValue")
        Col.Hidden = False
        Col.Header.Caption = "Valeur"
        Col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        Col.CellClickAction = CellClickAction.EditAndSelectText
        Col.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Col.Width = 100
        Col.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        ' A value the column's data type cannot accept is reverted and focus stays in the cell;
        ' the grid's Error event also fires for it.
        Col.InvalidValueBehavior = Infragistics.Win.UltraWinGrid.InvalidValueBehavior.RevertValueAndRetainFocus
        Col.SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Default
        ' New rows start at "0", so the value column already holds something when a row is added
        ' from the template.
        Col.DefaultCellValue = "0"

        'Définir Ajuste automatique de l'affichage des colonnes
        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns

        'Définir le mode apparence du Grid
        With Band_0.Override
            .AllowDelete = Infragistics.Win.DefaultableBoolean.Default
            ' Typing in the template row at the bottom creates a new row in TblElevation.
            .AllowAddNew = AllowAddNew.TemplateOnBottom
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
            .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement
            .TemplateAddRowPrompt = "Click ici Nouveau"
            With .TemplateAddRowPromptAppearance
                .ForeColor = Color.Maroon
                .FontData.Bold = Infragistics.Win.DefaultableBoolean.[True]
            End With
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(&HF5, &HFA, &HFF)
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            .SpecialRowSeparator = SpecialRowSeparator.TemplateAddRow
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
        End With
    End Sub

    Private Sub GridElevation_BeforeCellUpdate(ByVal sender As Object, ByVal e As BeforeCellUpdateEventArgs) Handles GridElevation.BeforeCellUpdate
        Dim Cell As UltraGridCell = e.Cell
        ' Applies to every column: text that is empty or only whitespace, such as "   ", cancels
        ' the update so the cell keeps its previous value.
        If Cell.Text.Trim = "" Then
            e.Cancel = True
        End If
    End Sub

    Private Sub GridElevation_BeforeRowsDeleted(ByVal sender As Object, ByVal e As BeforeRowsDeletedEventArgs) Handles GridElevation.BeforeRowsDeleted
        ' The grid's built-in prompt is turned off so this one is the only confirmation; No is the
        ' default button. Selecting 3 rows shows "supprimer 3 Valeur(s)".
        e.DisplayPromptMsg = False
        Dim dResult As DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer " + e.Rows.Length.ToString + " Valeur(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dResult = DialogResult.Yes Then
            Dim Rows As UltraGridRow() = e.Rows
        End If
        ' Cancelling keeps the rows; on Yes the grid removes them from TblElevation, and the
        ' database sees the deletion only at the next UpdateDatas.
        If dResult = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

    Private Sub GridElevation_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles GridElevation.Error
        ' Data errors are logged in detail to the console, then cancelled so the grid's own
        ' message gives way to the custom one shown below.
        If e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Data _
            Then
            Console.WriteLine("Data Error: Error text = " + e.DataErrorInfo.ErrorText)

            If Not e.DataErrorInfo.Exception Is Nothing _
                Then
                Console.WriteLine("Data Error: Exception type = " + e.DataErrorInfo.Exception.GetType().Name)
            Else
                Console.WriteLine("Data Error: No Exception.")
            End If

            If Not e.DataErrorInfo.Cell Is Nothing _
                Then
                Console.WriteLine("DataError: Cell's column key = " + e.DataErrorInfo.Cell.Column.Key)
            Else
                Console.WriteLine("DataError: No cell.")
            End If

            If Not e.DataErrorInfo.Row Is Nothing _
                Then
                Console.WriteLine("DataError: Index of the row involved = " _
                    + CStr(e.DataErrorInfo.Row.Index))
            Else
                Console.WriteLine("DataError: No row.")
            End If

            ' Write without a newline so the source text below finishes the same console line.
            Console.Write("DataError: Source of the error is ")

            Select Case e.DataErrorInfo.Source
                Case DataErrorSource.CellUpdate
                    If e.DataErrorInfo.InvalidValue Is Nothing _
                        Then
                        Console.WriteLine("Cell updating.")
                    Else
                        Console.WriteLine("Cell updating with invalid value of " + _
                            e.DataErrorInfo.InvalidValue.ToString())
                    End If
                Case DataErrorSource.RowAdd
                    Console.WriteLine("Row adding.")
                Case DataErrorSource.RowDelete
                    Console.WriteLine("Row deleting.")
                Case DataErrorSource.RowUpdate
                    Console.WriteLine("Row updating.")
                Case DataErrorSource.Unknown
                    Console.WriteLine("Unknown.")
            End Select

            e.Cancel = True
            MessageBox.Show(Me, "Entrez une valeur Valide !." + vbCrLf + vbCrLf + "Détail : " + e.ErrorText, "Data Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        ElseIf e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Mask Then
            Console.WriteLine("Mask Error: Invalid text = " + e.MaskErrorInfo.InvalidText)
            Console.WriteLine("Mask Error: Character position = " + CStr(e.MaskErrorInfo.StartPos))
            ' Mask errors are only logged and silenced, not cancelled.
            e.MaskErrorInfo.CancelBeep = True
        Else
            ' Any other error type is cancelled and logged without showing a message.
            e.Cancel = True
            Console.WriteLine("Unknown error occured with the error message of: " + e.ErrorText)
        End If
    End Sub

    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridElevation.MouseDown
        Dim Grid As UltraGrid = CType(sender, UltraGrid)
        ' Only right-clicks refresh the context; left clicks leave m_RowContext as it was.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Clearing first means a right-click on a header or on empty space leaves m_RowContext
            ' as Nothing, which makes the Opening handler cancel the menu.
            Me.NullifyAllContextObjects()
            Dim leftPt As New Point(e.X, e.Y)
            Dim UIElement As Infragistics.Win.UIElement = Grid.DisplayLayout.UIElement.ElementFromPoint(leftPt)
            If Not (UIElement Is Nothing) Then
                ' GetContext searches upward from the element under the pointer, so a click
                ' anywhere inside a row's cells resolves to that row.
                Dim Row As UltraGridRow = CType(UIElement.GetContext(GetType(UltraGridRow)), UltraGridRow)
                If Not (Row Is Nothing) Then
                    Me.m_RowContext = Row
                End If
            End If
        End If
    End Sub

    Private Sub NullifyAllContextObjects()
        Me.m_BandContext = Nothing
        Me.m_CellContext = Nothing
        Me.m_ColumnContext = Nothing
        Me.m_ColumnHeaderContext = Nothing
        Me.m_RowContext = Nothing
    End Sub

    Private Sub ContextMenuStrip_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCtxMenuStrip.Opening
        Dim CtxMenuStrip As ContextMenuStrip = CType(sender, ContextMenuStrip)
        If TypeOf CtxMenuStrip.SourceControl Is UltraGrid Then
            Dim Grid As UltraGrid = CType(CtxMenuStrip.SourceControl, UltraGrid)
            'Controle Grid
            If Me.m_RowContext Is Nothing Or Grid.Rows.Count = 0 Or Grid.Selected.Rows.Count = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            'Controle template AddRow
            If Me.m_RowContext.IsTemplateAddRow Or Me.m_RowContext.IsAddRow Then
                e.Cancel = True
                Exit Sub
            End If
            Dim CollRowSel As SelectedRowsCollection = Grid.Selected.Rows
            Me.InitCtxGridElevation(CtxMenuStrip, CollRowSel)
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub InitCtxGridElevation(ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As SelectedRowsCollection)
        ' The Delete item is looked up by the key CtxDel, and only when the menu itself is named
        ' ContextMenuStrip.
        If CtxMenu.Name = "ContextMenuStrip" Then
            With CtxMenu.Items("CtxDel")
                .Text = "Supprimer"
                .Visible = True
                .Enabled = True
            End With
        End If
    End Sub

    Private Sub InitCtxGridCalibre(ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As SelectedRowsCollection)
        If CtxMenu.Name = "ContextMenuStrip" Then
            With CtxMenu.Items("CtxDel")
                .Text = "Supprimer"
                .Visible = True
                .Enabled = True
            End With
        End If
    End Sub

    Private Sub ContextMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxDel.Click
        Dim CtxDel As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' The cast to UltraGrid holds because the Opening handler cancels the menu for any source
        ' control that is not a grid.
        Dim Grid As UltraGrid = CType(CType(CtxDel.Owner, ContextMenuStrip).SourceControl, UltraGrid)
        Select Case CtxDel.Name
            Case "CtxDel"
                If Grid.Rows.Count > 0 AndAlso Grid.Selected.Rows.Count > 0 Then
                    ' DeleteSelectedRows raises BeforeRowsDeleted, so the confirmation prompt
                    ' still applies to menu deletions.
                    Grid.DeleteSelectedRows()
                End If
        End Select
    End Sub

    Private Function UpdateDatas() As Boolean
        Try
            ' Commits any cell still in edit mode, and the row being added, into TblElevation;
            ' without this, the last value typed would not be saved.
            GridElevation.UpdateData()
            ' Sends the table's inserted, modified and deleted rows through the adapter;
            ' AcceptChanges then marks every row unchanged so a later Appliquer sends only newer
            ' edits.
            Me.DaElevation.Update(Me.TblElevation)
            Me.TblElevation.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des données !." + vbCrLf + ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub SetDatas()
        Try
            Me.CnDatas = New CsDatasOleDbConnection(True)
            If Me.CnDatas.DataBaseIsValid Then
                DaElevation.Fill(TblElevation)

                ' DataMember is cleared so the grid binds to the table itself; assigning
                ' DataSource is what triggers InitializeLayout.
                GridElevation.DataMember = ""
                GridElevation.DataSource = TblElevation
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur de datas" + vbCrLf + vbCrLf + ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The IsNot Nothing test covers the case where the connection constructor itself
            ' threw, leaving CnDatas unset.
            If Me.CnDatas IsNot Nothing AndAlso Me.CnDatas.DataBaseIsValid Then
                If Me.CnDatas.Connection.State = ConnectionState.Open Then Me.CnDatas.Connection.Close()
            End If
        End Try
    End Sub

End Class
