' Sets up and guards two editable grids on this form: a group list and the list of layers, aliases
' or alias groups belonging to the current group. Each grid's InitializeLayout handler configures
' its columns and add-row, then hands the layout to CsApparence.SetGridAppearance. For the layer
' grid, InitializeRow decides which of the three target cells is editable from the row's ItemUse
' value, and the list close-up handler commits the row once a type is picked. The edit-mode
' handlers swap hint text in the status bar panel keyed "Status", and the error handlers log
' details to the console and replace the grid's own error prompt. Option Compare Text makes every
' string comparison here ignore case, including the column-key tests and the blank-text check.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports CalriBexInfragisticsShared

Partial Public Class CFLayerIsol
    Inherits System.Windows.Forms.Form

    ' Déclaration des variables

#Region "Gestion des Erreurs"

    '====================================================================================================
    '== Erreurs de saisie
    Private Sub GridGroupe_Error(sender As Object, e As ErrorEventArgs) Handles GridGroupe.Error

        ' Data errors come from conversion or the data source rejecting a value; every piece of
        ' DataErrorInfo is tested for Nothing before use because the grid fills only the parts
        ' that apply to the failing operation.
        If e.ErrorType = ErrorType.Data Then

            Console.WriteLine("Data Error: Error text = " + e.DataErrorInfo.ErrorText)

            ' The exception is optional: a rejected value can be reported without one, so only its
            ' type name is logged when present.
            If Not e.DataErrorInfo.Exception Is Nothing Then
                Console.WriteLine("Data Error: Exception type = " + e.DataErrorInfo.Exception.GetType().Name)
            Else
                Console.WriteLine("Data Error: No Exception.")
            End If

            If Not e.DataErrorInfo.Cell Is Nothing Then
                Console.WriteLine("DataError: Cell's column key = " + e.DataErrorInfo.Cell.Column.Key)
            Else
                Console.WriteLine("DataError: No cell.")
            End If

            If Not e.DataErrorInfo.Row Is Nothing Then
                Console.WriteLine("DataError: Index of the row involved = " + CStr(e.DataErrorInfo.Row.Index))
            Else
                Console.WriteLine("DataError: No row.")
            End If

            ' Write without a line break, so the Select below finishes the same console line; a
            ' source that matches none of the listed cases leaves the line open.
            Console.Write("DataError: Source of the error is ")

            ' Only CellUpdate carries an invalid value worth printing; for a cell typed "abc" into
            ' a numeric column the log reads "Cell updating with invalid value of abc".
            Select Case (e.DataErrorInfo.Source)

                Case DataErrorSource.CellUpdate

                    If Not e.DataErrorInfo.InvalidValue Is Nothing Then
                        Console.WriteLine("Cell updating with invalid value of " + e.DataErrorInfo.InvalidValue.ToString())
                    Else
                        Console.WriteLine("Cell updating.")
                    End If
                    Exit Select

                Case DataErrorSource.RowAdd
                    Console.WriteLine("Row adding.")
                Case DataErrorSource.RowDelete
                    Console.WriteLine("Row deleting.")
                Case DataErrorSource.RowUpdate
                    Console.WriteLine("Row updating.")
                Case DataErrorSource.Unknown
                    Console.WriteLine("Unknown.")
                    Exit Select
            End Select

            ' Cancelling suppresses the grid's built-in error dialog so that only the message
            ' below is shown, and the user stays on the rejected entry.
            e.Cancel = True

            ' Owned by the form so the box stays on top of it; e.ErrorText supplies the grid's own
            ' explanation after the fixed prompt.
            System.Windows.Forms.MessageBox.Show(Me, "Entrez une valeur Valide !." & vbCrLf & vbCrLf & "Détail : " + e.ErrorText, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else

            ' Mask errors are only logged and silenced: e.Cancel is not set here, so apart from
            ' the beep the grid handles the rejected keystroke its usual way.
            If e.ErrorType = ErrorType.Mask Then

                Console.WriteLine("Mask Error: Invalid text = " + e.MaskErrorInfo.InvalidText)
                Console.WriteLine("Mask Error: Character position = " + CStr(e.MaskErrorInfo.StartPos))

                ' Suppresses the system beep the grid plays on a character that does not fit the
                ' mask.
                e.MaskErrorInfo.CancelBeep = True
            Else

                ' Any other error type is cancelled and logged without showing the user anything.
                e.Cancel = True

                Console.WriteLine("Unknown error occured with the error message of: " + e.ErrorText)

            End If

        End If

    End Sub

#End Region

#Region "Initialisation A la Création"

    '==========================================================================================================
    '== GRILLE DES GROUPES - Initialisation
    Private Sub GridGroupe_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles GridGroupe.InitializeLayout

        ' Variables
        Dim Band As UltraGridBand = e.Layout.Bands(0)

        ' A single band means child relations of the bound data are not shown as nested rows, so
        ' Bands(0) is the only band configured.
        e.Layout.ViewStyle = ViewStyle.SingleBand

        Band.HeaderVisible = True

        '== Le Titre
        Band.Header.Caption = "Liste des groupes"

        '== Description des colonnes
        Dim Col1 As UltraGridColumn = Band.Columns("GroupeName")
        ' GroupeName and Description are the only columns left visible and editable; the rest are
        ' hidden bookkeeping columns set to NoEdit.
        Col1.Hidden = False
        Col1.Header.Caption = "Nom du groupe"
        Col1.CellActivation = Activation.AllowEdit
        Col1.CellClickAction = CellClickAction.EditAndSelectText
        Col1.CellMultiLine = DefaultableBoolean.False
        Col1.AllowRowFiltering = DefaultableBoolean.False
        Col1.Width = 150

        ' A group must have a name; together with RetainValueAndFocus an empty or invalid entry
        ' keeps the typed text and keeps focus in the cell instead of reverting.
        Col1.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Col1.InvalidValueBehavior = InvalidValueBehavior.RetainValueAndFocus

        ' Shows the list sorted ascending by group name when the grid is loaded.
        Col1.SortIndicator = SortIndicator.Ascending

        ' Typed letters are converted to upper case, so "eau" is stored as "EAU".
        Col1.CharacterCasing = CharacterCasing.Upper

        Dim Col2 As UltraGridColumn = Band.Columns("Description")
        Col2.Hidden = False
        Col2.Header.Caption = "Description"
        Col2.CellActivation = Activation.AllowEdit
        Col2.CellClickAction = CellClickAction.EditAndSelectText
        Col2.CellMultiLine = DefaultableBoolean.False
        Col2.AllowRowFiltering = DefaultableBoolean.False
        Col2.Width = 150

        ' The hidden columns still keep their widths locked and editing blocked, so showing one
        ' later will not let the user change it by clicking.
        Dim Col3 As UltraGridColumn = Band.Columns("Modified")
        Col3.Header.Caption = "Mofifié"
        Col3.CellActivation = Activation.NoEdit
        Col3.CellClickAction = CellClickAction.RowSelect
        Col3.Hidden = True
        Col3.AllowRowFiltering = DefaultableBoolean.False
        Col3.Width = 60
        Col3.LockedWidth = True

        Dim Col4 As UltraGridColumn = Band.Columns("Create")
        Col4.Header.Caption = "Create"
        Col4.CellActivation = Activation.NoEdit
        Col4.CellClickAction = CellClickAction.RowSelect
        Col4.Hidden = True
        Col4.AllowRowFiltering = DefaultableBoolean.False
        Col4.Width = 60
        Col4.LockedWidth = True
        ' New rows added through the add-row get "USER" in Create unless something else fills it.
        Col4.DefaultCellValue = "USER"

        Dim Col5 As UltraGridColumn = Band.Columns("Id")
        Col5.Header.Caption = "Id"
        Col5.CellActivation = Activation.NoEdit
        Col5.CellClickAction = CellClickAction.RowSelect
        Col5.Hidden = True
        Col5.AllowRowFiltering = DefaultableBoolean.False
        Col5.Width = 60
        Col5.LockedWidth = True

        Dim Col6 As UltraGridColumn = Band.Columns("Owner")
        Col6.Header.Caption = "Owner"
        Col6.CellActivation = Activation.NoEdit
        Col6.CellClickAction = CellClickAction.RowSelect
        Col6.Hidden = True
        Col6.AllowRowFiltering = DefaultableBoolean.False
        Col6.Width = 60
        Col6.LockedWidth = True

        Dim Col7 As UltraGridColumn = Band.Columns("DoNotDelete")
        Col7.Header.Caption = "DoNotDelete"
        Col7.CellActivation = Activation.NoEdit
        Col7.CellClickAction = CellClickAction.RowSelect
        Col7.Hidden = True
        Col7.AllowRowFiltering = DefaultableBoolean.False
        Col7.Width = 60
        Col7.LockedWidth = True

        Dim Col8 As UltraGridColumn = Band.Columns("DoNotModify")
        Col8.Header.Caption = "DoNotModify"
        Col8.CellActivation = Activation.NoEdit
        Col8.CellClickAction = CellClickAction.RowSelect
        Col8.Hidden = True
        Col8.AllowRowFiltering = DefaultableBoolean.False
        Col8.Width = 60
        Col8.LockedWidth = True

        '== Propriétés de la grille
        With Band.Override
            .AllowDelete = DefaultableBoolean.Default
            ' A template row fixed at the top of the band is where new groups are entered; the
            ' prompt and colours below style that row before and while it is being filled.
            .AllowAddNew = AllowAddNew.FixedAddRowOnTop
            .AllowUpdate = DefaultableBoolean.True
            ' Extended selection allows several rows to be selected with Shift or Ctrl, which is
            ' what a multi-row delete acts on.
            .SelectTypeRow = SelectType.Extended
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement

            ' Prompt text shown in the empty template add-row.
            .TemplateAddRowPrompt = "Click ici Nouveau"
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
        End With

        ' Dimensions et couleurs des entetes
        With e.Layout.CaptionAppearance
            ' Green gradient on the band caption tells this grid apart from the orange layer grid.
            .BackColor = System.Drawing.Color.FromArgb(0, 192, 0)
            .BackColor2 = System.Drawing.Color.FromArgb(128, 255, 128)
            .BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        End With

        '== Utilise l'appearence Client, 0 = Grille    
        Call CsApparence.SetGridAppearance(e.Layout, 0, False)

    End Sub

    '==========================================================================================================
    '== GRILLE DES LAYERS - ModelesCarateristiques - Initialisation
    Private Sub GridLayers_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridLayers.InitializeLayout

        ' No ViewStyle is set here, unlike the group grid, so the grid's own default view style
        ' applies.
        Dim Band As UltraGridBand = e.Layout.Bands(0)
        Band.HeaderVisible = True

        '== Le Titre
        Band.Header.Caption = "Liste des Calques - Groupe Alias ou Filtre"

        '== Description des colonnes Layer
        Dim Col1 As UltraGridColumn = Band.Columns("GroupeName")
        Col1.Hidden = True
        Col1.Header.Caption = "GroupeName"
        Col1.CellActivation = Activation.NoEdit
        Col1.CellClickAction = CellClickAction.RowSelect
        Col1.CellMultiLine = DefaultableBoolean.False
        Col1.AllowRowFiltering = DefaultableBoolean.False
        Col1.Width = 65

        ' GroupeName is hidden and read-only but may not be empty; its value comes from the
        ' default below rather than from the user.
        Col1.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow

        ' Takes the value CurGroupeName holds when this layout is initialized, so rows added
        ' afterwards are tied to that group without the user typing it.
        Col1.DefaultCellValue = CurGroupeName

        Dim Col2 As UltraGridColumn = Band.Columns("ItemUse")
        Col2.Hidden = False
        Col2.Header.Caption = "Type"
        Col2.CellActivation = Activation.AllowEdit
        Col2.CellClickAction = CellClickAction.EditAndSelectText
        Col2.CellMultiLine = DefaultableBoolean.False
        Col2.AllowRowFiltering = DefaultableBoolean.False
        ' ItemUse is edited through the CbItemUse list; DropDownValidate accepts only values in
        ' that list, which keeps ItemUse in the range InitializeRow expects.
        Col2.EditorComponent = CbItemUse
        ' The close of this list is caught by GridLayers_AfterCellListCloseUp, which commits the
        ' row.
        Col2.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
        Col2.Width = 100

        Col2.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Col2.InvalidValueBehavior = InvalidValueBehavior.RetainValueAndFocus
        Col2.SortIndicator = SortIndicator.Ascending

        ' The three target columns use list editors with the Default style, so free text such as a
        ' wildcard filter can be typed besides picking a list entry.
        Dim Col6 As UltraGridColumn = Band.Columns("AliasGroupeName")
        Col6.Hidden = False
        Col6.Header.Caption = "Nom du Groupe Alias"
        Col6.CellActivation = Activation.AllowEdit
        Col6.CellClickAction = CellClickAction.EditAndSelectText
        Col6.CellMultiLine = DefaultableBoolean.False
        Col6.AllowRowFiltering = DefaultableBoolean.False
        Col6.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
        Col6.Width = 150
        Col6.EditorComponent = CbAliasGroupe

        ' The alias-group name is not nullable, while AliasName and LayerName below are Automatic,
        ' since in any row only one of the three targets is filled.
        Col6.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Disallow
        Col6.InvalidValueBehavior = InvalidValueBehavior.RetainValueAndFocus
        Col6.SortIndicator = SortIndicator.Ascending

        ' Id is hidden; InitializeRow reads its cell appearance as the neutral back colour for
        ' disabled cells.
        Dim Col5 As UltraGridColumn = Band.Columns("Id")
        Col5.Header.Caption = "Id"
        Col5.CellActivation = Activation.NoEdit
        Col5.CellClickAction = CellClickAction.RowSelect
        Col5.Hidden = True
        Col5.AllowRowFiltering = DefaultableBoolean.False
        Col5.Width = 60
        Col5.LockedWidth = True

        Dim Col3 As UltraGridColumn = Band.Columns("AliasName")
        Col3.Hidden = False
        Col3.Header.Caption = "Nom de l'Alias"
        Col3.CellActivation = Activation.AllowEdit
        Col3.CellClickAction = CellClickAction.EditAndSelectText
        Col3.CellMultiLine = DefaultableBoolean.False
        Col3.AllowRowFiltering = DefaultableBoolean.False
        Col3.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
        Col3.Width = 150
        Col3.EditorComponent = CbAliasName

        ' Automatic lets the grid choose how an emptied cell is stored, so rows whose type uses
        ' another target can leave this cell empty.
        Col3.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Automatic
        Col3.InvalidValueBehavior = InvalidValueBehavior.RetainValueAndFocus
        Col3.SortIndicator = SortIndicator.Ascending

        Dim Col4 As UltraGridColumn = Band.Columns("LayerName")
        Col4.Hidden = False
        Col4.Header.Caption = "Nom du calque"
        Col4.CellActivation = Activation.AllowEdit
        Col4.CellClickAction = CellClickAction.EditAndSelectText
        Col4.CellMultiLine = DefaultableBoolean.False
        Col4.AllowRowFiltering = DefaultableBoolean.False
        Col4.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Default
        Col4.Width = 150
        Col4.EditorComponent = CbLayers

        Col4.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Automatic
        Col4.InvalidValueBehavior = InvalidValueBehavior.RetainValueAndFocus
        Col4.SortIndicator = SortIndicator.Ascending

        Dim Col101 As UltraGridColumn = Band.Columns("Description")
        Col101.Hidden = False
        Col101.Header.Caption = "Description"
        Col101.CellActivation = Activation.AllowEdit
        Col101.CellClickAction = CellClickAction.EditAndSelectText
        Col101.CellMultiLine = DefaultableBoolean.False
        Col101.AllowRowFiltering = DefaultableBoolean.False
        Col101.Width = 150

        ' Same hidden bookkeeping columns as the group grid, with Create again defaulting to
        ' "USER".
        Dim Col0020 As UltraGridColumn = Band.Columns("Modified")
        Col0020.Header.Caption = "Mofifié"
        Col0020.CellActivation = Activation.NoEdit
        Col0020.CellClickAction = CellClickAction.RowSelect
        Col0020.Hidden = True
        Col0020.AllowRowFiltering = DefaultableBoolean.False
        Col0020.Width = 60
        Col0020.LockedWidth = True

        Dim Col0030 As UltraGridColumn = Band.Columns("Create")
        Col0030.Header.Caption = "Create"
        Col0030.CellActivation = Activation.NoEdit
        Col0030.CellClickAction = CellClickAction.RowSelect
        Col0030.Hidden = True
        Col0030.AllowRowFiltering = DefaultableBoolean.False
        Col0030.Width = 60
        Col0030.LockedWidth = True
        Col0030.DefaultCellValue = "USER"

        Dim Col0035 As UltraGridColumn = Band.Columns("Owner")
        Col0035.Header.Caption = "Owner"
        Col0035.CellActivation = Activation.NoEdit
        Col0035.CellClickAction = CellClickAction.RowSelect
        Col0035.Hidden = True
        Col0035.AllowRowFiltering = DefaultableBoolean.False
        Col0035.Width = 60
        Col0035.LockedWidth = True

        Dim Col0036 As UltraGridColumn = Band.Columns("DoNotDelete")
        Col0036.Header.Caption = "DoNotDelete"
        Col0036.CellActivation = Activation.NoEdit
        Col0036.CellClickAction = CellClickAction.RowSelect
        Col0036.Hidden = True
        Col0036.AllowRowFiltering = DefaultableBoolean.False
        Col0036.Width = 60
        Col0036.LockedWidth = True

        Dim Col0037 As UltraGridColumn = Band.Columns("DoNotModify")
        Col0037.Header.Caption = "DoNotModify"
        Col0037.CellActivation = Activation.NoEdit
        Col0037.CellClickAction = CellClickAction.RowSelect
        Col0037.Hidden = True
        Col0037.AllowRowFiltering = DefaultableBoolean.False
        Col0037.Width = 60
        Col0037.LockedWidth = True

        ' Same add-row, selection and row-sizing settings as the group grid, so both grids behave
        ' alike for adding and deleting rows.
        With Band.Override

            .AllowDelete = DefaultableBoolean.Default
            .AllowAddNew = AllowAddNew.FixedAddRowOnTop
            .AllowUpdate = DefaultableBoolean.True
            .SelectTypeRow = SelectType.Extended
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsXPCommand
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.SeparateElement

            .TemplateAddRowPrompt = "Click ici Nouveau"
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

        End With

        '== Les dimensions et couleurs des entetes
        With e.Layout.CaptionAppearance
            ' Orange gradient marks the layer grid's caption.
            .BackColor = System.Drawing.Color.FromArgb(255, 128, 0)
            .BackColor2 = System.Drawing.Color.FromArgb(255, 192, 128)
            .BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        End With

        '== Utilise l'appearence Client, 0 = Grille
        Call CsApparence.SetGridAppearance(e.Layout, 0, False)

    End Sub


    '==========================================================================================================
    '== GRILLE DES LAYERS - ModelesCarateristiques - Ligne Initialisation
    Private Sub GridLayers_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles GridLayers.InitializeRow

        ' Runs for each row the grid initializes, so every loaded or added row gets its cell
        ' activation from its own ItemUse.
        Dim Row As UltraGridRow = e.Row

        ' ItemUse picks the single editable target: 0 opens LayerName, 1 AliasName, 2
        ' AliasGroupeName; any other value changes nothing, leaving cells as the previous pass set
        ' them.
        Select Case CInt(Row.Cells("ItemUse").Value)

            ' Si le Calque est utilisé - Calque Actif
            Case 0

                '== Calque
                Row.Cells("LayerName").Activation = Activation.AllowEdit
                ' The editable target is highlighted with a light orange back colour, while the
                ' disabled ones take the Id cell's colour, so a row switched from type 0 to 1
                ' loses the highlight on LayerName and gains it on AliasName.
                Row.Cells("LayerName").Appearance.BackColor = Color.FromArgb(255, 224, 192)

                '== Alias 
                Row.Cells("AliasName").Activation = Activation.Disabled
                ' Copying from the hidden Id cell resets the colour instead of hard-coding one, so
                ' a highlight set by an earlier pass on the same row is cleared.
                Row.Cells("AliasName").Appearance.BackColor = Row.Cells("Id").Appearance.BackColor

                '== Groupe d'alias 
                Row.Cells("AliasGroupeName").Activation = Activation.Disabled
                Row.Cells("AliasGroupeName").Appearance.BackColor = Row.Cells("Id").Appearance.BackColor

            ' Si l'Alias est Utilisé - Calque Vide, Alias Actif
            Case 1
                '== Calque
                Row.Cells("LayerName").Activation = Activation.Disabled
                Row.Cells("LayerName").Appearance.BackColor = Row.Cells("Id").Appearance.BackColor

                '== Alias 
                Row.Cells("AliasName").Activation = Activation.AllowEdit
                Row.Cells("AliasName").Appearance.BackColor = Color.FromArgb(255, 224, 192)

                '== Groupe d'alias 
                Row.Cells("AliasGroupeName").Activation = Activation.Disabled
                Row.Cells("AliasGroupeName").Appearance.BackColor = Row.Cells("Id").Appearance.BackColor

            '== Sinon utilisation d'un group d'Alias, ou Filtre sur les alias
            ' Calque Vide, Alias vide, Groupe d'Alis Actif
            Case 2
                '== Calque
                Row.Cells("LayerName").Activation = Activation.Disabled
                Row.Cells("LayerName").Appearance.BackColor = Row.Cells("Id").Appearance.BackColor

                '== Alias 
                Row.Cells("AliasName").Activation = Activation.Disabled
                Row.Cells("AliasName").Appearance.BackColor = Row.Cells("Id").Appearance.BackColor

                '== Groupe d'alias 
                Row.Cells("AliasGroupeName").Activation = Activation.AllowEdit
                Row.Cells("AliasGroupeName").Appearance.BackColor = Color.FromArgb(255, 224, 192)
        End Select

    End Sub

#End Region

#Region "Gestion des Transaction sur les Grilles"

    '==========================================================================================================
    '== GRILLE DES LAYERS - ModelesCarateristiques - Transaction
    '=== Changeme état du calque nouveau ou modifié.
    Private Sub GridLayers_BeforeCellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridLayers.BeforeCellUpdate

        ' Blank or whitespace-only text is rejected by cancelling the update, so the cell keeps
        ' its previous value; "   " trims to "" and is refused.
        If e.Cell.Text.Trim = "" Then e.Cancel = True

    End Sub

    '==========================================================================================================
    '== GRILLE DES LAYERS - ModelesCarateristiques - Edition Cell - Affichage aide dans status bar
    Private Sub GridLayers_AfterEnterEditMode(sender As Object, e As EventArgs) Handles GridLayers.AfterEnterEditMode

        ' Column keys are matched here without regard to case; columns other than the three
        ' targets leave the status text as it was until edit mode ends.
        Select Case Me.GridLayers.ActiveCell.Column.Key

            Case "AliasName"
                Me.StatusBar.Panels.Item("Status").Text = "Sélectionnez un Alias dans la liste ou spécifiez un Filtre Ex: EU_*"

            Case "AliasGroupeName"
                Me.StatusBar.Panels.Item("Status").Text = "Sélectionnez un Groupe d'Alias dans la liste ou spécifiez un Filtre Ex: EAU*"

            Case "LayerName"
                Me.StatusBar.Panels.Item("Status").Text = "Sélectionnez un Calque dans la liste ou spécifiez un Filtre Ex: EU*"

        End Select

    End Sub
    ''' <summary>
    ''' Restores the general instruction once any cell leaves edit mode, undoing the column hint set
    ''' on entry.
    ''' </summary>
    Private Sub GridLayers_AfterExitEditMode(sender As Object, e As EventArgs) Handles GridLayers.AfterExitEditMode

        Me.StatusBar.Panels.Item("Status").Text = "Sélectionnez dans la liste un groupe, et éditer la liste des Calques,Alias et Groupe d'Alias ..."

    End Sub

    '==========================================================================================================
    '== GRILLE DES LAYERS - Suppression des calques
    Private Sub GridLayers_BeforeRowsDeleted(sender As Object, e As BeforeRowsDeletedEventArgs) Handles GridLayers.BeforeRowsDeleted

        ' Turns off the grid's own confirmation so only the prompt below is shown.
        e.DisplayPromptMsg = False

        ' The count in the message is the number of rows about to be deleted, for example 3
        ' selected rows give "supprimer 3 Calque(s)"; Button2 makes No the default answer.
        Dim Reponse As System.Windows.Forms.DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer " + e.Rows.Length.ToString + " Calque(s) ?.", "Supprimer",
                           System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question,
                           System.Windows.Forms.MessageBoxDefaultButton.Button2)

        ' Si NO
        If Reponse = System.Windows.Forms.DialogResult.No Then

            ' Cancelling keeps every selected row; answering Yes lets the grid delete them all.
            e.Cancel = True

        End If

    End Sub

    '==========================================================================================================
    '== GRILLE DES LAYERS - Validation de la ligne après choix du type
    Private Sub GridLayers_AfterCellListCloseUp(sender As Object, e As CellEventArgs) Handles GridLayers.AfterCellListCloseUp

        ' Only the type list triggers a commit; closing the list of any other column leaves the
        ' row in edit.
        If e.Cell.Column.Key = "ItemUse" Then

            ' Commits the row as soon as a type is chosen, so the new ItemUse reaches the data
            ' source without the user leaving the row.
            e.Cell.Row.Update()

        End If

    End Sub

    ''' <summary>
    ''' Same handling as GridGroupe_Error: data errors are logged, cancelled and reported in a
    ''' message box, mask errors are only logged with the beep silenced, and other errors are
    ''' cancelled and logged.
    ''' </summary>
    Private Sub GridLayers_Error(sender As Object, e As ErrorEventArgs) Handles GridLayers.Error

        ' A non-nullable target such as AliasGroupeName left empty on commit is reported through
        ' this branch.
        If e.ErrorType = ErrorType.Data Then

            Console.WriteLine("Data Error: Error text = " + e.DataErrorInfo.ErrorText)

            If Not e.DataErrorInfo.Exception Is Nothing Then
                Console.WriteLine("Data Error: Exception type = " + e.DataErrorInfo.Exception.GetType().Name)
            Else
                Console.WriteLine("Data Error: No Exception.")
            End If

            If Not e.DataErrorInfo.Cell Is Nothing Then
                Console.WriteLine("DataError: Cell's column key = " + e.DataErrorInfo.Cell.Column.Key)
            Else
                Console.WriteLine("DataError: No cell.")
            End If

            If Not e.DataErrorInfo.Row Is Nothing Then
                Console.WriteLine("DataError: Index of the row involved = " + CStr(e.DataErrorInfo.Row.Index))
            Else
                Console.WriteLine("DataError: No row.")
            End If

            Console.Write("DataError: Source of the error is ")

            ' For a RowAdd failure, for instance a new row missing a required value, the log ends
            ' with "Row adding.".
            Select Case (e.DataErrorInfo.Source)

                Case DataErrorSource.CellUpdate

                    If Not e.DataErrorInfo.InvalidValue Is Nothing Then
                        Console.WriteLine("Cell updating with invalid value of " + e.DataErrorInfo.InvalidValue.ToString())
                    Else
                        Console.WriteLine("Cell updating.")
                    End If
                    Exit Select

                Case DataErrorSource.RowAdd
                    Console.WriteLine("Row adding.")
                Case DataErrorSource.RowDelete
                    Console.WriteLine("Row deleting.")
                Case DataErrorSource.RowUpdate
                    Console.WriteLine("Row updating.")
                Case DataErrorSource.Unknown
                    Console.WriteLine("Unknown.")
                    Exit Select
            End Select

            ' Cancelling replaces the grid's default dialog with the message below and keeps the
            ' user on the row being edited.
            e.Cancel = True

            System.Windows.Forms.MessageBox.Show(Me, "Entrez une valeur Valide !." & vbCrLf & vbCrLf & "Détail : " + e.ErrorText, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else

            ' Mask errors do not arise from the layer columns configured above, which set no input
            ' mask, but are handled the same way if one occurs.
            If e.ErrorType = ErrorType.Mask Then

                Console.WriteLine("Mask Error: Invalid text = " + e.MaskErrorInfo.InvalidText)
                Console.WriteLine("Mask Error: Character position = " + CStr(e.MaskErrorInfo.StartPos))

                ' Only the beep is suppressed; the grid still rejects the character.
                e.MaskErrorInfo.CancelBeep = True
            Else

                ' Other error kinds are cancelled silently for the user, with the text sent only
                ' to the console.
                e.Cancel = True

                Console.WriteLine("Unknown error occured with the error message of: " + e.ErrorText)

            End If

        End If

    End Sub

#End Region


End Class
