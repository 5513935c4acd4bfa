' Configures and handles events for three UltraWinGrid grids on the client form: GridClient,
' GridContacts and GridObjet. The InitializeLayout handlers of GridContacts and GridObjet add a
' client-name column, apply column settings through their InitBand helpers, then apply shared
' appearance and a saved column state. Their InitializeRow handlers fill that column by looking up
' each row's NoClient in Ds_Datas through GetClientName. GridClient's handlers keep postal code
' and town in step through the CbCodePostal and CbVille combo editors, prefill Tel and Fax on new
' band 1 rows, refuse an empty Nom, confirm deletions, and record the selected NoAffaire. Option
' Compare Text makes this file's string comparisons, the Select Case on column keys included,
' case-insensitive.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports SSAwInfragisticsShared.CsApparence

Partial Public Class CFClient
    Inherits System.Windows.Forms.Form

#Region "Champs privés"
#End Region

#Region "Propriétés publiques de la classe "
#End Region

    '%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
    Private Sub GridClientInitBand_2(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Initialise les propriétés de la bande du Grid
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        With GridBand
            ' This band has the same columns and combo editors as GridObjetInitBand. Here,
            ' however, rows can be deleted, and new ones are typed into a fixed add row at the
            ' bottom.
            .HeaderVisible = True

            ' Spécifie le texte dans le header pour cette bande
            '-------------------------------------------------------------------------------------

            ' set the header caption
            .Header.Caption = "Liste des Objets / NoAffaires"

            ' set the header default appearance
            .Header.Appearance.BackColor = Color.FromArgb(255, 128, 255)
            .Header.Appearance.BackColor2 = Color.FromArgb(255, 192, 255)

            ' Unlike GridObjetInitBand, the business number column here keeps the raw key as its
            ' caption and is narrower, 75 pixels instead of 100. Filtering is turned off on it and
            ' on NoClient.
            With .Columns("NoAffaire")
                .Hidden = False
                .Header.Caption = "NoAffaire"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 75
            End With
            With .Columns("NoClient")
                .Hidden = True
                .Header.Caption = "NoClient"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 65
            End With
            With .Columns("Objet")
                .Hidden = False
                .Header.Caption = "Objet"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 200
            End With
            With .Columns("Adresse")
                .Hidden = False
                .Header.Caption = "Adresse"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 200
            End With
            With .Columns("CodePostal")
                .Hidden = False
                .Header.Caption = "CP"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                ' CbCodePostal and CbVille serve as drop-down editors here and in
                ' GridObjetInitBand. GridClient_AfterCellUpdate reads their SelectedRow to fill
                ' the partner column, so these editor assignments are what make the postal code
                ' and town autofill work.
                .EditorComponent = CbCodePostal
                .Width = 75
            End With
            With .Columns("Ville")
                .Hidden = False
                .Header.Caption = "Ville"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .EditorComponent = CbVille
                .Width = 200
            End With
            With .Columns("Canton")
                .Hidden = True
                .Header.Caption = "Canton"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 50
            End With


            ' These overrides differ from GridObjetInitBand in allowing deletion and in using a
            ' fixed add row at the bottom. That add row is why the prompt text and the template
            ' and add-row appearances below are set here and nowhere else in this file.
            With .Override
                .AllowDelete = DefaultableBoolean.True
                .AllowAddNew = AllowAddNew.FixedAddRowOnBottom
                .RowSizing = RowSizing.AutoFree
                .RowSizingAutoMaxLines = 5
                .RowSelectors = DefaultableBoolean.True
                .RowSelectorStyle = HeaderStyle.WindowsXPCommand
                .RowSizing = RowSizing.AutoFree
                .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
                .TemplateAddRowPrompt = "Click ici pour un nouvel Objet..."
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
        End With
    End Sub

    ''' <summary>
    ''' Runs after any GridClient cell is committed. When the edited cell is a postal code or town,
    ''' it copies the matching value from the combo's selected row into the other column of the same
    ''' grid row. Every committed edit, whatever its column, marks the form data as changed.
    ''' </summary>
    Private Sub GridClient_AfterCellUpdate(ByVal sender As Object, ByVal e As CellEventArgs) Handles GridClient.AfterCellUpdate
        '============================================================================
        'Mise à jour d'une cellule du Grid et Met à jour la table des rows
        '============================================================================
        Dim Row As UltraGridRow
        Dim Key As String

        Row = e.Cell.Row
        ' Writing into the other cell would raise AfterCellUpdate again for that column and copy a
        ' value back the other way. Turning off all grid events first stops that loop, so this
        ' handler never runs for its own writes.
        GridClient.EventManager.AllEventsEnabled = False
        Key = e.Cell.Column.Key

        ' Only the CodePostal and Ville keys have a case. Edits to any other column skip straight
        ' to re-enabling events and setting DataChanged.
        Select Case Key
            Case "CodePostal"
                Dim CpRow As UltraGridRow
                Dim Ville As String
                'Si le code postal est saisie alors rechercher la ville du code postal
                'dans la liste de CB et alimenter la colonne ville
                CpRow = CbCodePostal.SelectedRow
                If Not CpRow Is Nothing Then
                    ' A combo can still hold a SelectedRow that is no longer selected, for example
                    ' after the user types a value that is not in the list. Requiring Selected
                    ' means only a value actually picked from the list triggers the autofill.
                    If CpRow.Selected Then
                        Ville = CpRow.Cells("Ville").Text
                        ' An empty town in the combo's row leaves the grid's Ville cell as it was
                        ' instead of clearing it. For example, picking a postal code whose combo
                        ' row has Ville text "X" sets this row's Ville to "X".
                        If Ville <> "" Then
                            Row.Cells("Ville").Value = Ville
                        End If
                    End If
                End If
            Case "Ville"
                Dim VilleRow As UltraGridRow
                Dim CodePostal As String
                'Si la ville est saisie alors rechercher le code postal
                'dans la liste de CB et alimenter la colonne code postal
                VilleRow = CbVille.SelectedRow
                If Not VilleRow Is Nothing Then
                    If VilleRow.Selected Then
                        ' Mirror of the postal code case: the postal code text of the town picked
                        ' in CbVille is copied into the row only when it is not empty.
                        CodePostal = VilleRow.Cells("CodePostal").Text
                        If CodePostal <> "" Then
                            Row.Cells("CodePostal").Value = CodePostal
                        End If
                    End If
                End If
        End Select

        ' Events come back on only after both possible writes, so the next user edit is handled
        ' normally.
        GridClient.EventManager.AllEventsEnabled = True
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Pairs with GridClient_BeforeRowInsert. Once the new row exists it has already taken its
    ''' defaults, so the Tel and Fax defaults of band 1 are reset to empty strings. Rows added later
    ''' by other means then do not inherit the form's phone values.
    ''' </summary>
    Private Sub GridClient_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridClient.AfterRowInsert
        Dim Bande As Infragistics.Win.UltraWinGrid.UltraGridBand

        Bande = GridClient.DisplayLayout.Bands(1)

        ' The band is always index 1, whatever band the insert happened in, so the grid layout
        ' must contain a second band with Tel and Fax columns.
        Bande.Columns.Item("Tel").DefaultCellValue = ""
        Bande.Columns.Item("Fax").DefaultCellValue = ""

    End Sub

    ''' <summary>
    ''' Validates edits before they are committed. Setting Cancel rejects the new value and keeps
    ''' the old one.
    ''' </summary>
    Private Sub GridClient_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridClient.BeforeCellUpdate
        'N'accepte pas la valeur vide pour le champ Nom
        If Not e.NewValue Is Nothing Then
            If e.Cell.Column.Key = "Nom" Then
                ' A Nothing value is let through by the outer test. DBNull.Value converts to an
                ' empty string, so clearing Nom to DBNull is rejected along with an empty text.
                If e.NewValue.ToString = "" Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs just before a row is inserted. It sets the default cell values of band 1's Tel and Fax
    ''' columns to the form's ChpTel and ChpFax fields. The new row therefore starts with the
    ''' client's phone and fax, and GridClient_AfterRowInsert clears those defaults again.
    ''' </summary>
    Private Sub GridClient_BeforeRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowInsertEventArgs) Handles GridClient.BeforeRowInsert
        Dim Bande As Infragistics.Win.UltraWinGrid.UltraGridBand

        Bande = GridClient.DisplayLayout.Bands(1)

        Bande.Columns.Item("Tel").DefaultCellValue = ChpTel.Value
        Bande.Columns.Item("Fax").DefaultCellValue = ChpFax.Value

    End Sub

    ''' <summary>
    ''' Replaces the grid's own deletion prompt with a Yes/No dialog whose default button is No.
    ''' Pressing Enter therefore keeps the rows.
    ''' </summary>
    Private Sub GridClient_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridClient.BeforeRowsDeleted
        '============================================================================
        'Supprimer une Row du Grid et Supprime la table des rows

        'Affichage par défaut d'une message de confirmation
        e.DisplayPromptMsg = False

        ' The count in the message comes from the rows being deleted; selecting three rows shows
        ' "Voulez-vous vraiment supprimer 3 Enregistrement(s) ?.".
        Dim Resultat As DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Enregistrement(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        ' DataChanged is raised only when deletion is confirmed, so a cancelled deletion leaves
        ' the flag as it was.
        If Resultat = System.Windows.Forms.DialogResult.Yes Then
            DataChanged = True
        End If

        ' Cancel aborts the whole batch. The dialog offers no third button, so every other answer
        ' proceeds with the deletion.
        If System.Windows.Forms.DialogResult.No = Resultat Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Each selection change first clears m_NoAffaire and enables BtnOK. A business number is then
    ''' taken from the first selected row, but only when that row's band has a NoAffaire column.
    ''' Selecting a row from a band without that column, or clearing the selection, leaves
    ''' m_NoAffaire empty.
    ''' </summary>
    Private Sub GridClient_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridClient.AfterSelectChange
        'Affichage de la Rubrique relative au contact ou Objet/Affaire sélectionnée
        m_NoAffaire = ""
        BtnOK.Enabled = True

        With GridClient
            If .Rows.Count > 0 Then
                ' With several rows selected, only the first entry of the Selected.Rows collection
                ' supplies the value. The Exists check keeps rows of other bands from raising a
                ' missing-key error.
                If .Selected.Rows.Count > 0 AndAlso .Selected.Rows(0).Band.Columns.Exists("NoAffaire") Then
                    m_NoAffaire = .Selected.Rows(0).Cells("NoAffaire").Text
                End If
            End If
        End With
    End Sub

    '%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
    Private Sub GridContacts_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridContacts.InitializeLayout
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Initialise le Layout de la grille
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Try
            ' InitializeLayout can fire again when the data source is rebound. The Contains test
            ' adds the unbound ClientName column only once, since a second Add with the same key
            ' would fail.
            If e.Layout.Bands(0).Columns.Contains("ClientName") = False Then
                e.Layout.Bands(0).Columns.Add("ClientName")
            End If

            With e.Layout.Bands(0).Columns("ClientName")
                .Hidden = False
                .Header.Caption = "Client"
                .MinWidth = 150
                ' VisiblePosition 0 puts the client name first, before the columns
                ' GridContactsInitBand configures.
                .Header.VisiblePosition = 0
            End With

            ' Column settings are applied before the layout-wide scroll and fit options and the
            ' shared appearance. The saved column state is loaded last, so what it restores is
            ' applied after these defaults.
            GridContactsInitBand(e.Layout.Bands(0))
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn

            SetGridAppearance(e.Layout, 0, False)

            ' The state file name is specific to this grid; GridObjet uses its own file, so the
            ' two grids keep separate column arrangements.
            LoadGridsColumnsState(e.Layout.Bands(0), "GridAdresseContacts.xml")
            GridResize(GridClient)

        Catch ex As Exception
            ' Any failure in the steps above skips the remaining ones and is only reported. The
            ' grid stays with whatever settings were already applied.
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & ControlChars.CrLf & ex.Message, _
            "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the unbound ClientName cell of each row as the grid initializes it, from the client
    ''' whose number is in the row's NoClient cell.
    ''' </summary>
    Private Sub GridContacts_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridContacts.InitializeRow
        Dim NoClient As Integer

        ' CInt throws on DBNull, so a row without a NoClient value is skipped here.
        If IsDBNull(e.Row.Cells("NoClient").Value) Then
            Return
        End If
        NoClient = CInt(e.Row.Cells("NoClient").Value)

        ' GetClientName returns an empty string when no client matches, so a row pointing to an
        ' unknown client shows a blank name rather than raising an error.
        e.Row.Cells("ClientName").Value = GetClientName(NoClient)

    End Sub

    ''' <summary>
    ''' Looks up a client in the Ds_Datas client table by number and builds a display name from its
    ''' Nom and Prenom fields. Only the first matching row is used, and an empty string is returned
    ''' when none match.
    ''' </summary>
    Private Function GetClientName(ByVal NoClient As Integer) As String
        Dim ClientRows() As TelreNex.DsDatas.sCom_ClientRow
        Dim Nom As String = String.Empty

        ' DataTable.Select takes a filter expression; for client 42 it is "NoClient=42". The
        ' integer parameter keeps the expression numeric, and the result is cast to the typed row
        ' array.
        ClientRows = CType(Ds_Datas.sCom_Client.Select("NoClient=" & NoClient.ToString), TelreNex.DsDatas.sCom_ClientRow())
        If ClientRows.Length > 0 Then
            ' Trim removes the joining space when one part is empty: Nom "X" with an empty Prenom
            ' gives "X", not "X ".
            Nom = (ClientRows(0).Nom & " " & ClientRows(0).Prenom).Trim
        End If

        Return Nom
    End Function

    ''' <summary>
    ''' Sets caption, header colours and per-column display and edit options for the contacts band.
    ''' GridContacts_InitializeLayout calls it after adding ClientName, so every column key listed
    ''' here must exist in the bound data or the indexer fails.
    ''' </summary>
    Private Sub GridContactsInitBand(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Initialise les propriétés de la bande du Grid
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        With GridBand
            .HeaderVisible = True

            ' Spécifie le texte dans le header pour cette bande
            '-------------------------------------------------------------------------------------

            ' set the header caption
            .Header.Caption = "Liste des Contacts Clients"

            ' set the header default appearance
            .Header.Appearance.BackColor = Color.FromArgb(255, 192, 168)
            .Header.Appearance.BackColor2 = Color.FromArgb(255, 224, 192)
            With .Columns("NoClient")
                .Hidden = True
                .Header.Caption = "NoClient"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 65
            End With
            With .Columns("Entête")
                .Hidden = False
                .Header.Caption = "Entête"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With
            With .Columns("Nom")
                .Hidden = False
                .Header.Caption = "Nom"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 150
                ' Shows an ascending sort indicator on Nom, so the contacts appear ordered by
                ' name.
                .SortIndicator = SortIndicator.Ascending

            End With
            With .Columns("Prenom")
                .Hidden = False
                .Header.Caption = "Prenom"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 150
            End With
            With .Columns("Tel")
                .Hidden = False
                .Header.Caption = "Tel"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With
            With .Columns("Natel")
                .Hidden = False
                .Header.Caption = "Natel"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With
            With .Columns("Fax")
                .Hidden = False
                .Header.Caption = "Fax"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With
            With .Columns("Email")
                .Hidden = False
                .Header.Caption = "Email"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 150
            End With
            With .Columns("Commentaires")
                .Hidden = False
                .Header.Caption = "Commentaires"
                .CellActivation = Activation.AllowEdit
                ' Commentaires and DateNaissance select their existing text when clicked, so
                ' typing replaces the whole value instead of inserting into it.
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With
            With .Columns("DateNaissance")
                .Hidden = False
                .Header.Caption = "DateNaissance"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With
            ' The two audit dates are hidden and read-only. A click on them selects the row
            ' instead of entering edit mode.
            With .Columns("DateSaisie")
                .Hidden = True
                .Header.Caption = "DateSaisie"
                .CellActivation = Activation.NoEdit
                .CellClickAction = CellClickAction.RowSelect
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With
            With .Columns("DateModification")
                .Hidden = True
                .Header.Caption = "DateModification"
                .CellActivation = Activation.NoEdit
                .CellClickAction = CellClickAction.RowSelect
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 100
            End With

            With .Override
                .AllowDelete = DefaultableBoolean.True
                ' Contacts allow both deletion and adding through the standard add-new mechanism,
                ' not a fixed add row.
                .AllowAddNew = AllowAddNew.Yes
                .RowSizing = RowSizing.AutoFree
                .RowSizingAutoMaxLines = 5
                .RowSelectors = DefaultableBoolean.True
                .RowSelectorStyle = HeaderStyle.WindowsXPCommand
                .RowSizing = RowSizing.AutoFree
                .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
            End With
        End With
    End Sub

    '%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
    Private Sub GridObjet_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridObjet.InitializeLayout
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Initialise le Layout de la grille
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Try
            ' Same guarded add as in GridContacts_InitializeLayout, so a repeated InitializeLayout
            ' does not add ClientName twice.
            If e.Layout.Bands(0).Columns.Contains("ClientName") = False Then
                e.Layout.Bands(0).Columns.Add("ClientName")
            End If

            With e.Layout.Bands(0).Columns("ClientName")
                .Hidden = False
                .Header.Caption = "Client"
                .MinWidth = 150
                .Header.VisiblePosition = 0
            End With

            GridObjetInitBand(e.Layout.Bands(0))
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill
            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
            SetGridAppearance(e.Layout, 0, False)
            ' Applied after band setup and appearance, like in the contacts grid, but read from
            ' this grid's own state file.
            LoadGridsColumnsState(e.Layout.Bands(0), "GridAdresseObjet.xml")
            GridResize(GridClient)

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & ControlChars.CrLf & ex.Message, _
                "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills ClientName for each business row the same way as for contacts.
    ''' </summary>
    Private Sub GridObjet_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles GridObjet.InitializeRow
        Dim NoClient As Integer

        ' A DBNull NoClient would make the integer conversion below fail, so such rows keep an
        ' empty client name.
        If IsDBNull(e.Row.Cells("NoClient").Value) Then
            Return
        End If
        NoClient = CInt(e.Row.Cells("NoClient").Value)

        e.Row.Cells("ClientName").Value = GetClientName(NoClient)

    End Sub

    ''' <summary>
    ''' Configures the business band used by GridObjet with the same columns and combo editors as
    ''' GridClientInitBand_2. Both CP and Ville editors refer to the combo controls read by
    ''' GridClient_AfterCellUpdate.
    ''' </summary>
    Private Sub GridObjetInitBand(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Initialise les propriétés de la bande du Grid
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        With GridBand
            .HeaderVisible = True

            ' Spécifie le texte dans le header pour cette bande
            '-------------------------------------------------------------------------------------

            ' set the header caption
            .Header.Caption = "Liste des Objets / No Affaires"
            ' set the header default appearance
            .Header.Appearance.BackColor = Color.FromArgb(255, 128, 255)
            .Header.Appearance.BackColor2 = Color.FromArgb(255, 192, 255)

            With .Columns("NoAffaire")
                .Hidden = False
                ' The caption here differs from the key and from the band in GridClientInitBand_2,
                ' and the column is wider, 100 pixels.
                .Header.Caption = "No Affaire/Objet"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 100
            End With
            With .Columns("NoClient")
                .Hidden = True
                .Header.Caption = "NoClient"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 65
            End With
            With .Columns("Objet")
                .Hidden = False
                .Header.Caption = "Objet"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 200
            End With
            With .Columns("Adresse")
                .Hidden = False
                .Header.Caption = "Adresse"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 200
            End With
            With .Columns("CodePostal")
                .Hidden = False
                .Header.Caption = "CP"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .EditorComponent = CbCodePostal
                .Width = 75
            End With
            With .Columns("Ville")
                .Hidden = False
                .Header.Caption = "Ville"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .EditorComponent = CbVille
                .Width = 200
            End With
            With .Columns("Canton")
                .Hidden = True
                .Header.Caption = "Canton"
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Edit
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.True
                .Width = 50
            End With

            With .Override
                ' Unlike GridClientInitBand_2, rows in this grid cannot be deleted. New rows are
                ' added through the standard add-new mechanism rather than a fixed bottom row.
                .AllowDelete = DefaultableBoolean.False
                .AllowAddNew = AllowAddNew.Yes
                .RowSizing = RowSizing.AutoFree
                .RowSizingAutoMaxLines = 5
                .RowSelectors = DefaultableBoolean.True
                .RowSelectorStyle = HeaderStyle.WindowsXPCommand
                .RowSizing = RowSizing.AutoFree
                .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton
            End With
        End With
    End Sub

    ''' <summary>
    ''' The status bar hint depends on whether any GridClient row is selected at the moment the
    ''' mouse hovers: editing only, or adding, deleting and editing the list.
    ''' </summary>
    Private Sub GridClient_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridClient.MouseHover
        If GridClient.Selected.Rows.Count > 0 Then
            StatusBar.Panels("Status").Text = "Editer"
        Else
            StatusBar.Panels("Status").Text = "Ajouter, Supprimer, Editer la Liste"
        End If

    End Sub

    ''' <summary>
    ''' Clearing the status text on leave keeps a GridClient hint from staying visible once the
    ''' pointer is over other controls.
    ''' </summary>
    Private Sub GridClient_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridClient.MouseLeave
        StatusBar.Panels("Status").Text = ""
    End Sub

End Class
