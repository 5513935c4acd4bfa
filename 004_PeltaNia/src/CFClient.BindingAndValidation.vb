' Wires the client form's grids, binding sources, editors and navigator together. Menu clicks pick
' one of six list views stored in m_IndexOptionsListe, which SetOptListe turns into grid
' visibility, band layout and the scroll-bar offset that GridResize subtracts when it stretches
' the Nom column. Edits flow from the editors' Validating handlers and the binding sources' events
' into the DataChanged property, which toggles the save and cancel buttons and latches
' m_DataModified. Navigator clicks drive adding, deleting, saving and cancelling. PositionChanged
' handlers keep m_NoClient and the client position in step with the contact and object lists.
' Option Compare Text makes every string comparison here case-insensitive, including Select Case
' on control names.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports MelviBex
Imports TelreNex

Partial Class CFClient
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Holds the dialog of the column chooser most recently opened from any of the three grids;
    ''' each opening replaces it with the dialog the grid hands over.
    ''' </summary>
    Private WithEvents ObjColumnChooser As ColumnChooserDialog

#End Region

    Private Sub Grid_BeforeColumnChooserDisplayed(ByVal sender As Object, ByVal e As BeforeColumnChooserDisplayedEventArgs) Handles GridClient.BeforeColumnChooserDisplayed,
                                                                                                                                   GridObjet.BeforeColumnChooserDisplayed,
                                                                                                                                   GridContacts.BeforeColumnChooserDisplayed
        ObjColumnChooser = e.Dialog

        ' Only the MDI and pop-up show modes place the dialog; any other mode leaves its size and
        ' position at the grid's defaults.
        Select Case m_FormShowMode
            Case MelviBex.frmShowMode.smMDI
                With ObjColumnChooser
                    .MdiParent = Me.MdiParent
                    .Size = New Size(200, 600)
                    ' Docks the 200-pixel-wide chooser 5 pixels from the right edge of the MDI
                    ' parent's client area, e.g. a 1024-wide client area gives X = 1024 - 205 =
                    ' 819 at the top.
                    .Location = New Point(.MdiParent.ClientSize.Width - (.Size.Width + 5), 0)

                    ' The dialog is disposed when closed, so the next opening gets a new one from
                    ' the grid, which is why the field is reassigned every time.
                    .DisposeOnClose = Infragistics.Win.DefaultableBoolean.True

                    ' Manual start position is needed, or the Location set above would be ignored
                    ' when the dialog is shown.
                    .StartPosition = FormStartPosition.Manual
                End With
            Case MelviBex.frmShowMode.smPopUp
                With ObjColumnChooser
                    .Size = New Size(200, 600)
                    ' In pop-up mode the same right-edge rule is measured against this form's
                    ' client width instead of an MDI parent.
                    .Location = New Point(Me.ClientSize.Width - (.Size.Width + 5), 0)

                    .DisposeOnClose = Infragistics.Win.DefaultableBoolean.True

                    .StartPosition = FormStartPosition.Manual
                End With
        End Select

        Dim ObjColumnChooserStyle As UltraGridColumnChooser
        ObjColumnChooserStyle = ObjColumnChooser.ColumnChooserControl

        With ObjColumnChooserStyle
            ' Hierarchical band support lets the chooser list child-band columns under their band,
            ' which matters for the multi-band views SetOptListe can switch to.
            .MultipleBandSupport = MultipleBandSupport.Hierarchical
            .Style = ColumnChooserStyle.AllColumnsWithCheckBoxes
            .SyncLookWithSourceGrid = True

            .DisplayLayout.Appearance.BackColor = System.Drawing.SystemColors.Window
            .ColumnDisplayOrder = ColumnDisplayOrder.Alphabetical
        End With
    End Sub

    ''' <summary>
    ''' Each of the six menu items maps to a fixed view index from 0 to 5; a sender whose name
    ''' matches none of them leaves the index unchanged, and SetOptListe still reapplies it.
    ''' </summary>
    Private Sub OptListe_CheckedChanged(sender As Object, e As System.EventArgs) Handles TsDetail.Click,
                                                                                         TsDetailContacts.Click,
                                                                                         TsDetailAffaires.Click,
                                                                                         TsDetailContactsAffaires.Click,
                                                                                         TsContacts.Click, TsAffaires.Click
        Select Case CType(sender, ToolStripMenuItem).Name
            Case "TsDetail"
                m_IndexOptionsListe = 0
            Case "TsDetailContacts"
                m_IndexOptionsListe = 1
            Case "TsDetailAffaires"
                m_IndexOptionsListe = 2
            Case "TsDetailContactsAffaires"
                m_IndexOptionsListe = 3
            Case "TsContacts"
                m_IndexOptionsListe = 4
            Case "TsAffaires"
                m_IndexOptionsListe = 5
        End Select

        SetOptListe()
    End Sub

    ''' <summary>
    ''' Applies m_IndexOptionsListe: indexes 0 to 3 show GridClient with different bands hidden, 4
    ''' shows GridContacts and 5 shows GridObjet. Each case also checks exactly one menu item so the
    ''' menu mirrors the index. An index outside 0 to 5 changes nothing but the resize at the end.
    ''' </summary>
    Private Sub SetOptListe()
        Select Case m_IndexOptionsListe
            Case 0 ' liste Clients
                GridClient.Visible = True
                GridContacts.Visible = False
                GridObjet.Visible = False

                GridClient.Text = "Liste Clients"
                GridClient.DisplayLayout.ViewStyle = ViewStyle.SingleBand
                GridClient.DisplayLayout.Bands(0).Hidden = False
                GridClient.DisplayLayout.Bands(1).Hidden = True
                GridClient.DisplayLayout.Bands(2).Hidden = True

                ' A single band needs only the scroll-bar width (21) subtracted in GridResize,
                ' while the multi-band and other views reserve 40 pixels.
                m_BandOffset = 21

                TsDetail.Checked = True
                TsDetailContacts.Checked = False
                TsDetailAffaires.Checked = False
                TsDetailContactsAffaires.Checked = False
                TsContacts.Checked = False
                TsAffaires.Checked = False
            Case 1 ' liste Clients & Contacts
                GridClient.Visible = True
                GridContacts.Visible = False
                GridObjet.Visible = False

                GridClient.Text = "Liste Clients & Contacts"
                GridClient.DisplayLayout.ViewStyle = ViewStyle.MultiBand
                GridClient.DisplayLayout.Bands(0).Hidden = False
                GridClient.DisplayLayout.Bands(1).Hidden = False
                GridClient.DisplayLayout.Bands(2).Hidden = True
                m_BandOffset = 40

                TsDetail.Checked = False
                TsDetailContacts.Checked = True
                TsDetailAffaires.Checked = False
                TsDetailContactsAffaires.Checked = False
                TsContacts.Checked = False
                TsAffaires.Checked = False
            Case 2 ' liste Clients & Affaires/Objets
                GridClient.Visible = True
                GridContacts.Visible = False
                GridObjet.Visible = False

                GridClient.Text = "Liste Clients & Affaires/Objets"
                GridClient.DisplayLayout.ViewStyle = ViewStyle.MultiBand
                GridClient.DisplayLayout.Bands(0).Hidden = False
                GridClient.DisplayLayout.Bands(1).Hidden = True
                GridClient.DisplayLayout.Bands(2).Hidden = False
                m_BandOffset = 40

                TsDetail.Checked = False
                TsDetailContacts.Checked = False
                TsDetailAffaires.Checked = True
                TsDetailContactsAffaires.Checked = False
                TsContacts.Checked = False
                TsAffaires.Checked = False
            Case 3 ' liste Clients & Contacts & Affaires/Objets
                GridClient.Visible = True
                GridContacts.Visible = False
                GridObjet.Visible = False

                GridClient.Text = "Liste Clients & Contacts & Affaires/Objets"
                GridClient.DisplayLayout.ViewStyle = ViewStyle.MultiBand
                GridClient.DisplayLayout.Bands(0).Hidden = False
                GridClient.DisplayLayout.Bands(1).Hidden = False
                GridClient.DisplayLayout.Bands(2).Hidden = False
                m_BandOffset = 40

                TsDetail.Checked = False
                TsDetailContacts.Checked = False
                TsDetailAffaires.Checked = False
                TsDetailContactsAffaires.Checked = True
                TsContacts.Checked = False
                TsAffaires.Checked = False
            Case 4 ' liste Contacts
                GridClient.Visible = False
                GridContacts.Visible = True
                GridObjet.Visible = False
                GridContacts.Text = "Contacts"

                m_BandOffset = 40

                TsDetail.Checked = False
                TsDetailContacts.Checked = False
                TsDetailAffaires.Checked = False
                TsDetailContactsAffaires.Checked = False
                TsContacts.Checked = True
                TsAffaires.Checked = False
            Case 5 ' liste Affaires et Objets
                GridClient.Visible = False
                GridContacts.Visible = False
                GridObjet.Visible = True
                GridObjet.Text = "Affaires/Objets"

                m_BandOffset = 40

                TsDetail.Checked = False
                TsDetailContacts.Checked = False
                TsDetailAffaires.Checked = False
                TsDetailContactsAffaires.Checked = False
                TsContacts.Checked = False
                TsAffaires.Checked = True
        End Select

        ' GridClient is resized in every case, even when hidden, so its Nom column already fits
        ' when the user switches back to a client view.
        GridResize(GridClient)

    End Sub

    ''' <summary>
    ''' Keeps the grids filling the space the detail group box leaves: expanding moves GridClient
    ''' down by m_GrpDiffHeight and shrinks it by the same amount, so its bottom edge stays put. For
    ''' example Y = 100, height 400 and a difference of 150 become Y = 250, height 250. Nothing
    ''' happens before the form has finished loading.
    ''' </summary>
    Private Sub GrpDétail_ExpandedStateChanged(sender As Object, e As System.EventArgs) Handles GrpDétail.ExpandedStateChanged
        If Not m_FormLoaded Then Exit Sub

        Dim GrpSender As Infragistics.Win.Misc.UltraExpandableGroupBox = CType(sender, Infragistics.Win.Misc.UltraExpandableGroupBox)

        ' m_GrpEnabledEvents is raised while the grid is moved so that a re-entrant call does not
        ' shift the grid a second time.
        If Not m_GrpEnabledEvents Then
            m_GrpEnabledEvents = True
            If GrpDétail.Expanded Then
                GridClient.Location = New Point(2, GridClient.Location.Y + m_GrpDiffHeight)
                GridClient.Height -= m_GrpDiffHeight
            Else
                GridClient.Location = New Point(2, GridClient.Location.Y - m_GrpDiffHeight)
                GridClient.Height += m_GrpDiffHeight
            End If
            m_GrpEnabledEvents = False
        End If

        ' The contact and object grids copy GridClient's size and place, so whichever view is
        ' visible occupies the same area.
        GridContacts.Size = GridClient.Size
        GridObjet.Size = GridClient.Size
        GridContacts.Location = GridClient.Location
        GridObjet.Location = GridClient.Location

    End Sub

    ''' <summary>
    ''' Only GridClient's Resize is handled, so the other two grids are never stretched by this
    ''' handler.
    ''' </summary>
    Private Sub Grid_Resize(sender As Object, e As System.EventArgs) Handles GridClient.Resize
        Dim ObjGrid As UltraGrid = CType(sender, UltraGrid)
        GridResize(ObjGrid)
    End Sub

    ''' <summary>
    ''' Widens the Nom column of band 0 to absorb the free width: the grid width minus the widths of
    ''' every other visible column minus m_BandOffset. For example, width 800, other columns 600 and
    ''' offset 21 give 179. If the result is 75 or less (e.g. 800 - 720 - 21 = 59), the column keeps
    ''' its previous width rather than becoming unreadably narrow. A band without columns is
    ''' skipped.
    ''' </summary>
    Private Sub GridResize(ByVal Grid As UltraGrid)
        Dim ActualGridWidth, TotalWidthButName, WidthName As Integer

        If Grid.DisplayLayout.Bands(0).Columns.Count > 0 Then
            ActualGridWidth = Grid.Width
            Dim col As UltraGridColumn

            For Each col In Grid.DisplayLayout.Bands(0).Columns
                ' A column keyed "Nom" must exist in band 0; the indexer below relies on it.
                If Not col.Hidden And col.Key <> "Nom" Then
                    TotalWidthButName += col.Width
                End If
            Next

            WidthName = ActualGridWidth - TotalWidthButName - m_BandOffset ' enleve 21 pour la barre scroll

            If WidthName > 75 Then
                Grid.DisplayLayout.Bands(0).Columns("Nom").Width = WidthName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the custom filter dialog the filter icon and localises its buttons by matching each
    ''' child control's Name; controls with other names keep their text.
    ''' </summary>
    Private Sub Grid_BeforeCustomRowFilterDialog(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCustomRowFilterDialogEventArgs) Handles GridClient.BeforeCustomRowFilterDialog
        e.CustomRowFiltersDialog.Icon = My.Resources.Filter

        Dim Ctls As Form.ControlCollection = e.CustomRowFiltersDialog.Controls

        For Each Ctrl As Control In Ctls
            Select Case Ctrl.Name
                Case "okButton"
                    Ctrl.Text = "O&k"
                Case "CancelButton"
                    Ctrl.Text = "&Annuler"
                Case "addConditionButton"
                    Ctrl.Text = "&Add une Conditio&n"
                Case "andRadioButton"
                    Ctrl.Text = "&Et Conditions"
                Case "orRadioButton"
                    Ctrl.Text = "&Or Conditions"
            End Select
        Next
    End Sub


    ''' <summary>
    ''' Setter rule: the save and cancel buttons are enabled exactly when DataChanged is true, and
    ''' the check skips redundant assignments. m_DataModified only ever turns on here and is never
    ''' reset by this property.
    ''' </summary>
    Public Property DataChanged() As Boolean
        Get
            Return m_DataChanged
        End Get
        Set(ByVal value As Boolean)
            m_DataChanged = value

            If BdnSaveItem.Enabled <> m_DataChanged Then
                BdnSaveItem.Enabled = m_DataChanged
                BdnEscItem.Enabled = m_DataChanged
            End If

            ' m_DataChanged à true seulement dans cette class Variable -changed- utilisée lors d'un suppression
            If Not m_DataModified And m_DataChanged Then
                m_DataModified = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Marks the data changed only when a value has been pushed successfully from a control to the
    ''' data source and the binding context is not read-only. Any unsuccessful binding, in either
    ''' direction, shows the error text in a message box.
    ''' </summary>
    Private Sub BdsComplete(sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs) Handles BdsClient.BindingComplete, BdsObjet.BindingComplete, BdsContact.BindingComplete
        If e.BindingCompleteContext = System.Windows.Forms.BindingCompleteContext.DataSourceUpdate Then
            If e.BindingCompleteState = System.Windows.Forms.BindingCompleteState.Success And Not e.Binding.Control.BindingContext.IsReadOnly Then
                DataChanged = True
            End If
        End If

        ' Une erreur d'affichage d'un champ 
        If e.BindingCompleteState <> System.Windows.Forms.BindingCompleteState.Success Then
            MessageBox.Show("partNumberBinding: " + e.ErrorText)
        End If
    End Sub

    ''' <summary>
    ''' Added, changed and deleted items all mark the data changed; resets, moves and schema changes
    ''' of the list are ignored.
    ''' </summary>
    Private Sub Bds_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles BdsClient.ListChanged, BdsObjet.ListChanged, BdsContact.ListChanged
        Select Case e.ListChangedType
            Case System.ComponentModel.ListChangedType.ItemAdded, System.ComponentModel.ListChangedType.ItemChanged
                DataChanged = True
            Case System.ComponentModel.ListChangedType.ItemDeleted
                DataChanged = True
        End Select
    End Sub

    ''' <summary>
    ''' Runs alongside Bds_ListChanged for the same event. The IsNew test limits it to a row that
    ''' AddNew has created and not yet committed, so existing rows added back to the view are not
    ''' renumbered.
    ''' </summary>
    Private Sub BdsClient_AddedNew(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsClient.ListChanged
        ' The new row is the one the BindingSource's AddNew adds to the DataView (Mono's BindingSource adds a row
        ' handed back by AddingNew to the view a second time): it takes its defaults as it comes.
        If e.ListChangedType <> System.ComponentModel.ListChangedType.ItemAdded OrElse Not CType(BdsClient(e.NewIndex), DataRowView).IsNew Then Exit Sub
        Try
            Dim Drv As DataRowView = CType(BdsClient(e.NewIndex), DataRowView)
            ' The new row receives a fresh client number from GetNewNoClient, a GUID entry ID, and
            ' the form's default category and country before the user types anything.
            Dim NewRow As DsDatas.sCom_ClientRow = CType(Drv.Row, DsDatas.sCom_ClientRow)
            With NewRow
                .NoClient = GetNewNoClient()
                .EntryID = GetGUID()
                .Catégorie = m_DefCatégorie
                .Pays = m_DefPays
            End With
            ' Moving to the last position makes the new row current, so the bound editors show it
            ' for input.
            BdsClient.MoveLast()
        Catch ex As Exception
            ' Any failure while filling the defaults is reported; the row stays in the list with
            ' whatever values were set before the exception.
            MessageBox.Show("Erreur lors d'une Nouvelle Adresse !." + ChrW(13) + ChrW(10) + ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BdsClient_PositionChanged(sender As Object, e As EventArgs) Handles BdsClient.PositionChanged
        SetPositionChanged()
    End Sub

    ''' <summary>
    ''' Records the current client's number in m_NoClient, or -1 when the list is empty or has no
    ''' position, and refreshes the web link from ChpURL when its text is a valid address.
    ''' </summary>
    Private Sub SetPositionChanged()
        ' Position -1 first: Mono's BindingSource.Current throws there where .NET gives Nothing.
        If BdsClient.Position <> -1 AndAlso Not BdsClient.Current Is Nothing Then
            Dim Drv As DataRowView = CType(BdsClient.Current, DataRowView)
            Dim Row As DsDatas.sCom_ClientRow = CType(Drv.Row, DsDatas.sCom_ClientRow)

            If MelviBex.CsHandleValidation.URLvalidation(ChpURL.Text.Trim, False) Then
                SetURL(ChpURL.Text)
            End If

            m_NoClient = Row.NoClient
        Else
            ' si les Datatable sont vide, pas de Drv.....
            m_NoClient = -1
        End If

        ' CBool treats any nonzero number, -1 included, as True, so only client number 0 disables
        ' the detail group and shows the reserved-empty caption.
        GrpDétail.Enabled = CBool(m_NoClient)
        If Not CBool(m_NoClient) Then
            GrpDétail.Text = "Détail fiche client ( Réservée fiche vide... ) "
        Else
            GrpDétail.Text = "Détail fiche client"
        End If
    End Sub

    ''' <summary>
    ''' Enable = True means entering new-client mode: navigation, add, import, delete and the grid
    ''' are disabled so the user cannot leave the pending row. False restores them.
    ''' </summary>
    Private Sub SetBtnEnableNew(ByVal Enable As Boolean)
        BdnAddNewItem.Enabled = Not (Enable)
        BdnImporte.Enabled = Not (Enable)
        BdnDeleteItem.Enabled = Not (Enable)
        BdnMoveFirstItem.Enabled = Not (Enable)
        BdnMoveLastItem.Enabled = Not (Enable)
        BdnMoveNextItem.Enabled = Not (Enable)
        BdnMovePreviousItem.Enabled = Not (Enable)
        GridClient.Enabled = Not (Enable)
    End Sub

    ''' <summary>
    ''' Selecting a contact moves the client list to that contact's owner by finding its NoClient in
    ''' BdsClient, which in turn raises BdsClient's PositionChanged.
    ''' </summary>
    Private Sub Bds_sCom_Contact_PositionChanged(sender As Object, e As EventArgs) Handles BdsContact.PositionChanged
        Dim RowView As DataRowView
        Dim Row As DsDatas.sCom_ContactRow

        If Not BdsContact.Current Is Nothing Then
            RowView = CType(BdsContact.Current, DataRowView)
            Row = CType(RowView.Row, DsDatas.sCom_ContactRow)

            BdsClient.Position = BdsClient.Find("NoClient", Row.NoClient)

        End If

    End Sub

    ''' <summary>
    ''' Same synchronisation as for contacts: the client list follows the owner of the selected
    ''' object.
    ''' </summary>
    Private Sub Bds_sCom_Objet_PositionChanged(sender As Object, e As EventArgs) Handles BdsObjet.PositionChanged

        If Not BdsObjet.Current Is Nothing Then
            Dim RowView As DataRowView = CType(BdsObjet.Current, DataRowView)
            Dim Row As DsDatas.sCom_ObjetRow = CType(RowView.Row, DsDatas.sCom_ObjetRow)

            BdsClient.Position = BdsClient.Find("NoClient", Row.NoClient)
        End If

    End Sub

    ''' <summary>
    ''' Fills postal code and canton from the chosen city. A row selected in the combo supplies both
    ''' values. Otherwise the city is looked up by exact name in sCom_CodePostal: one match fills
    ''' the fields, several leave them untouched and none clears them. An empty city clears both.
    ''' When the combo holds one row or fewer, the fields are not touched. The handler never cancels
    ''' and always marks the data changed.
    ''' </summary>
    Private Sub ChpVille_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpVille.Validating
        Dim chp As Infragistics.Win.UltraWinGrid.UltraCombo = CType(sender, Infragistics.Win.UltraWinGrid.UltraCombo)
        Dim Drvs() As DataRow

        If ChpVille.Text <> "" Then
            If chp.Rows.Count > 1 Then
                If Not chp.SelectedRow Is Nothing Then
                    chp.ActiveRow = chp.SelectedRow

                    ChpCodePostal.Text = chp.ActiveRow.Cells("CodePostal").Text
                    ChpCanton.Text = chp.ActiveRow.Cells("Canton").Text
                Else
                    ' Single quotes are doubled for the DataTable filter, so a text a'b becomes
                    ' Ville = 'a''b'.
                    Drvs = CType(Ds_Datas.sCom_CodePostal.Select("Ville = '" & ChpVille.Text.Replace("'", "''") & "'"), DataRow())

                    If Drvs.Length > 0 Then
                        If Drvs.Length = 1 Then
                            With Drvs(0)
                                ChpCodePostal.Text = Drvs(0).Item("CodePostal").ToString
                                ChpCanton.Text = Drvs(0).Item("Canton").ToString
                            End With
                        End If
                    Else
                        ChpCodePostal.Text = ""
                        ChpCanton.Text = ""
                    End If
                End If
            End If
        Else
            ChpCodePostal.Text = ""
            ChpCanton.Text = ""
        End If

        ' Si la ville est modifiée à l'aide de l'ultracombogrid...
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Validates only editors the user has modified. A failed check cancels the focus change and
    ''' undoes the editor's text; a passed check marks the data changed.
    ''' </summary>
    Private Sub Chp_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpNoClient.Validating, ChpNom.Validating, ChpPrenom.Validating, ChpProfession.Validating, ChpAdresse.Validating, ChpCodePostal.Validating, ChpCanton.Validating, ChpTel.Validating, ChpNatel.Validating, ChpFax.Validating, UltraTextEditor3.Validating, UltraTextEditor4.Validating, ChpURL.Validating, ChpEmail.Validating
        Dim chp As Infragistics.Win.UltraWinEditors.UltraTextEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraTextEditor)
        Dim OK As Boolean

        If chp.Modified Then
            Select Case chp.Name
                Case "ChpNoClient"
                    OK = CsHandleValidation.HandleValidation(sender, e, chp.Text.Trim, chp.Value, False, True)
                Case "ChpCodePostal"
                    Dim DRVs() As DataRow
                    ' City events are switched off while the postal code writes ChpVille, so the
                    ' city's own handlers do not overwrite the canton just looked up; they are
                    ' switched back on at the end of this case.
                    ChpVille.EventManager.AllEventsEnabled = False

                    DRVs = CType(Ds_Datas.sCom_CodePostal.Select("CodePostal='" & ChpCodePostal.Text.Replace("'", "''") & "'"), DataRow())

                    If DRVs.Length > 0 Then
                        If DRVs.Length = 1 Then
                            With DRVs(0)
                                ChpVille.Text = DRVs(0).Item("Ville").ToString
                                ChpCanton.Text = DRVs(0).Item("Canton").ToString
                            End With
                        Else
                            ' Several localities share the postal code: the dialog lists them, and
                            ' a SelectedIndex of -1 means none was chosen, so city and canton keep
                            ' their values.
                            With ObjCFDlgCodePostal
                                .DataRows = DRVs
                                .ShowDialog()

                                If .SelectedIndex <> -1 Then
                                    With DRVs(.SelectedIndex)
                                        ChpVille.Text = .Item("Ville").ToString
                                        ChpCanton.Text = .Item("Canton").ToString
                                    End With
                                End If

                            End With

                        End If

                    Else
                        ChpVille.Text = ""
                        ChpCanton.Text = ""
                    End If

                    ' Mono's BindingSource.EndEdit (UpdateDatas) does not pull the editors written here, as .NET's does: they are pushed now.
                    ChpVille.DataBindings("Value").WriteValue()
                    ChpCanton.DataBindings("Value").WriteValue()

                    ChpVille.EventManager.AllEventsEnabled = True
                    ' A postal code is always accepted, whether or not it matched a locality.
                    OK = True
                Case "ChpURL"
                    ' An invalid URL leaves OK false, so the text is undone; a valid one also
                    ' refreshes the link label.
                    If MelviBex.CsHandleValidation.URLvalidation(chp.Text.Trim, False) Then
                        OK = True
                        SetURL(chp.Text.Trim)
                    End If
                Case "ChpEmail"
                    OK = MelviBex.CsHandleValidation.Emailvalidation(chp.Text.Trim, False)
                Case Else
                    ' fait la validation
                    OK = CsHandleValidation.HandleValidation(sender, e, chp.Text.Trim, chp.Value, False, False)
            End Select

            If Not OK Then
                e.Cancel = True

                chp.Undo()

                Exit Sub
            Else
                DataChanged = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Visibility follows ChpURL's current text, while the displayed value comes from the argument;
    ''' both callers pass ChpURL's text, one of them trimmed.
    ''' </summary>
    Private Sub SetURL(ByVal Text As String)
        If ChpURL.Text.Length = 0 Then
            LkURL.Visible = False
            LkURL.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.Url
            LkURL.Value = ""
        Else
            LkURL.Visible = True
            LkURL.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.Url
            LkURL.Value = Text
        End If
    End Sub

    ''' <summary>
    ''' A country typed that is not in the list reverts to the last valid value; if there is none,
    ''' the field is cleared to DBNull and focus may leave.
    ''' </summary>
    Private Sub CbPays_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles CbPays.ItemNotInList
        If Not e.LastValidValue Is Nothing Then
            CbPays.Value = e.LastValidValue
        Else
            CbPays.Value = DBNull.Value
            e.RetainFocus = False
        End If
    End Sub

    Private Sub NavigatorTexte_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BdnClient.ItemClicked
        Select Case e.ClickedItem.Name
            Case "BdnDeleteItem"
                Dim Msg As String
                ' Client numbers 0 and -1 stand for the reserved empty record or no record, so
                ' deletion is refused and the navigator is left without a delete item.
                If m_NoClient = 0 Or m_NoClient = -1 Then
                    Msg = "Vous ne pouvez pas supprimer cette adresse car elle est réservée pour une adresse vide !."
                    MessageBox.Show(Msg, "Supression d'une adresse", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    BdnClient.DeleteItem = Nothing
                Else
                    Msg = "Voulez-vous supprimer cette Adresse ?."
                    ' The default button is No; only Yes binds DeleteButton as the navigator's
                    ' delete item and marks the data changed.
                    If MessageBox.Show(Msg, "Supression d'une Adresse", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                        BdnClient.DeleteItem = DeleteButton
                        DataChanged = True
                    Else
                        BdnClient.DeleteItem = Nothing
                    End If
                End If
            Case "BdnAddNewItem"
                Try
                    ' Order matters: cancel is enabled, the cursor goes to the name, navigation is
                    ' locked, and DataChanged is set before AddNew raises ListChanged, where
                    ' BdsClient_AddedNew fills the defaults.
                    BdnEscItem.Enabled = True
                    BdnEscItem.ToolTipText = "Annuler nouveau Client"
                    ChpNom.Select()
                    SetBtnEnableNew(True)
                    DataChanged = True
                    ' The client is added here rather than by the navigator: Mono's tool strip drops the click of
                    ' the button that SetBtnEnableNew has just disabled.
                    BdsClient.AddNew()
                Catch ex As Exception
                    ' If adding fails, the pending row is cancelled and the navigation buttons are
                    ' unlocked again.
                    CancelEdit()
                End Try
            Case "BdnEscItem"
                CancelEdit()
            Case "BdnSaveItem"
                ' Saving requires a name or a header; with both empty it is refused and nothing
                ' else in this case runs.
                If ChpNom.Text = "" And CbEntête.Text = "" Then
                    MessageBox.Show("le Nom et/ou l'Entête n'est pas valide ou Vide !." + ChrW(13) + ChrW(10) + "Vous devez remplir soit un Nom ou une Entête ou les deux, mais pas les deux vides !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' A successful UpdateDatas leaves new-client mode and clears DataChanged, which
                ' disables save and cancel; on failure the form stays locked with the changes
                ' pending.
                If UpdateDatas() Then
                    SetBtnEnableNew(False)
                    DataChanged = False
                Else
                    SetBtnEnableNew(True)
                    DataChanged = True
                End If

                ' Re-sorting places a saved or renamed client where the current sort puts it.
                GridClient.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)
            Case "BdnFdClearAllFilter"
                ClearAllFilters()
                ' After the filters are cleared, the saved column layout is reloaded, and the
                ' resize then recomputes the Nom width for the restored columns.
                LoadGridsColumnsState(GridClient.DisplayLayout.Bands(0), "GridAdresseClient.xml")
                GridResize(GridClient)
            Case "BdnImprime"
                PrintList()
        End Select
    End Sub

    ''' <summary>
    ''' Discards the pending edit of the current client and unlocks navigation. DataChanged is not
    ''' touched here, so the save and cancel buttons keep their state.
    ''' </summary>
    Private Sub CancelEdit()
        BdsClient.CancelEdit()
        SetBtnEnableNew(False)
        BdnEscItem.ToolTipText = "Annuler"
    End Sub

End Class
