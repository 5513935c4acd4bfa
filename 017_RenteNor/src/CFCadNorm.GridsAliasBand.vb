' Configures the column band shared by the drawing alias grid (GridDwgAlias) and the database
' alias grid (GridDbAlias), and handles the events both grids raise. InitGridsAliasBand sets each
' column's caption, editing mode, editor and default value, plus the band-wide row and filter
' appearance. The grid handlers then feed into one another: cell buttons fill the layer prefix
' boxes or open the command dialog, BeforeCellUpdate validates alias, colour and layer edits, and
' CellListSelect adds custom colours to the grid's own value list. The handlers share form state:
' m_AliasAdded, m_PrefixLayerTemp, m_ShowMsgChangeAlias and the DataDbChanged/DataDwgChanged
' flags. Option Compare Text makes every string = and <> test and every string Select Case in this
' file case-insensitive, including the grid-name, column-key, "XREF" and "Autres" checks.
Option Compare Text

Imports System.Data.OleDb
Imports System.Windows.Forms

Imports MelviBex
Imports MelviBex.CsCom
Imports MelviBex.CsCadNorm
Imports MelviBex.Constantes

Imports CalriBexInfragisticsShared.CsUltraGridOperations

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ColumnStyle = Infragistics.Win.UltraWinGrid.ColumnStyle
Imports ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle


Partial Public Class CFCadNorm
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  '******************************************************************************
  '******************************************************************************
  'Procedure : InitGridsAliasBand
  'Description: Initialise la Bande de la Grille des Alias Autocad avec les 
  '             attributes de chaque colonne.
  '             Création d'injection de Composant ou de ValueList dans les colonnes.
  '                  - GridDwgAlias et GridDbAlias
  '******************************************************************************
  '******************************************************************************
  Private Sub InitGridsAliasBand(ByVal GridBand As UltraGridBand)
    'Attribution des Propriété des Colonnes du Groupe 0 Init value
    GridDwgAlias.UseOsThemes = DefaultableBoolean.False
    ' UseOsThemes is switched off for both grids on every call, whichever grid owns the band
    ' passed in.
    GridDbAlias.UseOsThemes = DefaultableBoolean.False
    ' AliasName shows an edit button when the mouse enters the cell; GridsAlias_ClickCellButton
    ' handles that button and opens the command dialog. The ascending sort indicator orders rows
    ' by alias name.
    With GridBand.Columns("AliasName")
      'les Proprietes de base
      .Header.Caption = "Alias CVS"
      .Header.ToolTipText = "Nom de l'Alias"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.EditAndSelectText

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True
      .SortIndicator = SortIndicator.Ascending
      'le Mode Edit des cellules de la colonne
      .Width = 150
      .Style = ColumnStyle.EditButton
      .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter

    End With

    ' The edit button on LayerName copies the layer prefix into the two prefix text boxes (see
    ' GridsAlias_ClickCellButton), while CbLayers supplies the list of layer names to edit with.
    With GridBand.Columns("LayerName")
      'les Proprietes de base
      .Header.Caption = "Nom du calque (Standard)"
      .Header.ToolTipText = "Nom du calque correspondant à l'Alias (Mode Standard)"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.EditAndSelectText

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True
      'le Mode Edit des cellules de la colonne
      .Width = 200
      .Style = ColumnStyle.EditButton
      .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
      .EditorComponent = CbLayers

    End With

    ' Hidden editable column whose values are picked through CbcLayers.
    With GridBand.Columns("cLayerName")
      'les Proprietes de base
      .Header.Caption = "Convertir calque"
      .Header.ToolTipText = "Nom du calque à convertir"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.EditAndSelectText

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = True
      .AllowRowFiltering = DefaultableBoolean.True
      'le Mode Edit des cellules de la colonne
      .Width = 200
      .EditorComponent = CbcLayers
    End With

    ' Read-only: a click selects the whole row instead of entering the cell.
    With GridBand.Columns("LayerNamePrefix")
      'les Proprietes de base
      .Header.Caption = "Nom du calque (Standard) avec Préfixe"
      .Header.ToolTipText = "Nom du calque avec le préfixe correspondant à l'Alias (Mode Standard)"
      .CellActivation = Activation.NoEdit
      .CellClickAction = CellClickAction.RowSelect

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = True
      .AllowRowFiltering = DefaultableBoolean.True
      'le Mode Edit des cellules de la colonne
      .Width = 200
    End With

    With GridBand.Columns("CadNorm")
      'les Proprietes de base
      .Header.Caption = "CadNorm"
      .Header.ToolTipText = "Nom du calque CadNorm SIA"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.EditAndSelectText

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = True
      .AllowRowFiltering = DefaultableBoolean.True

      'le Mode Edit des cellules de la colonne
      .Width = 150
    End With

    With GridBand.Columns("Description")
      'les Proprietes de base
      .Header.Caption = "Description"
      .Header.ToolTipText = "Description"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.EditAndSelectText

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True

      'le Mode Edit des cellules de la colonne
      .Width = 150
    End With

    ' The column-level DropDownList overrides the band's Edit operand style set further down, so
    ' this column's filter cell picks from a list. A value of "XREF" here decides which command
    ' GridsAlias_ClickCellButton builds.
    With GridBand.Columns("Categorie")
      'les Proprietes de base
      .Header.Caption = "Catégorie CVS"
      .Header.ToolTipText = "Nom de la Catégorie CVS"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.EditAndSelectText

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True
      .FilterOperandStyle = FilterOperandStyle.DropDownList
      'le Mode Edit des cellules de la colonne
      .Width = 75
      .Style = ColumnStyle.EditButton
      .ButtonDisplayStyle = ButtonDisplayStyle.OnMouseEnter
      .EditorComponent = CbDbCategorie
    End With

    ' Each grid gets its own colour list, so custom colours added in CellListSelect appear only in
    ' the grid where they were chosen. A grid with any other name gets no editor. BeforeCellUpdate
    ' keeps values in 1–255.
    With GridBand.Columns("ColorIndex")
      'les Proprietes de base
      .Header.Caption = "Couleur"
      .Header.ToolTipText = "Couleur du calque de l'Alias"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.CellSelect

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True
      .Width = 75

      Select Case GridBand.Layout.Grid.Name
        Case "GridDwgAlias"
          .EditorComponent = ACIDwgColorList
        Case "GridDbAlias"
          .EditorComponent = ACIDbColorList
      End Select
      .LockedWidth = True
    End With

    ' Uses the CeDwg/CeDb lists, which are separate from the ACI lists used for ColorIndex.
    ' BeforeCellUpdate accepts 0–256 here.
    With GridBand.Columns("CeColorIndex")
      'les Proprietes de base
      .Header.Caption = "Couleur courante"
      .Header.ToolTipText = "Couleur courante du dessin"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.CellSelect

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = True 'Invisible maintenant
      .AllowRowFiltering = DefaultableBoolean.True
      .Width = 100
      Select Case GridBand.Layout.Grid.Name
        Case "GridDwgAlias"
          .EditorComponent = CeDwgColorList
        Case "GridDbAlias"
          .EditorComponent = CeDbColorList
      End Select
      .LockedWidth = True
    End With

    ' Freeze, Lock and LayerOn each use their own check editor and a fixed 50-pixel width.
    With GridBand.Columns("Freeze")
      'les Proprietes de base
      .Header.Caption = "Geler"
      .Header.ToolTipText = "Geler"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.Default

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True
      .Width = 50
      .EditorComponent = CheckFreeze
      .LockedWidth = True
    End With

    With GridBand.Columns("Lock")
      'les Proprietes de base
      .Header.Caption = "Verrouillé"
      .Header.ToolTipText = "Verrouillé"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.Default

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True
      .Width = 50
      .EditorComponent = CheckLocked
      .LockedWidth = True
    End With

    With GridBand.Columns("LayerOn")
      'les Proprietes de base
      .Header.Caption = "Activé"
      .Header.ToolTipText = "Activé"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.Default

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True
      .Width = 50
      .EditorComponent = CheckActive
      .LockedWidth = True
    End With

    With GridBand.Columns("LineType")
      'les Proprietes de base
      .Header.Caption = "Type de ligne"
      .Header.ToolTipText = "Type de ligne"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.Default

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True
      .Width = 120
      .EditorComponent = TypeLineEditor
      .LockedWidth = True
    End With

    ' New rows start with a line weight of -3 through DefaultCellValue, and CbLineWeight supplies
    ' the edit list.
    With GridBand.Columns("LineWeight")
      'les Proprietes de base
      .Header.Caption = "Epaisseur de ligne"
      .Header.ToolTipText = "Epaisseur de ligne"
      .CellActivation = Activation.AllowEdit
      .CellClickAction = CellClickAction.Default

      .CellMultiLine = DefaultableBoolean.False 'multi-line edit mode default
      .Hidden = False
      .AllowRowFiltering = DefaultableBoolean.True
      .Width = 120
      .EditorComponent = CbLineWeight
      .LockedWidth = True
      .DefaultCellValue = -3
    End With

    ' Date.Now is read once, when the band is configured, so every row added afterwards gets that
    ' same timestamp by default.
    With GridBand.Columns("Modified") '[Modified]
      'les Proprietes de base
      .Header.Caption = "Mofifié"

      .CellActivation = Activation.NoEdit
      .CellClickAction = CellClickAction.RowSelect

      .Hidden = True
      .AllowRowFiltering = DefaultableBoolean.False
      .Width = 60
      .LockedWidth = True
      .DefaultCellValue = Date.Now
      .ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
    End With

    ' Bookkeeping columns from here on are hidden, read-only, unfilterable and kept out of the
    ' column chooser, so users can neither see nor edit them.
    With GridBand.Columns("Create")
      'les Proprietes de base
      .Header.Caption = "Create"
      .CellActivation = Activation.NoEdit
      .CellClickAction = CellClickAction.RowSelect

      .Hidden = True
      .AllowRowFiltering = DefaultableBoolean.False
      .Width = 60
      .LockedWidth = True
      .DefaultCellValue = "USER"
      .ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
    End With

    With GridBand.Columns("Id") '[Id]
      'les Proprietes de base
      .Header.Caption = "Id"
      .CellActivation = Activation.NoEdit
      .CellClickAction = CellClickAction.RowSelect

      .Hidden = True
      .AllowRowFiltering = DefaultableBoolean.False
      .Width = 60
      .LockedWidth = True
      ' The Guid is created once, while the band is set up. Each inserted row then receives its
      ' own Id in AfterRowInsert.
      .DefaultCellValue = System.Guid.NewGuid.ToString.ToUpper
      .ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
    End With

    ' BeforeCellUpdate compares Owner with m_OwnerIdent before it allows an alias to be renamed;
    ' new rows start with an empty Owner.
    With GridBand.Columns("Owner")
      'les Proprietes de base
      .Header.Caption = "Owner"
      .CellActivation = Activation.NoEdit
      .CellClickAction = CellClickAction.RowSelect

      .Hidden = True
      .AllowRowFiltering = DefaultableBoolean.False
      .Width = 60
      .LockedWidth = True
      .DefaultCellValue = String.Empty
      .ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
    End With

    ' The DoNotDelete and DoNotModify flags default to False for new rows.
    With GridBand.Columns("DoNotDelete")
      'les Proprietes de base
      .Header.Caption = "DoNotDelete"
      .CellActivation = Activation.NoEdit
      .CellClickAction = CellClickAction.RowSelect

      .Hidden = True
      .AllowRowFiltering = DefaultableBoolean.False
      .Width = 60
      .LockedWidth = True
      .DefaultCellValue = False
      .ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
    End With

    With GridBand.Columns("DoNotModify")
      'les Proprietes de base
      .Header.Caption = "DoNotModify"
      .CellActivation = Activation.NoEdit
      .CellClickAction = CellClickAction.RowSelect

      .Hidden = True
      .AllowRowFiltering = DefaultableBoolean.False
      .Width = 60
      .LockedWidth = True
      .DefaultCellValue = False
      .ExcludeFromColumnChooser = ExcludeFromColumnChooser.True
    End With

    'Propriètés des Lignes de la Grille
    With GridBand.Override
      ' The Override settings apply to every row and column of the band, unlike the per-column
      ' settings above.
      .AllowDelete = DefaultableBoolean.True
      .AllowAddNew = AllowAddNew.Default
      .AllowColMoving = AllowColMoving.NotAllowed
      .AllowColSizing = AllowColSizing.Free

      .AllowColSwapping = AllowColSwapping.NotAllowed
      ' Rows resize to their content, up to 5 lines of text.
      .RowSizing = RowSizing.AutoFree
      .RowSizingAutoMaxLines = 5
      .RowSelectors = DefaultableBoolean.True
      .RowSelectorStyle = HeaderStyle.XPThemed

      ' Optimiser redimension lignes grille
      .RowSizing = RowSizing.AutoFree
      .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement

      ' Styles the template add-row, its prompt and rows being added so that they stand out from
      ' existing rows.
      .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
      .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
      .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
      .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
      .AddRowAppearance.BackColor = Color.LightYellow
      .AddRowAppearance.ForeColor = Color.Blue
      .TemplateAddRowSpacingAfter = -1
      .TemplateAddRowSpacingBefore = -1

      ' Fixed rows are divided from the others by a maroon separator.
      .SpecialRowSeparator = SpecialRowSeparator.FixedRows
      .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

      .SelectedRowAppearance.BackColor = Color.FromArgb(0, 192, 0)
      .SelectedRowAppearance.ForeColor = Color.White

      .RowAlternateAppearance.BackColor = Color.FromArgb(224, 224, 224)

      .RowAlternateAppearance.ForeColor = Color.Black


      'Propriete de Filtre de Recherche.
      .AllowRowFiltering = DefaultableBoolean.True
      ' The filter row refilters on each keystroke. Its operator drop-down offers only Equals, but
      ' the starting operator is StartsWith: typing "EL" in a filter cell keeps rows whose value
      ' begins with "EL".
      .FilterUIType = FilterUIType.FilterRow
      .FilterOperandStyle = FilterOperandStyle.Edit
      .FilterEvaluationTrigger = FilterEvaluationTrigger.OnCellValueChange
      .FilterOperatorLocation = FilterOperatorLocation.WithOperand
      .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
      .FilterOperatorDefaultValue = FilterOperatorDefaultValue.StartsWith
      .FilterRowPrompt = String.Empty
      .FilterRowAppearance.BackColor = Color.LightYellow
    End With


  End Sub

  ''' <summary>
  ''' Shared by both alias grids; which column's button was clicked decides the action.
  ''' </summary>
  Private Sub GridsAlias_ClickCellButton(ByVal sender As Object, ByVal e As CellEventArgs) Handles GridDwgAlias.ClickCellButton, GridDbAlias.ClickCellButton
    Select Case e.Cell.Column.Key
      Case "LayerName"
        ' The prefix runs up to and including the first underscore, e.g. "ELE_Cable" gives "ELE_".
        ' Text without an underscore is taken whole.
        m_PrefixLayerTemp = e.Cell.Text
        If e.Cell.Text.Contains("_") Then
          m_PrefixLayerTemp = e.Cell.Text.Substring(0, e.Cell.Text.IndexOf("_"))
          m_PrefixLayerTemp &= "_"
        End If
        ' Both the database and the drawing prefix boxes receive the same prefix, whichever grid
        ' was clicked.
        ChpDbDefPrefixLayer.Text = m_PrefixLayerTemp
        ChpDwgDefPrefixLayer.Text = m_PrefixLayerTemp

      Case "AliasName"
        ' The dialog shows a command built from the alias name. For alias "A1" in category "XREF"
        ' it is "^C^C_SSLAYXREFALIAS A1;", otherwise "^C^C_SSLAYERSETALIAS A1;".
        Dim dlgCmd As New CFCadNormDlgCmd
        If e.Cell.Row.Cells("Categorie").Text = "XREF" Then
          dlgCmd.IsXref = True
          dlgCmd.Text = "Commande bouton pour Activer/Désactiver les XREF"
          dlgCmd.Commande = "^C^C_SSLAYXREFALIAS " & e.Cell.Text & ";"
        Else
          dlgCmd.IsXref = False
          dlgCmd.Text = "Commande bouton pour Activer les Calques"
          dlgCmd.Commande = "^C^C_SSLAYERSETALIAS " & e.Cell.Text & ";"
        End If
        ' Option index 0 maps to TypeCadNorm value 1, index 1 to 2, and so on.
        dlgCmd.TypeCadNorm = CType(OptTypeCadNorm.CheckedIndex + 1, TypeCadNorm)
        ' The dialog is modal, so it is disposed only after the user closes it.
        dlgCmd.ShowDialog(Me)
        dlgCmd.Dispose()
        dlgCmd = Nothing

      Case "CadNorm"

    End Select
  End Sub

  ''' <summary>
  ''' Only the activation that follows a set m_AliasAdded flag is affected: it selects the active
  ''' row, moves focus to AliasName and opens it for typing.
  ''' </summary>
  Private Sub GridsAlias_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles GridDwgAlias.AfterRowActivate, GridDbAlias.AfterRowActivate
    Dim Grd As UltraGrid = DirectCast(sender, UltraGrid)

    If m_AliasAdded Then
      Dim GridRow As UltraGridRow = Grd.ActiveRow
      GridRow.Selected = True
      GridRow.Cells("AliasName").Activate()
      Grd.PerformAction(UltraGridAction.EnterEditMode)
    End If
    ' Cleared on every activation, so later row changes do not re-enter edit mode.
    m_AliasAdded = False
  End Sub

  ''' <summary>
  ''' Marks the grid that committed a row as changed, then refreshes the colour lists through
  ''' ListGridsColor.
  ''' </summary>
  Private Sub GridsAlias_AfterRowUpdate(ByVal sender As Object, ByVal e As RowEventArgs) Handles GridDwgAlias.AfterRowUpdate, GridDbAlias.AfterRowUpdate
    Select Case DirectCast(sender, UltraGrid).Name
      Case "GridDbAlias"
        DataDbChanged = True
      Case "GridDwgAlias"
        DataDwgChanged = True
    End Select
    ListGridsColor()
  End Sub

  ' Each row inserted in an alias or group-to-alias grid gets its own upper-case GUID string as Id.
  Private Sub GridsAlias_AfterRowInsertId(ByVal sender As Object, ByVal e As RowEventArgs) Handles GridDwgAlias.AfterRowInsert, GridDbAlias.AfterRowInsert, GridDbGroupeToAlias.AfterRowInsert, GridDwgGroupeToAlias.AfterRowInsert
    ' This replaces the band-wide default Id, which is generated only once per band.
    e.Row.Cells("Id").Value = System.Guid.NewGuid.ToString.ToUpper
  End Sub

  '******************************************************************************
  '*****************************************************************************
  'Amélioration CADNORM V21.07.2019
  'Vérification avant la mis à jour de la Grille
  'Form CadNorm
  Private Sub GridsAlias_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridDwgAlias.BeforeCellUpdate, GridDbAlias.BeforeCellUpdate
    Dim LayerColor As Integer
    Dim Grd As UltraGrid = DirectCast(sender, UltraGrid)
    Dim GridRow As UltraGridRow = Grd.ActiveRow

    Dim tmpStr As String

    Select Case e.Cell.Column.Key
      Case "AliasName"
        ' Runs only for a data cell being edited whose text differs from the value kept in its
        ' Tag, i.e. an actual rename.
        If e.Cell.IsDataCell And e.Cell.IsInEditMode Then
          If e.Cell.Text <> e.Cell.Tag.ToString Then
            ' The warning appears only when the row belongs to another owner and the user has not
            ' chosen to hide it.
            If GridRow.Cells("Owner").Text <> m_OwnerIdent And Not m_ShowMsgChangeAlias Then
              Dim dlgMsg As New CFCadNormMsgBox
              dlgMsg.Message = "Vous n’êtes pas le propriétaire de cet Alias !." & vbCrLf &
                               "Il n’est pas conseiller de changer le nom d'un Alias !." & vbCrLf &
                               vbCrLf & "Voulez-vous quand même changer le nom de cet Alias ?."
              dlgMsg.DoNotShow = False
              dlgMsg.ShowDialog()
              ' Once the user ticks the option, later renames in this form skip the warning.
              m_ShowMsgChangeAlias = dlgMsg.DoNotShow

              ' Any answer but Yes cancels the rename.
              If dlgMsg.DialogResult <> DialogResult.Yes Then
                e.Cancel = True
              End If
              dlgMsg.Dispose()
              dlgMsg = Nothing
              Exit Sub
            End If
          End If
        End If

      Case "ColorIndex"
        ' DBNull becomes 0 and is cancelled silently. Other values outside 1–255 show an error,
        ' e.g. 300 shows the message and keeps the old colour.
        LayerColor = If(e.NewValue Is DBNull.Value, 0, CInt(e.NewValue))
        If LayerColor = 0 Then
          e.Cancel = True
        ElseIf LayerColor < 1 OrElse LayerColor > 255 Then
          tmpStr = "Cette valeur doit être comprise entre 1 et 255 !."
          MessageBox.Show(tmpStr, "ACI Color Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
          e.Cancel = True
        End If

      Case "CeColorIndex"
        ' DBNull becomes 257, a value outside the valid range, and is cancelled silently. Values
        ' such as -1 or 300 show an error.
        LayerColor = If(e.NewValue Is DBNull.Value, 257, CInt(e.NewValue))
        If LayerColor = 257 Then
          e.Cancel = True
        ElseIf LayerColor < 0 OrElse LayerColor > 256 Then
          tmpStr = "Cette valeur doit être comprise entre 0 et 256 !."
          MessageBox.Show(tmpStr, "ACI Color Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
          e.Cancel = True
        End If

      Case "LayerName"
        ' A null or empty layer name is refused with a message, and the old name is kept.
        If e.NewValue Is DBNull.Value Then
          e.Cancel = True
          tmpStr = "Cette valeur ne doit pas être Vide !."
          MessageBox.Show(tmpStr, "Nom du Calque", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf CStr(e.NewValue) = String.Empty Then
          tmpStr = "Cette valeur ne doit pas être Vide !."
          MessageBox.Show(tmpStr, "Nom du Calque", MessageBoxButtons.OK, MessageBoxIcon.Error)
          e.Cancel = True
        Else

          ' Both branches pass LstDbGroupe.Text and True to the lookup; a True result cancels
          ' without a message here. Exit Select leaves only the inner Select.
          Select Case Grd.Name
            Case "GridDbAlias"
              If ExistDbAliasName(LstDbGroupe.Text, True) Then
                e.Cancel = True
                Exit Select
              End If
            Case "GridDwgAlias"
              If ExistDwgAliasName(LstDbGroupe.Text, True) Then
                e.Cancel = True
                Exit Select
              End If
          End Select

        End If

    End Select
  End Sub

  ''' <summary>
  ''' Picking the "Autres" entry asks for any colour number, adds it to this grid's list and sets it
  ''' in the cell.
  ''' </summary>
  Private Sub GridsAlias_CellListSelect(sender As Object, e As CellEventArgs) Handles GridDwgAlias.CellListSelect, GridDbAlias.CellListSelect
    Dim LayerColor As Integer
    Dim Grd As UltraGrid = DirectCast(sender, UltraGrid)

    Select Case e.Cell.Column.Key
      Case "ColorIndex"
        If e.Cell.Text = "Autres" Then
          ' La Couleur selectionnée est "Autres" alors on demande la couleur a utiliser.
          LayerColor = GetCFAciColor(False, False)
          If LayerColor >= 1 Then
            ' Grid events are off while the item is added and the value set, so that assignment
            ' does not fire BeforeCellUpdate or CellListSelect again.
            Grd.EventManager.AllEventsEnabled = False
            Dim itm As Infragistics.Win.ValueListItem
            If Grd.Name = "GridDbAlias" Then
              ' The colour number serves as both value and display text, e.g. 42 adds the item
              ' "42". Each pick adds a new item, even for a number already listed.
              itm = ACIDbColorList.Items.Add(LayerColor, LayerColor.ToString)
            Else
              itm = ACIDwgColorList.Items.Add(LayerColor, LayerColor.ToString)
            End If
            itm.Appearance.Image = CsAcColor.GetColorBitmap(LayerColor)
            e.Cell.Value = LayerColor
            Grd.EventManager.AllEventsEnabled = True
          End If
        End If
      Case "CeColorIndex"
        ' La Couleur selectionnée est "Autres" alors on demande la couleur a utiliser.
        If e.Cell.Text = "Autres" Then
          ' The wider 0–256 range matches the CeColorIndex check in BeforeCellUpdate.
          LayerColor = GetCFAciColor(True, True)
          If LayerColor >= 0 And LayerColor <= 256 Then
            Grd.EventManager.AllEventsEnabled = False
            Dim itm As Infragistics.Win.ValueListItem
            'On ne peut pas utiliser la liste ACIDwgColorList car elle modifie les Couleur de Dessin et non celle des Eléments Cad.
            If Grd.Name = "GridDbAlias" Then
              itm = CeDbColorList.Items.Add(LayerColor, LayerColor.ToString)
            Else
              itm = CeDwgColorList.Items.Add(LayerColor, LayerColor.ToString)
            End If
            ' 0 and 256 get no swatch image; every other number gets its colour bitmap.
            If LayerColor = 0 Or LayerColor = 256 Then
              itm.Appearance.Image = Nothing
            Else
              itm.Appearance.Image = CsAcColor.GetColorBitmap(LayerColor)
            End If
            e.Cell.Value = LayerColor
            Grd.EventManager.AllEventsEnabled = True
          End If
        End If
    End Select

  End Sub

#End Region

End Class
