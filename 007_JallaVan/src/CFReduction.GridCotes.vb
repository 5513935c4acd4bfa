' Maintains the reduction rows of a dimensions table in an Infragistics grid bound through a
' BindingSource to a dataset filled from an OLE DB database. SetDatas fills and binds the table
' filtered to the REDUCTION category, and GridCotesInitBand_0 lays out captions, visibility and
' per-column defaults for new rows. BeforeCellUpdate refuses negative numbers and an H0 below h +
' h1. Cell commits, row updates, confirmed deletions and bound-control pushes set DataChanged,
' which enables Save; Save runs UpdateDatas to send only the changed rows through the adapter.
' Double-clicking a row, or BtnSetValues, copies its dimensions into form fields, calls SetValues
' and shows the first tab, and Option Compare Text makes every = and Select Case key test here
' ignore case.
Option Compare Text

Partial Public Class CFReduction
    Inherits System.Windows.Forms.Form

#Region "Declarations Membres "

    ''' <summary>
    ''' Default for the hidden Catégorie column of new rows. SetDatas filters the BindingSource on
    ''' the same word as a separate literal, so the two must stay equal or rows added in the grid
    ''' would no longer pass the filter.
    ''' </summary>
    Private Const TE_CATEGORIE As String = "REDUCTION"

#End Region

#Region "Init Grid"
  ''' <summary>
  ''' Configures band 0 of GridCotes column by column: visibility, caption, edit and click
  ''' behaviour, width and the DefaultCellValue given to each new row. Columns are looked up by key,
  ''' so the keys must match the column names of the bound table.
  ''' </summary>
  Private Sub GridCotesInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
    With GridBand
      ' The band header is hidden, so the caption and gradient colours below only show if
      ' HeaderVisible is switched on.
      .HeaderVisible = False
      With .Header
        .Caption = "Cotes Réduction"
        .Appearance.BackColor = System.Drawing.Color.FromArgb(255, 128, 255)
        .Appearance.BackColor2 = System.Drawing.Color.FromArgb(255, 192, 255)
      End With

      ' Hidden column whose new rows get the literal USER.
      With .Columns("Create")
        .Hidden = True
        .Header.Caption = "User Create"
        .DefaultCellValue = "USER"
      End With
      ' Hidden and read-only; every row added here takes TE_CATEGORIE so it stays inside the
      ' category filter.
      With .Columns("Catégorie")
        .Hidden = True
        .Header.Caption = "Catégorie"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        .Width = 75
        .DefaultCellValue = TE_CATEGORIE
      End With

      ' The default is read from m_DefMateriel only at layout time; BtnDefValues later writes the
      ' new default straight onto the column.
      With .Columns("Materiel")
        .Hidden = False
        .Header.Caption = "Materiel"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        .Width = 100
        .DefaultCellValue = m_DefMateriel
      End With

      With .Columns("Type")
        .Hidden = False
        .Header.Caption = "Type"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        .Width = 120
        .DefaultCellValue = m_DefType
      End With

      With .Columns("NoArticle")
        .Hidden = False
        .Header.Caption = "No Article"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 100
        .DefaultCellValue = ""
      End With

      With .Columns("Dimension")
        .Hidden = False
        .Header.Caption = "Dimension"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 100
        .DefaultCellValue = ""
      End With

      ' Key d is shown as Diamètre; like the other numeric columns it starts at 0 in new rows.
      With .Columns("d")
        .Hidden = False
        .Header.Caption = "Diamètre"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 75
        .DefaultCellValue = 0
      End With
      With .Columns("d1")
        .Hidden = False
        .Header.Caption = "d1"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With
      With .Columns("A")
        .Hidden = False
        .Header.Caption = "A"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With
      ' X1 to X3, K1 to K3, r and Angle are hidden but still carry defaults, so new rows store a
      ' value for them.
      With .Columns("X1")
        .Hidden = True
        .Header.Caption = "X1"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With
      With .Columns("X2")
        .Hidden = True
        .Header.Caption = "X2"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With
      With .Columns("X3")
        .Hidden = True
        .Header.Caption = "X3"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With

      ' Shown with caption H, but BeforeCellUpdate and DoubleClickRow refer to it by its key H0.
      With .Columns("H0")
        .Hidden = False
        .Header.Caption = "H"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With
      With .Columns("h")
        .Hidden = False
        .Header.Caption = "h"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With
      With .Columns("h1")
        .Hidden = False
        .Header.Caption = "h1"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With
      With .Columns("K1")
        .Hidden = True
        .Header.Caption = "K1"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With
      With .Columns("K2")
        .Hidden = True
        .Header.Caption = "K2"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With
      With .Columns("K3")
        .Hidden = True
        .Header.Caption = "K3"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With

      With .Columns("r")
        .Hidden = True
        .Header.Caption = "Rayon"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 0
      End With

      ' Angle is the only numeric column whose default is not 0: new rows get 45.
      With .Columns("Angle")
        .Hidden = True
        .Header.Caption = "Angle"
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
        .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        .Width = 50
        .DefaultCellValue = 45
      End With

      ' Grid-wide behaviour: deletion allowed, a fixed template add row at the bottom with its own
      ' prompt and colours, and a filter row.
      With .Override
        .AllowDelete = Infragistics.Win.DefaultableBoolean.True
        .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
        .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        .RowSizingAutoMaxLines = 5
        .RowSelectors = Infragistics.Win.DefaultableBoolean.True
        .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        .TemplateAddRowPrompt = "Click ici pour une nouvelle Réduction..."
        .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
        .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
        .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
        .AddRowAppearance.BackColor = Color.LightYellow
        .AddRowAppearance.ForeColor = Color.Blue
        .TemplateAddRowSpacingAfter = -1
        .TemplateAddRowSpacingBefore = -1
        .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.FixedRows
        .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
        .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        ' The filter row offers a combo of values and only the Equals operator, which is also the
        ' default, so filtering matches exact values.
        .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.Default
        .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
        .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand
        .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
        .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Equals
        .FilterRowPrompt = ""
      End With
    End With
  End Sub

#End Region

  ''' <summary>
  ''' Replaces the grid's built-in delete prompt with a Yes/No box whose default button is No, so
  ''' pressing Enter keeps the rows.
  ''' </summary>
  Private Sub GridCotes_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridCotes.BeforeRowsDeleted
    e.DisplayPromptMsg = False
    Dim Res As System.Windows.Forms.DialogResult
    ' The count comes from the rows being deleted; selecting three rows asks to delete 3
    ' Enregistrement(s).
    Res = MessageBox.Show("Voulez-vous vraiment supprimer " + e.Rows.Length.ToString + " Enregistrement(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
    Select Case Res
      Case Windows.Forms.DialogResult.Yes
        Dim RowsToDelete() As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Rows
        ' Signaler le disque dur comme modifié
        DataChanged = True
      Case Windows.Forms.DialogResult.No
        ' Cancelling leaves both the rows and DataChanged as they were.
        e.Cancel = True
        Exit Sub
    End Select
  End Sub

#Region "GridCotes"

  ''' <summary>
  ''' Validates a cell value before the grid commits it; setting e.Cancel refuses the value and
  ''' keeps the old one.
  ''' </summary>
  Private Sub GridCotes_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridCotes.BeforeCellUpdate
    Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
    If e.NewValue Is Nothing Then Exit Sub

    Dim Valeur As Double
    Dim sKey As String

    ' The five text columns are not checked; every other column is treated as a number.
    sKey = e.Cell.Column.Key
    If sKey = "Catégorie" Then Exit Sub
    If sKey = "Materiel" Then Exit Sub
    If sKey = "Type" Then Exit Sub
    If sKey = "NoArticle" Then Exit Sub
    If sKey = "Dimension" Then Exit Sub

    ' Si la valeur indique <négatif> ou dans la case
    ' A cleared cell holds a database null and has no number to check.
    If IsDBNull(e.NewValue) Then Exit Sub
    Valeur = Convert.ToDouble(e.NewValue)
    ' A is the only numeric column allowed to go negative; any other column refuses, for example,
    ' -2.
    If (Not e.Cell.Column.Key = "A") Then
      If Valeur < 0 Then
        MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        e.Cancel = True
      End If
    End If

    ' After a negative value has been refused, the H0 bound is not checked and no second message
    ' appears.
    If e.Cancel Then Exit Sub

    Select Case e.Cell.Column.Key

      ' The bound uses the edited row's own h and h1. An empty h or h1 counts as 0.
      ' Example: with h=10 and h1=5 in the row, an H0 of 14 is refused and 15 passes.
      Case "H0"
        ' si Valeur n'est pas supérieur ou égal à <h + h1> alors
        If Valeur < MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("h").Value) + MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("h1").Value) Then
          MessageBox.Show("Cette valeur doit être égal ou supérieur à <h + h1> !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
          e.Cancel = True
          Exit Sub
        End If

      ' Editing h or h1 does not recheck H0, so the H0 bound holds only for values entered in H0
      ' itself.
      Case "h"

      Case "h1"

    End Select

  End Sub

  Private Sub GridCotes_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridCotes.AfterCellUpdate
  End Sub

  Private Sub GridCotes_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridCotes.AfterSelectChange
  End Sub

  ''' <summary>
  ''' Runs once the grid commits a whole row to the bound data, enabling Save.
  ''' </summary>
  Private Sub GridCotes_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridCotes.AfterRowUpdate
    ' Signaler le disque dur comme modifié
    DataChanged = True
  End Sub

  ''' <summary>
  ''' Loads the active record into the form fields and switches to the first tab. BtnSetValues calls
  ''' it with Nothing as the event arguments, which works because e is never read.
  ''' </summary>
  Private Sub GridCotes_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridCotes.DoubleClickRow
    If GridCotes.ActiveRow Is Nothing Then Exit Sub

    Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
    Row = GridCotes.ActiveRow
    ' The template add row and the filter row are not records, so they are ignored.
    If Row.IsAddRow Or Row.IsFilterRow Then Exit Sub

    ' These fields are what SetValues sends. BtnSetValues runs this too.
    m_Diamètre = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("d").Value)
    m_Diamètre1 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("d1").Value)
    m_H0 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("H0").Value)
    m_h = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("h").Value)
    m_h1 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("h1").Value)
    m_A = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(Row.Cells("A").Value)

    SetValues()

    ' Switches to the first tab of the Tab control after the values are sent.
    Tab.Tabs.Item(0).Selected = True
  End Sub
#End Region

  ''' <summary>
  ''' Saves pending edits and returns True when they reach the database or there was nothing to
  ''' save. It returns the Boolean default False when the changes contain row errors or any step
  ''' throws, and the caller keeps Save enabled in that case.
  ''' </summary>
  Private Function UpdateDatas() As Boolean
    Dim Ds_NewCotes As TelreNex.DsAcDatas

    Try

      ' Commits the grid's pending cell edit and then the BindingSource's current row; without
      ' both, an edit still in progress would be missed by HasChanges.
      GridCotes.UpdateData()
      BDsAcDatas.EndEdit()
      If Ds_Cotes.HasChanges Then

        ' GetChanges copies only the added, modified and deleted rows, so the adapter receives
        ' just those.
        Ds_NewCotes = CType(Ds_Cotes.GetChanges(), TelreNex.DsAcDatas)
        ' Rows flagged with errors stop the whole save; nothing is sent and the result stays
        ' False.
        If Ds_NewCotes.HasErrors Then
          MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
          daCotes.Update(Ds_NewCotes)
          ' The adapter updated a copy, so the source dataset is accepted here as well; otherwise
          ' the same rows would still count as changed and be sent again on the next save.
          Ds_Cotes.AcceptChanges()
          UpdateDatas = True
        End If
      Else
        ' No changes counts as success, so Save clears DataChanged.
        UpdateDatas = True
      End If
    Catch e As Exception
      MessageBox.Show("Erreur lors de l'enregistrement des données !." + ControlChars.NewLine + e.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Function

#Region "DataSets"
  ''' <summary>
  ''' Fills the table and binds the grid through the BindingSource filtered to one category; when
  ''' the database is not valid the grid stays unbound.
  ''' </summary>
  Private Sub SetDatas()
    CnDatas = New TelreNex.CsDatasOleDbConnection(True)
    Try
      If CnDatas.DataBaseIsValid = True Then
        daCotes.Fill(Ds_Cotes.mCsl_Cotes)
        ' DS Maitre Détail
        BDsAcDatas.DataMember = "mCsl_Cotes"
        BDsAcDatas.DataSource = Ds_Cotes

        ' Only rows whose Catégorie is REDUCTION are shown; the literal must match TE_CATEGORIE.
        BDsAcDatas.Filter = "Catégorie ='REDUCTION'"
        'Grid
        GridCotes.DataMember = ""
        ' DataMember is cleared before DataSource is set, so the grid shows the BindingSource's
        ' filtered list directly.
        GridCotes.DataSource = BDsAcDatas
      End If
    Catch e As Exception
      ' A failure is reported and the grid may stay unbound; the Finally block still runs and
      ' closes an open connection.
      MessageBox.Show("Erreur de datas" + ControlChars.NewLine + ControlChars.NewLine + e.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      'Close Connection ACCESS
      If CnDatas.DataBaseIsValid AndAlso CnDatas.Connection.State = ConnectionState.Open Then CnDatas.Connection.Close()
    End Try

  End Sub

#End Region

#Region "Boutons Grid"

  ''' <summary>
  ''' Tracks unsaved changes; setting it enables Save exactly when the value is True, and the setter
  ''' writes Enabled only when the state actually differs.
  ''' </summary>
  Public Property DataChanged() As Boolean
    Get
      Return m_DataChanged
    End Get
    Set(ByVal Value As Boolean)
      m_DataChanged = Value
      ' Activer le menu sauvegarder
      If Not BindingNavigatorSaveItem.Enabled = m_DataChanged Then BindingNavigatorSaveItem.Enabled = m_DataChanged
    End Set
  End Property

  ''' <summary>
  ''' Marks the data changed after a bound control successfully pushes a value into the data source,
  ''' unless that control's binding context is read-only.
  ''' </summary>
  Private Sub BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BDsAcDatas.BindingComplete
    ' Les modifications sont effectuées sur la base
    ' Respect d'avoir <IDProd> par exemple
    If (e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate AndAlso _
        (e.BindingCompleteState = BindingCompleteState.Success And Not e.Binding.Control.BindingContext.IsReadOnly)) Then
      ' Signaler le disque dur comme modifié
      DataChanged = True
    End If
    ' Any unsuccessful binding operation, in either direction, shows the binding's error text.
    If e.BindingCompleteState <> BindingCompleteState.Success Then
      MessageBox.Show("partNumberBinding: " + e.ErrorText)
    End If
  End Sub

  ''' <summary>
  ''' Dispatches navigator clicks by item name, so the names here must match the ToolStrip item
  ''' names.
  ''' </summary>
  Private Sub NavigatorTexte_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BindingNavigator.ItemClicked

    Select Case e.ClickedItem.Name

#Region "ManageViews"
      Case "BindingNavigatorDeleteItem"

        With BindingNavigator
          ' Detaching the navigator's built-in delete means removal goes only through the grid,
          ' and so through the confirmation in BeforeRowsDeleted.
          .DeleteItem = Nothing
          BDsAcDatas.EndEdit()
          ' Raises BeforeRowsDeleted, which asks for confirmation and sets DataChanged.
          GridCotes.DeleteSelectedRows()
        End With

      Case "BindingNavigatorAddNewItem"
        With BindingNavigator
          ' As with delete, the built-in add is detached; the new row comes from the grid band, so
          ' it receives the column defaults set in GridCotesInitBand_0 and by BtnDefValues.
          .AddNewItem = Nothing

          BDsAcDatas.EndEdit()
          With GridCotes.DisplayLayout.Bands(0)
            .AddNew()
          End With
        End With

      Case "BindingNavigatorSaveItem"
        ' A failed save leaves DataChanged True so Save stays available for another try.
        If UpdateDatas() Then
          ' Signaler le disque dur comme modifié
          DataChanged = False
        Else
          DataChanged = True
        End If

        'Le programme a tendance a ajouté une ligne supplémentaire à la fin du DataGridView
        'same problème que l'on a avec le vieux code (la base de donnee=AcTout.mdb) lorsque l'on sauve
        'il ajoute une ligne (qui ne se voit pas)...
        With GridCotes.DisplayLayout.Bands(0)
          .SortedColumns.RefreshSort(True)
        End With

      ' Makes the active row's Materiel and Type the defaults for later new rows. Text is used, so
      ' the displayed strings are copied; with a row showing Acier and Type1, the next added row
      ' starts with those two values.
      Case "BtnDefValues"
        If IsNothing(GridCotes.ActiveRow) Then Exit Sub
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Row = GridCotes.ActiveRow
        If Row.IsAddRow Or Row.IsFilterRow Then Exit Sub
        m_DefMateriel = Row.Cells("Materiel").Text
        m_DefType = Row.Cells("Type").Text
        GridCotes.DisplayLayout.Bands(0).Columns("Materiel").DefaultCellValue = m_DefMateriel
        GridCotes.DisplayLayout.Bands(0).Columns("Type").DefaultCellValue = m_DefType

      Case "BtnSetValues"
        ' Reuses the double-click path to load the active row and send its values.
        GridCotes_DoubleClickRow(GridCotes, Nothing)

#End Region

    End Select

  End Sub

  ''' <summary>
  ''' Discards uncommitted edits on the BindingSource's current row.
  ''' </summary>
  Private Sub CancelEdit()
    BDsAcDatas.CancelEdit()
  End Sub

#End Region

End Class
