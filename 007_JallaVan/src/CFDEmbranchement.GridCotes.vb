' Sets up, validates and saves a grid of dimension records that shows only rows of category TE.
' SetDatas fills Ds_Cotes through daCotes, filters it through the binding source BDsAcDatas, and
' binds that source to GridCotes, whose columns GridCotesInitBand_0 lays out. Cell edits go
' through GridCotes_BeforeCellUpdate, which checks ranges and keeps the form fields m_X1, m_X3 and
' m_H0 consistent. Row commits, confirmed deletions and successful bindings set DataChanged, which
' turns the navigator's save button on and off. Saving runs UpdateDatas to send only changed rows
' back through daCotes, while a row double-click copies a row's measurements into the form fields
' and calls SetValues. Option Compare Text makes every string comparison in the file ignore case,
' including the Select Case tests on column keys and toolbar item names.
Option Compare Text

Imports TelreNex

Partial Public Class CFDEmbranchement
    Inherits System.Windows.Forms.Form

#Region " Constantes MDeLaGrid "

    ''' <summary>
    ''' Default for the hidden Catégorie column; the BDsAcDatas filter in SetDatas uses the same
    ''' literal 'TE', so if the two ever differ, rows added with this default no longer match the
    ''' filter and drop out of the grid.
    ''' </summary>
    Private Const TE_CATEGORIE As String = "TE"
#End Region

#Region " Initialisation Grid "
    ''' <summary>
    ''' Lays out band 0 column by column (visibility, caption, edit mode, filtering, width, default
    ''' value), then sets the band-wide Override for adding, deleting, row selectors and the filter
    ''' row. Each key passed to Columns must be a column of the bound mCsl_Cotes table. The defaults
    ''' for Materiel and Type are copied from m_DefMateriel and m_DefType at the moment this runs;
    ''' changing those fields later has no effect on the grid unless the column default is assigned
    ''' again, as the BtnDefValues case does.
    ''' </summary>
    Private Sub GridCotesInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
        ' --- Pas d'entête de colonne ------------------------------------------
        GridBand.HeaderVisible = False

        ' Caption and colours are set even though HeaderVisible is False just above, so they only
        ' show if the band header is made visible.
        With GridBand
            .Header.Caption = "Cotes Embranchements"

            ' --- Mise en situation ------------------------------------------------
            .Header.Appearance.BackColor = Color.FromArgb(255, 128, 255)
            .Header.Appearance.BackColor2 = Color.FromArgb(255, 192, 255)
        End With
        ' --- Init UserCréate (Visible = True pour voir l'utilitée !) ----------
        With GridBand.Columns("Create")
            ' Hidden, but its default still fills every new row, so each record added from this
            ' grid carries USER in Create.
            .Hidden = True

            .Header.Caption = "User Create"

            ' --- Defaut value = USER ----------------------------------------------
            .DefaultCellValue = "USER"
        End With


        With GridBand.Columns("Catégorie")
            ' Hidden and read-only; the only way this grid gives it a value is the TE default on
            ' new rows.
            .Hidden = True
            .Header.Caption = "Catégorie"

            ' --- Editable -------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

            ' --- Width -----------------------------------------------------------
            .Width = 75

            ' --- Defaut value = TE -----------------------------------------------
            .DefaultCellValue = TE_CATEGORIE
        End With

        ' --- Info Materiel -----------------------------------------------------
        With GridBand.Columns("Materiel")
            ' Materiel, Type, NoArticle, Dimension, d, d1 and X2 are the only columns left
            ' visible; the rest stay hidden but keep their edit settings, so making one visible
            ' also makes it editable and subject to GridCotes_BeforeCellUpdate.
            .Hidden = False

            .Header.Caption = "Materiel"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            ' Filtering is allowed here, on Catégorie and on Type; every other column sets it to
            ' False, and that column-level value overrides the band-wide True set in the Override
            ' block.
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

            ' --- Width -----------------------------------------------------------
            .Width = 100

            ' --- Defaut value = Materiel par défaut ---------------------------
            .DefaultCellValue = m_DefMateriel
        End With
        ' Its default is the m_DefType value current when the layout runs, later replaceable
        ' through the BtnDefValues button.
        With GridBand.Columns("Type")
            .Hidden = False

            .Header.Caption = "Type"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

            ' --- Width -----------------------------------------------------------
            .Width = 120

            ' --- Defaut value = Type par défaut -------------------------------
            .DefaultCellValue = m_DefType
        End With
        ' Free text, but GridCotes_BeforeCellUpdate still checks any numeric entry here, so typing
        ' -3 is refused as a negative value.
        With GridBand.Columns("NoArticle")
            .Hidden = False
            .Header.Caption = "No Article"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 100

            ' --- Defaut value = "" --------------------------------------------
            .DefaultCellValue = ""
        End With
        ' Numeric text typed into this column is also rejected by GridCotes_BeforeCellUpdate when
        ' it is negative.
        With GridBand.Columns("Dimension")
            .Hidden = False
            .Header.Caption = "Dimension"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 100

            ' --- Defaut value = "" --------------------------------------------
            .DefaultCellValue = ""
        End With

        ' --- Diamètre ----------------------------------------------------------
        With GridBand.Columns("d")
            ' Key "d" is shown with the caption Diamètre; GridCotes_DoubleClickRow reads it into
            ' m_D.
            .Hidden = False
            .Header.Caption = "Diamètre"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 75

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With

        ' --- Diamétre 1 ---------------------------------------------------------
        With GridBand.Columns("d1")
            ' Read into m_D1 by GridCotes_DoubleClickRow.
            .Hidden = False
            .Header.Caption = "d1"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With

        ' --- A -------------------------------------------
        With GridBand.Columns("A")
            ' Hidden and not read by any code in this file; its default of 0 is still written into
            ' new rows.
            .Hidden = True
            .Header.Caption = "A"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With

        ' --- X1 -------------------------------------------
        With GridBand.Columns("X1")
            ' Hidden; editing X1 changes m_H0 to the new X1 plus m_X3, and a row double-click
            ' loads this cell into m_X1.
            .Hidden = True
            .Header.Caption = "X1"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With
        ' --- X2 -------------------------------------------
        With GridBand.Columns("X2")
            ' The only visible X column; its value is loaded into m_X2 on double-click and is only
            ' checked for being non-negative.
            .Hidden = False
            .Header.Caption = "X2"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With
        ' --- X3 -------------------------------------------
        With GridBand.Columns("X3")
            ' Hidden; with X1 it defines the sum m_X1 + m_X3 that an H0 entry must match.
            .Hidden = True
            .Header.Caption = "X3"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With

        ' --- H0 -------------------------------------------
        With GridBand.Columns("H0")
            ' Key H0 is captioned "H"; GridCotes_BeforeCellUpdate accepts a new value only when it
            ' equals m_X1 + m_X3.
            .Hidden = True
            .Header.Caption = "H"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With
        ' --- h -------------------------------------------
        With GridBand.Columns("h")
            ' Key "h" is a separate column from "H0": Option Compare Text matches case only, not
            ' length, so Case "H0" never catches it and it falls under the non-negative check.
            .Hidden = True
            .Header.Caption = "h"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With
        ' --- h1 -------------------------------------------
        With GridBand.Columns("h1")
            .Hidden = True
            .Header.Caption = "h1"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With

        ' --- K1 -------------------------------------------
        With GridBand.Columns("K1")
            ' K1, K2 and K3 are hidden, default to 0 and are only subject to the non-negative
            ' check; no code in this file reads them.
            .Hidden = True
            .Header.Caption = "K1"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With
        ' --- K2 -------------------------------------------
        With GridBand.Columns("K2")
            .Hidden = True
            .Header.Caption = "K2"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With
        ' --- K3 -------------------------------------------
        With GridBand.Columns("K3")
            .Hidden = True
            .Header.Caption = "K3"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With

        ' --- r -------------------------------------------
        With GridBand.Columns("r")
            ' Key "r" shows as Rayon; hidden and only checked for negatives.
            .Hidden = True
            .Header.Caption = "Rayon"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 0 ---------------------------------------------
            .DefaultCellValue = 0
        End With

        ' --- Angle -------------------------------------------
        With GridBand.Columns("Angle")
            ' Default 45 sits on the upper edge of the -45 to 45 range that
            ' GridCotes_BeforeCellUpdate accepts; it is the only column with a signed range.
            .Hidden = True
            .Header.Caption = "Angle"

            ' --- Editable ---------------------------------------------------------
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText

            ' --- Other -----------------------------------------------------------
            .CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ' --- Width -----------------------------------------------------------
            .Width = 50

            ' --- Defaut value = 45 --------------------------------------------
            .DefaultCellValue = 45
        End With

        ' Band-wide defaults; the column blocks above override them where they set the same
        ' property, as AllowRowFiltering shows.
        With GridBand.Override
            .AllowDelete = Infragistics.Win.DefaultableBoolean.True

            ' The template add row stays fixed at the bottom; clicking it starts a new row filled
            ' with the column defaults above.
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom

            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            ' Rows size to their content, up to five lines of text.
            .RowSizingAutoMaxLines = 5

            ' --- Selecteur de lignes active ---------------------------------------
            .RowSelectors = Infragistics.Win.DefaultableBoolean.True

            ' --- Selecteur de style visible ---------------------------------------
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand

            ' --- Zone Selecteur active --------------------------------------------
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement

            ' --- Message Template si template ajouter -----------------------------
            .TemplateAddRowPrompt = "Click ici pour un nouvel Embranchement..."
            ' Prompt shown in the empty template row until the user clicks it.
            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText

            ' --- Message Template si ajouter --------------------------------------
            .AddRowAppearance.BackColor = Color.LightYellow
            ' Colours for a row that is being added, once it has left the template state.
            .AddRowAppearance.ForeColor = Color.Blue

            ' --- Separateur de ligne ----------------------------------------------------
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            ' Draws a maroon separator between the fixed rows, which include the fixed add row,
            ' and the ordinary data rows.
            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

            ' --- Grille Filtrable -------------------------------------------------
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

            ' --- Extensible -------------------------------------------------------
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            ' Filtering goes through a filter row above the data; only the Catégorie, Materiel and
            ' Type cells of that row accept input, because every other column turns filtering off.
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.Default

            ' --- Boutons de type filter -------------------------------------------
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
            .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand
            ' Each filter cell offers only the Equals operator and starts on it, so a filter keeps
            ' rows whose value matches the chosen operand exactly.
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Equals

            ' --- Prompte si filter --------------------------------------------
            .FilterRowPrompt = ""

        End With
    End Sub
#End Region

#Region " GridEvents "
    ''' <summary>
    ''' Replaces the grid's own delete prompt with a Yes/No question that names the row count, e.g.
    ''' "supprimer 3 Enregistrement(s)", with No as the default button. Deleting through the
    ''' navigator's delete button calls DeleteSelectedRows and passes through here too.
    ''' </summary>
    Private Sub GridCotes_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridCotes.BeforeRowsDeleted
        ' --- Pas de Prompte --------------------------------------------------------
        e.DisplayPromptMsg = False

        ' --- Autorise la suppression -----------------------------------------------
        Select Case MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Enregistrement(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            ' The flag is set before the rows are removed, which enables the save button so the
            ' deletion can be written by UpdateDatas.
            Case Windows.Forms.DialogResult.Yes

                ' --- Marque les données comme modiées ----------------------------------
                DataChanged = True

            Case Windows.Forms.DialogResult.No
                ' Cancelling leaves all the selected rows in place.
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' Validates numeric edits in two passes. Values that are Nothing or not numeric (text, DBNull)
    ''' pass unchecked. Pass one checks ranges: Angle must lie within -45..45, every other column
    ''' must be non-negative. Pass two checks consistency against the form fields, not the row's
    ''' cells: with m_X1 = 10 and m_X3 = 5, H0 = 15 is accepted and 14 refused, and setting X1 to 12
    ''' makes m_H0 = 17 without touching the H0 cell.
    ''' </summary>
    Private Sub GridCotes_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridCotes.BeforeCellUpdate
        Dim v_NewValue As Double
        Dim L_Row As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row

        ' --- Check la valeur si elle est numériques -------------------------------------
        If e.NewValue Is Nothing OrElse Not IsNumeric(e.NewValue) Then Exit Sub

        ' --- Update ? --------------------------------------------------------------------
        v_NewValue = Convert.ToDouble(e.NewValue)
        ' Keys are compared without case because of Option Compare Text.
        Select Case e.Cell.Column.Key
            Case "Angle"
                ' Bounds are inclusive: 45 and -45 pass, 45.5 or -45.5 are refused.
                If v_NewValue > 45 Then
                    MessageBox.Show("Valeur positive trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
                If v_NewValue < -45 Then
                    MessageBox.Show("Valeur négative trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            ' Covers every other column, including text columns such as NoArticle or Materiel when
            ' the new text happens to be numeric.
            Case Else
                ' --- La valeur est un Double (Y compris H0 et h) ! -------------------------
                ' --- Check si value negative --------------------------------------------
                If v_NewValue < 0 Then
                    MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
        End Select
        ' Once pass one has refused the value, the consistency checks are skipped so only one
        ' error message is shown.
        If e.Cancel Then Exit Sub

        ' --- Contrôle les données ----------------------------------------------------------
        Select Case e.Cell.Column.Key
            Case "H0"
                ' Exact floating-point equality: a sum such as 10.1 + 5.2 may differ in its last
                ' bits from a typed 15.3 and be refused.
                If v_NewValue <> (m_X1 + m_X3) Then
                    MessageBox.Show("Cette valeur doit être égal à <X1 + X3> !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If
            Case "X1"
                ' --- Ajuste la Hauteur <X1 + X3> --------------------------------------------------
                If (v_NewValue + m_X3) <> m_H0 Then
                    ' Only the field changes; the row's H0 cell keeps its old value, so a later H0
                    ' entry is compared against this new total.
                    m_H0 = v_NewValue + m_X3
                End If
            Case "X3"
                ' --- Ajuste la Hauteur <X1 + X3> -------------------------------------------------
                If (v_NewValue + m_X1) <> m_H0 Then
                    ' Mirror of the X1 case: the new X3 plus m_X1 becomes the expected H0.
                    m_H0 = v_NewValue + m_X1
                End If
        End Select
    End Sub

    Private Sub GridCotes_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridCotes.AfterCellUpdate


    End Sub

    Private Sub GridCotes_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridCotes.AfterSelectChange

    End Sub

    ''' <summary>
    ''' Runs when a row's edits are committed to the data source, e.g. on leaving the row or on
    ''' UpdateData, and enables the save button.
    ''' </summary>
    Private Sub GridCotes_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridCotes.AfterRowUpdate
        ' --- Marque les données comme modiées ----------------------------------
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Works from ActiveRow and never reads its arguments, which is what lets the BtnSetValues
    ''' button call it with e = Nothing.
    ''' </summary>
    Private Sub GridCotes_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridCotes.DoubleClickRow
        Dim L_Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        ' No active row means nothing to load; this also covers a button click made before any row
        ' is chosen.
        If GridCotes.ActiveRow Is Nothing Then Exit Sub
        L_Row = GridCotes.ActiveRow
        ' The add row and the filter row carry no stored record, so their cells are not copied.
        If L_Row.IsAddRow Or L_Row.IsFilterRow Then Exit Sub

        ' Each cell goes through MelviBex.CsStringConverter.ConvertDBNull(Of Double) before it is
        ' stored, so the fields get Double values even where the grid holds DBNull.
        m_Angle = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(L_Row.Cells("Angle").Value)
        m_D = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(L_Row.Cells("d").Value)
        m_D1 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(L_Row.Cells("d1").Value)
        ' Overwrites m_H0 with the row's stored H0, which resets the value that H0, X1 and X3
        ' edits are then checked against.
        m_H0 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(L_Row.Cells("H0").Value)
        m_X1 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(L_Row.Cells("X1").Value)
        m_X2 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(L_Row.Cells("X2").Value)
        m_X3 = MelviBex.CsStringConverter.ConvertDBNull(Of Double)(L_Row.Cells("X3").Value)
        ' Called only after all seven fields are assigned, so SetValues sees one row's values
        ' rather than a mix.
        SetValues()
        ' Brings the first tab to the front after the values have been pushed.
        Tab.Tabs(0).Selected = True

    End Sub
#End Region

#Region " Update datas "
    ''' <summary>
    ''' Mets à jours les datas
    ''' </summary>
    ''' <remarks></remarks>
    Private Function UpdateDatas() As Boolean
        ' Commits any cell still being edited in the grid, then the current BDsAcDatas edit, and
        ' sends only the changed rows through daCotes. It returns True when there is nothing to
        ' save or the update succeeded, and False when the changes hold row errors. When an
        ' exception is caught the Catch block has no Return, so the function returns Boolean's
        ' default, False. The save button uses this result to decide whether DataChanged stays
        ' set.
        Dim L_DsCol As DsAcDatas

        ' --- Init -----------------------------------------------------
        Try
            ' --- Validate la grille -----------------------------------
            GridCotes.UpdateData()

            ' --- Validate les données brutes --------------------------
            Me.BDsAcDatas.EndEdit()

            ' --- Récupére les data modifier avant update --------------
            If Me.Ds_Cotes.HasChanges = False Then
                ' No changes counts as success, so the save handler clears DataChanged.
                Return True
            End If

            ' GetChanges returns a copy of only the added, modified and deleted rows of the whole
            ' dataset, including rows hidden by the TE filter.
            L_DsCol = CType(Me.Ds_Cotes.GetChanges, DsAcDatas)

            ' --- Check si erreur avant update -------------------------
            If L_DsCol.HasErrors = True Then
                ' Row errors in the copy stop the save before anything reaches daCotes; the
                ' changes stay pending in Ds_Cotes.
                MessageBox.Show("Erreur lors de l'enregistrement des données !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' --- Update datas -----------------------------------------
            daCotes.Update(L_DsCol)
            ' --- AcceptChange datas ---------------------------------------------------------
            Ds_Cotes.AcceptChanges()
            ' AcceptChanges runs on Ds_Cotes itself, not on the copy that was sent, so the
            ' originals are marked unchanged and the next save does not send them again.
            Return True
        Catch Ex As Exception
            ' The pending changes in Ds_Cotes are left as they were, so a later save tries them
            ' again.
            MessageBox.Show("Erreur lors de l'enregistrement des données !." & vbCrLf & Ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
#End Region

#Region " Accés Datas "
    ''' <summary>
    ''' Définition des datas du navigateur textile
    ''' </summary>
    Private Sub SetDatas()
        ' --- Init -----------------------------------------------------
        CnDatas = New CsDatasOleDbConnection(True)

        ' --- Accés aux datas du navigateur textile --------------------
        Try
            ' --- Quel database process ------------------------------------------------------
            If CnDatas.DataBaseIsValid = True Then
                ' --- Read datas -----------------------------------------------------------------
                daCotes.Fill(Ds_Cotes.mCsl_Cotes)

                ' Binding happens only after the table is filled and only when
                ' CnDatas.DataBaseIsValid is True; otherwise the grid stays unbound and no message
                ' is shown.
                With BDsAcDatas
                    .DataMember = "mCsl_Cotes"
                    .DataSource = Ds_Cotes
                    ' Only TE rows are shown; new rows stay visible because the Catégorie column
                    ' defaults to TE_CATEGORIE.
                    .Filter = "Catégorie ='TE'"
                End With

                With GridCotes
                    ' DataMember is empty because BDsAcDatas already selects mCsl_Cotes; binding
                    ' the grid to the binding source, not the dataset, is what applies the TE
                    ' filter and makes its EndEdit and CancelEdit act on the grid's rows.
                    .DataMember = ""
                    .DataSource = BDsAcDatas

                End With
            End If
        Catch Ex As Exception
            ' Any failure during fill or binding is shown to the user and the form stays open.
            MessageBox.Show("Erreur de datas" & vbCrLf & vbCrLf & Ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region " Control Datas "
    ''' <summary>
    ''' Set or Get données modifiées
    ''' </summary>
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal Value As Boolean)
            ' Keeps the save button's Enabled state equal to the flag, so the button is available
            ' exactly while unsaved changes are flagged.
            m_DataChanged = Value
            ' --- Quel données -----------------------------------------
            If BindingNavigatorSaveItem.Enabled <> m_DataChanged Then
                BindingNavigatorSaveItem.Enabled = m_DataChanged
            End If
        End Set
    End Property

    ''' <summary>
    ''' Prise en compte des changements dans tous les contrôles databindé lié à la source de données
    ''' </summary>
    Private Sub BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BDsAcDatas.BindingComplete
        ' --- Status complete ----------------------------------------------
        If e.BindingCompleteContext = BindingCompleteContext.DataSourceUpdate AndAlso _
            (e.BindingCompleteState = BindingCompleteState.Success And _
            Not e.Binding.Control.BindingContext.IsReadOnly) Then
            ' Only a successful write from a bound control into the data source counts as a
            ' change, and only when that control's BindingContext is not read-only.
            DataChanged = True
        End If

        ' Any state other than Success, whether the value was going to or coming from the control,
        ' shows the binding's error text.
        If Not e.BindingCompleteState = BindingCompleteState.Success Then
            MessageBox.Show("partNumberBinding: " & e.ErrorText)
        End If
    End Sub

#End Region

#Region " Event en click Bouton Navigator "
    ''' <summary>
    ''' Dispatches on the clicked item's Name; the comparison ignores case because of Option Compare
    ''' Text.
    ''' </summary>
    Private Sub NavigatorTexte_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BindingNavigator.ItemClicked
        ' --- Quel bouton est cliquer ----------------------------------
        Select Case e.ClickedItem.Name
            ' Setting DeleteItem to Nothing removes the navigator's own delete handling for good,
            ' so after the first click only this code deletes: it commits the pending edit and
            ' deletes the rows selected in the grid, which raises the confirmation in
            ' GridCotes_BeforeRowsDeleted.
            Case "BindingNavigatorDeleteItem"
                ' --- Une erreur se produit lors du clique sur le bouton move Last ----------
                ' --- C'est forcément du à la gestion du Deleting ---------------------------
                ' --- Désactive l'item Delete -----------------------------------------------
                BindingNavigator.DeleteItem = Nothing
                Me.BDsAcDatas.EndEdit()
                GridCotes.DeleteSelectedRows()

            ' Same pattern for adding: the navigator's own add handling is removed, and the new
            ' row is added through band 0 of the grid rather than directly through the binding
            ' source.
            Case "BindingNavigatorAddNewItem"

                ' --- Une erreur se produit lors du clique sur le bouton AddNew ----------
                ' --- C'est forcément du à la gestion de l'Adding ---------------------------
                ' --- Désactive l'item AddNew -----------------------------------------------
                BindingNavigator.AddNewItem = Nothing
                Me.BDsAcDatas.EndEdit()
                GridCotes.DisplayLayout.Bands(0).AddNew()

            ' A failed save leaves DataChanged True so the save button stays enabled; the sort is
            ' then refreshed so the rows reorder after the update.
            Case "BindingNavigatorSaveItem"

                ' --- Validation des datas ----------------------------------------------
                If UpdateDatas() Then DataChanged = False Else DataChanged = True

                ' --- Reorder datas -----------------------------------------------------
                GridCotes.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)

            ' Stores the active row's Materiel and Type as the defaults for the next new rows,
            ' both in the fields and directly on the grid columns, since GridCotesInitBand_0 only
            ' copied the old field values.
            Case "BtnDefValues"
                If GridCotes.ActiveRow Is Nothing Then Exit Sub
                With GridCotes.ActiveRow
                    If Not .IsAddRow And Not .IsFilterRow Then
                        ' Text is the displayed cell text, not the underlying Value, so the
                        ' default is the string the user sees.
                        m_DefMateriel = .Cells("Materiel").Text
                        m_DefType = .Cells("Type").Text
                        GridCotes.DisplayLayout.Bands(0).Columns("Materiel").DefaultCellValue = m_DefMateriel
                        GridCotes.DisplayLayout.Bands(0).Columns("Type").DefaultCellValue = m_DefType
                    End If
                End With

            ' Passing Nothing is only valid while GridCotes_DoubleClickRow ignores its arguments;
            ' if it ever reads e, this call breaks.
            Case "BtnSetValues"
                ' The same steps as a row double-click.
                GridCotes_DoubleClickRow(GridCotes, Nothing)
        End Select
    End Sub
#End Region

#Region " Fast Update"
    ''' <summary>
    ''' Annule le dernier changement
    ''' </summary>
    Private Sub CancelEdit()
        ' --- Annule les derniéres modifications -------------------------------
        BDsAcDatas.CancelEdit()
    End Sub

#End Region

End Class
