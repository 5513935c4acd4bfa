' Sets up the client form for two modes chosen by m_Dialogue. As a dialog it returns a selection
' with OK and Cancel; otherwise it is a plain window with one Fermer button. The result leaves
' through m_NoClient, parsed from ChpNoClient, and m_NoAffaire, read from the first selected
' GridClient row when that row's band has a NoAffaire column. The OK button and a row double-click
' fill both fields the same way, but only the double-click sets DialogResult. GridClient's
' InitializeLayout handler shapes the grid in a fixed order: per-band columns, scrolling, shared
' appearance, saved column state for the top band, then a resize.
Option Compare Text

Imports Infragistics.Win

Imports TelreNex.DataSetWhsAwpTableAdapters
Imports CalriBexInfragisticsShared
Imports PeltaNia.CsParamSAV


Partial Public Class CFClient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the buttons and border between the two modes. In dialog mode OK and Cancel are both
    ''' shown, and OK starts disabled, so nothing can be confirmed until the button is enabled
    ''' again. Otherwise Cancel is hidden and the OK button is relabelled Fermer, so it only closes
    ''' the form, and its Enabled state is left as it was.
    ''' </summary>
    Private Sub SetShowMode()

        If (m_Dialogue) Then

            Me.BtnAnnuler.Visible = True
            Me.BtnOK.Visible = True
            Me.BtnOK.Enabled = False
            ' The ampersand makes the next letter the button's access key, so Alt+K presses it
            ' here and Alt+F in the other branch.
            Me.BtnOK.Text = "O&k"
            'Pour permettre à'l'utilisatreur de redimensionner l'UCFFich
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow

        Else

            Me.BtnAnnuler.Visible = False
            Me.BtnOK.Visible = True
            Me.BtnOK.Text = "&Fermer"
            'Pour permettre à'l'utilisatreur de redimensionner l'UCFFich
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        End If

    End Sub


    ''' <summary>
    ''' Escape is handed to CancelEdit; this handler does not close the form itself.
    ''' </summary>
    Private Sub CFClient_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.CancelEdit()
        End If
    End Sub

    ''' <summary>
    ''' Removes every column filter from every band of the three grids, so rows hidden by the filter
    ''' rows set up below show again. The grids are independent, so the order of the loops does not
    ''' matter.
    ''' </summary>
    Private Sub ClearAllFilters()

        ' One loop variable is reused for all three grids; it only ever holds a band of the grid
        ' being walked.
        Dim Band As Infragistics.Win.UltraWinGrid.UltraGridBand

        'Clear All Row Filters
        For Each Band In Me.GridClient.DisplayLayout.Bands
            Band.ColumnFilters.ClearAllFilters()
        Next

        For Each Band In Me.GridContacts.DisplayLayout.Bands
            Band.ColumnFilters.ClearAllFilters()
        Next

        For Each Band In Me.GridObjet.DisplayLayout.Bands
            Band.ColumnFilters.ClearAllFilters()
        Next
    End Sub

    ''' <summary>
    ''' Both buttons share this handler, and the sender's control Name picks the branch. If either
    ''' button is renamed, its click falls through the Select Case and does nothing beyond
    ''' SetRegValues.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As EventArgs) _
                            Handles BtnOK.Click, BtnAnnuler.Click

        Dim BtnCourant As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        ' SetRegValues runs before the branch, so it runs on OK and on Cancel alike.
        Call SetRegValues()

        ' Under Option Compare Text this string comparison ignores case, so a name such as "btnok"
        ' would also match.
        Select Case BtnCourant.Name
            Case "BtnOK"

                ' CInt throws if ChpNoClient holds empty or non-numeric text such as "" or "12a".
                ' The exception escapes before Close, so the form stays open and m_NoAffaire keeps
                ' its old value.
                m_NoClient = CInt(Me.ChpNoClient.Text)
                ' Reset first, so a value from an earlier confirmation cannot survive when no
                ' selected row has a NoAffaire column.
                m_NoAffaire = ""
                Dim GridAffectation As Infragistics.Win.UltraWinGrid.UltraGrid = Me.GridClient
                With GridAffectation
                    ' Rows.Count counts only top-level rows; with no clients loaded the lookup is
                    ' skipped and m_NoAffaire stays "".
                    If .Rows.Count > 0 Then
                        If .Selected.Rows.Count > 0 AndAlso .Selected.Rows(0).Band.Columns.Exists("NoAffaire") Then
                            ' Takes the display text of the NoAffaire cell in the first selected
                            ' row, not a typed value. Only a job row (the objects band) has one;
                            ' a selected client or contact row leaves the file number empty.
                            m_NoAffaire = .Selected.Rows(0).Cells.Item("NoAffaire").Text
                        End If
                    End If
                End With

                ' Unlike the double-click path, this handler sets no DialogResult before closing.
                Me.Close()

            Case "BtnAnnuler"

                ' Cancel leaves m_NoClient and m_NoAffaire as they were before the click.
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Double-clicking a row of any band repeats the OK extraction. It reads the grid's selection
    ''' rather than e.Row, so the result follows the first selected row. In dialog mode it then
    ''' confirms and closes; in window mode the two fields are updated and the form stays open.
    ''' </summary>
    Private Sub GridClient_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) _
                                          Handles GridClient.DoubleClickRow

        ' As in the OK handler, empty or non-numeric text throws here, before m_NoAffaire is reset
        ' or any DialogResult is set.
        m_NoClient = CInt(Me.ChpNoClient.Text)

        'si ok
        m_NoAffaire = ""

        Dim GridAffectation As Infragistics.Win.UltraWinGrid.UltraGrid = Me.GridClient
        With GridAffectation
            If .Rows.Count > 0 Then
                ' The Exists check guards the keyed Cells lookup: for a row whose band has no
                ' NoAffaire column, the field simply stays "".
                If .Selected.Rows.Count > 0 AndAlso .Selected.Rows(0).Band.Columns.Exists("NoAffaire") Then
                    m_NoAffaire = .Selected.Rows(0).Cells.Item("NoAffaire").Text
                End If
            End If
        End With
        If (m_Dialogue) Then
            ' Setting DialogResult to OK is what a caller of ShowDialog reads back; Close then
            ' ends the form.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Configures GridClient whenever its layout is initialized. All steps share one Try, so the
    ''' first failure skips every later step and only shows a message box. That includes a data
    ''' source with fewer than three bands and a column key that does not exist.
    ''' </summary>
    Private Sub GridClient_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
                                            Handles GridClient.InitializeLayout

        Try
            'se préoccuper de la derniere ligne, par defaut la 2.
            Call GridClientInitBand_0(e.Layout.Bands(0))
            ' Bands(1) and Bands(2) must exist. With only a top-level band this line throws, and
            ' the appearance, saved state and resize steps are skipped.
            Call GridClientInitBand_1(e.Layout.Bands(1))
            Call GridClientInitBand_2(e.Layout.Bands(2))

            'Apparence du Grid, 
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            ' Immediate scrolls the rows while the thumb is dragged. ScrollToLastItem stops
            ' scrolling once the last row reaches the bottom of the view, rather than leaving
            ' empty space below it.
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem

            ' Applied to bands 0, 1 and 2 in turn, after their column settings.
            CsApparence.SetGridAppearance(e.Layout, 0, False)
            CsApparence.SetGridAppearance(e.Layout, 1, False)
            CsApparence.SetGridAppearance(e.Layout, 2, False)

            ' Only band 0 gets saved column state, from GridAdresseClient.xml. It is loaded after
            ' the defaults above, so anything it restores is not overwritten by them. Bands 1 and
            ' 2 keep the defaults set in code.
            Call LoadGridsColumnsState(e.Layout.Bands(0), "GridAdresseClient.xml")

            ' The resize runs last, once columns and appearance are final.
            Call GridResize(Me.GridClient)

        Catch ex As Exception
            ' The error is shown and then swallowed, so the grid keeps whatever was configured
            ' before the failure.
            System.Windows.Forms.MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, _
                                               "InitializeLayout", _
                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Sets up the top-level client band. Its cells are read-only and a click selects the whole
    ''' row. It has a filter row, and rows grow to fit multi-line comments. Every key passed to
    ''' Columns.Item must name a column of the bound data, or the call fails and the caller's Try
    ''' reports it.
    ''' </summary>
    Private Sub GridClientInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
        ' The header is hidden, so the caption and colours below only appear if HeaderVisible is
        ' turned on elsewhere.
        GridBand.HeaderVisible = False

        With GridBand.Header
            .Caption = "Liste des Clients"
            .Appearance.BackColor = System.Drawing.Color.FromArgb(255, 128, 255)
            .Appearance.BackColor2 = System.Drawing.Color.FromArgb(255, 192, 255)
        End With

        ' NoClient is hidden and excluded from the column chooser, so users cannot bring it back.
        ' Its edit settings only matter if code shows the column.
        With GridBand.Columns.Item("NoClient")
            .Hidden = True
            .Header.Caption = "NoClient"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 65
            'aparait col NoClient....
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With

        ' EntryID gets the same treatment as NoClient: hidden, out of the column chooser and
        ' unfilterable, but read-only.
        With GridBand.Columns.Item("EntryID")
            .Hidden = True
            .Header.Caption = "EntryID"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 65
            'aparait col NoClient....
            .ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        End With


        ' Catégorie overrides the band's Edit operand style with a drop-down list, so its filter
        ' cell offers values to pick instead of free text.
        With GridBand.Columns.Item("Catégorie")
            .Hidden = False
            .Header.Caption = "Catégorie"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.DropDownList
            .Width = 50
        End With


        With GridBand.Columns.Item("Entête")
            .Hidden = False
            .Header.Caption = "Entête"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("Nom")
            .Hidden = False
            .Header.Caption = "Nom"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            ' The ascending sort indicator sorts the client rows by Nom when the layout is built.
            .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending

            .Width = 100
        End With

        With GridBand.Columns.Item("Prenom")
            .Hidden = False
            .Header.Caption = "Prenom"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("Adresse")
            .Hidden = False
            .Header.Caption = "Adresse"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 150
        End With

        With GridBand.Columns.Item("Adresse1")
            ' Adresse1 is hidden but not excluded from the column chooser, so users can show it
            ' with the chooser button in the row-selector header. The same holds for the other
            ' hidden columns below, from Adresse2 to DateModification.
            .Hidden = True
            .Header.Caption = "Adresse 1"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 150
        End With

        With GridBand.Columns.Item("Adresse2")
            .Hidden = True
            .Header.Caption = "Adresse 2"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 150
        End With

        With GridBand.Columns.Item("Profession")
            .Hidden = False
            .Header.Caption = "Profession"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("CodePostal")
            .Hidden = False
            .Header.Caption = "CP"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 75
        End With

        With GridBand.Columns.Item("Ville")
            .Hidden = False
            .Header.Caption = "Ville"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("Canton")
            .Hidden = True
            .Header.Caption = "Canton"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 50

        End With

        With GridBand.Columns.Item("Tel")
            .Hidden = False
            .Header.Caption = "Tel"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 85
        End With

        With GridBand.Columns.Item("Natel")
            .Hidden = True
            .Header.Caption = "Natel"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 85
        End With

        With GridBand.Columns.Item("Fax")
            .Hidden = True
            .Header.Caption = "Fax"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 85
        End With

        With GridBand.Columns.Item("Email")
            .Hidden = True
            .Header.Caption = "Email"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("URL")
            .Hidden = True
            .Header.Caption = "URL"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        ' Commentaires is this band's only multi-line column. With AutoFree row sizing and a
        ' five-line cap below, a client row grows to show up to five lines of comment.
        With GridBand.Columns.Item("Commentaires")
            .Hidden = False
            .Header.Caption = "Commentaires"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.True
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("DateSaisie")
            .Hidden = True
            .Header.Caption = "DateSaisie"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("DateModification")
            .Hidden = True
            .Header.Caption = "DateModification"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("Indice")
            .Hidden = False
            .Header.Caption = "Indice"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        ' These are band-wide defaults for client rows. Per-column settings above, such as
        ' Catégorie's drop-down operand, take precedence over them.
        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Default
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            ' Caps automatic row growth at five lines of text. Longer comments are cut off until
            ' the user resizes the row.
            .RowSizingAutoMaxLines = 5

            'des 4 lignes pour afficher sélecteurs
            .RowSelectors = DefaultableBoolean.True
            'Evite d'ajouter un Selected.RowsCollection à chaque click
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.XPThemed
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton

            ' Filter rows sit above the data, take operands typed as text and re-filter on each
            ' change. For example, typing "Du" in the Nom filter cell at once keeps only clients
            ' whose name starts with "Du", because StartsWith is the default operator.
            .FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            .FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Edit
            .FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            .FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.WithOperand
            ' The operator drop-down lists only Equals, while a new filter starts with StartsWith
            ' as its operator.
            .FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
            ' An empty prompt leaves the filter row's cells blank until the user types.
            .FilterRowPrompt = ""
            .FilterRowAppearance.BackColor = System.Drawing.Color.LightYellow

            ' Default here leaves column moving and swapping to the grid's layout-level settings.
            .AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.Default

            .AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.Default
        End With
    End Sub


    ''' <summary>
    ''' Sets up the contacts band nested under each client. Unlike band 0, its header is shown and
    ''' most contact fields can be edited in place with one click. Commentaires and the dates stay
    ''' read-only and select the row when clicked. New contacts are entered through a template row.
    ''' </summary>
    Private Sub GridClientInitBand_1(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)

        GridBand.HeaderVisible = True

        With GridBand.Header
            .Caption = "Liste des Contacts Clients"
            .Appearance.BackColor = System.Drawing.Color.FromArgb(255, 192, 168)
            .Appearance.BackColor2 = System.Drawing.Color.FromArgb(255, 224, 192)
        End With

        ' NoClient is hidden here but, unlike in band 0, not excluded from the column chooser, and
        ' it stays editable. A user who shows it can change a contact's client number.
        With GridBand.Columns.Item("NoClient")
            .Hidden = True
            .Header.Caption = "NoClient"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 65
        End With

        ' Single-click Edit opens the cell for typing at once, where the client band selects the
        ' row instead.
        With GridBand.Columns.Item("Entête")
            .Hidden = False
            .Header.Caption = "Entête"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("Nom")
            .Hidden = False
            .Header.Caption = "Nom"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 150
        End With

        With GridBand.Columns.Item("Prenom")
            .Hidden = False
            .Header.Caption = "Prenom"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 150
        End With

        With GridBand.Columns.Item("Tel")
            .Hidden = False
            .Header.Caption = "Tel"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("Natel")
            .Hidden = False
            .Header.Caption = "Natel"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("Fax")
            .Hidden = False
            .Header.Caption = "Fax"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("Email")
            .Hidden = False
            .Header.Caption = "Email"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 150
        End With

        With GridBand.Columns.Item("Commentaires")
            .Hidden = False
            .Header.Caption = "Commentaires"
            ' Commentaires is read-only and single-line in this band, unlike its multi-line
            ' counterpart in the client band.
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("DateNaissance")
            .Hidden = False
            .Header.Caption = "DateNaissance"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("DateSaisie")
            .Hidden = True
            .Header.Caption = "DateSaisie"
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With

        With GridBand.Columns.Item("DateModification")
            .Hidden = False
            .Header.Caption = "DateModification"

            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.True
            .Width = 100
        End With


        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            ' TemplateOnTopWithTabRepeat puts the add-row template at the top of each client's
            ' contact list. Tabbing past the last cell of a new contact starts another new one.
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnTopWithTabRepeat
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5

            'des 4 lignes pour afficher sélecteurs
            .RowSelectors = DefaultableBoolean.True
            'Evite d'ajouter un Selected.RowsCollection à chaque click
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.XPThemed
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton

            ' This prompt text fills the empty template row until the user clicks it to begin a
            ' new contact.
            .TemplateAddRowPrompt = "Click ici pour un nouveau Contact..."
            .TemplateAddRowPromptAppearance.ForeColor = System.Drawing.Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = System.Drawing.Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText

            'Ligne de style specif lorsqu'elle est ajoutée, mais pas encore commitée
            .AddRowAppearance.BackColor = System.Drawing.Color.LightYellow
            .AddRowAppearance.ForeColor = System.Drawing.Color.Blue
            'Remove space between Add Element Template and data grid
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1

            'Separator between rows.
            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = System.Drawing.Color.Maroon
        End With
    End Sub


End Class
