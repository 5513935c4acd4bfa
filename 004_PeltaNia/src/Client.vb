' Drives a client-editing form in which three grids (clients, contacts, objets) and the field
' editors are bound through BdsClient to the Ds_Datas dataset. LoadDatas merges a caller-supplied
' dataset into Ds_Datas and marks it unchanged. UpdateDatas pushes pending edits, raises
' DataUpdated with only the changed rows, and reads the outcome back from the same event arguments
' before accepting changes. A right-click in a grid records the row under the cursor, the context
' menu uses that row to decide whether to open, and the menu items add, delete or clear filters.
' Option Compare Text makes every string =, <> and Select Case test in the file case-insensitive,
' unlike String.Contains.
Option Compare Text

Imports System.Data.OleDb
Imports System.Globalization
Imports System.ComponentModel
Imports MelviBex
Imports TelreNex

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win

Partial Public Class CFClient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' UpdateDatas reads UpdateError and the three counts back from the arguments object after this
    ''' event returns, so a handler reports its result by setting them on that object.
    ''' </summary>
    Public Event DataUpdated As DataUpdatedEventHandler

    Public Delegate Sub DataUpdatedEventHandler(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs)

    ''' <summary>
    ''' Grid_MouseDown fills m_RowContext and NullifyAllContextObjects clears all five fields;
    ''' ContextMenuStrip_Opening reads m_RowContext to decide whether the menu may open.
    ''' </summary>
    Private m_CellContext As UltraGridCell
    Private m_RowContext As UltraGridRow
    Private m_ColumnContext As UltraGridColumn
    Private m_BandContext As UltraGridBand
    Private m_ColumnHeaderContext As Infragistics.Win.UltraWinGrid.ColumnHeader

    'Client n°
    ' N° du Client
    Private Function GetNewNoClient() As Integer

        ' Returns 0 when BdsClient is empty or every NoClient is null. Otherwise it is the table
        ' maximum plus one, so with existing numbers 3, 17 and 41 the result is 42. The emptiness
        ' test uses the binding source count, but Compute scans all rows of sCom_Client.
        Dim Result As Integer = 0
        Dim NewNum As Object

        If BdsClient.Count > 0 Then
            NewNum = Ds_Datas.sCom_Client.Compute("Max([NoClient])", Nothing)
            If NewNum IsNot DBNull.Value Then
                Result = CInt(NewNum) + 1
            End If
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Builds a single client import item, wraps it in a collection and shows the import dialog
    ''' modally. Nothing is reloaded here after the dialog closes.
    ''' </summary>
    Private Sub ToolStripBtnImporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BdnImporte.Click

        Dim frmImport As New TelreNex.CFImportDatas
        Dim Item As New TelreNex.ImportItem
        Dim Collection As New TelreNex.ImportColl

        Item.ImportName = "Client"
        Item.ImportDésignation = "Importation des Clients"
        Item.ImportFlag = True
        Item.MsgTitle = "Importe les données SELREVEL"
        Item.MsgItem = "Importation des Clients"
        Item.MsgSubItem = ""

        Collection.Add(Item)
        frmImport.ImportColl = Collection
        frmImport.ShowDialog()

    End Sub

    ''' <summary>
    ''' Shared by all three grids. Only the right button matters: the context is cleared first, so a
    ''' right-click on a header or an empty area leaves m_RowContext as Nothing, and the context
    ''' menu then cancels itself.
    ''' </summary>
    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridClient.MouseDown, GridObjet.MouseDown, GridContacts.MouseDown
        Dim CurrentGrid As UltraGrid = CType(sender, UltraGrid)

        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            'Ici on doit vider toutes les variables d'instances stockant le contexte 
            NullifyAllContextObjects()

            ' Get the CellUIElement under the mouse.
            Dim pnt As New Point(e.X, e.Y)
            ' ElementFromPoint returns the deepest UI element at the point, and GetContext walks
            ' its context to find the owning row, if there is one.
            Dim uie As UIElement = CType(CurrentGrid.DisplayLayout.UIElement, UIElement).ElementFromPoint(pnt)
            If uie IsNot Nothing Then
                Dim rwcntxt As UltraGridRow = CType(uie.GetContext(GetType(UltraGridRow)), UltraGridRow)

                If (rwcntxt IsNot Nothing) Then m_RowContext = rwcntxt

            End If
        End If
    End Sub

    Private Sub NullifyAllContextObjects()
        m_BandContext = Nothing
        m_CellContext = Nothing
        m_ColumnContext = Nothing
        m_ColumnHeaderContext = Nothing
        m_RowContext = Nothing
    End Sub

    ''' <summary>
    ''' The menu is refused when no row was under the last right-click, when the grid is empty, or
    ''' when nothing is selected. Or does not short-circuit, so all three tests are always
    ''' evaluated.
    ''' </summary>
    Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CtxMenuStrip.Opening

        Dim ContextMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)
        Dim CurrentGrid As UltraGrid = CType(ContextMenu.SourceControl, UltraGrid)

        If (m_RowContext Is Nothing) Or _
            (CurrentGrid.Rows.Count = 0) Or _
            (CurrentGrid.Selected.Rows.Count = 0) Then
            e.Cancel = True
            Return
        End If

        ' Template add rows and add rows are not yet committed records, so no menu is shown for
        ' them.
        If (m_RowContext.IsTemplateAddRow Or m_RowContext.IsAddRow) Then
            e.Cancel = True
            Return
        End If
        Dim SelectedRows As SelectedRowsCollection = CurrentGrid.Selected.Rows

        Call InitCtxGrid(CurrentGrid, ContextMenu, SelectedRows)


    End Sub

    ''' <summary>
    ''' Sets the text, visibility and enabled state of the three menu items by grid name. A grid
    ''' whose name matches neither case leaves the items as they were. Both branches currently set
    ''' identical values.
    ''' </summary>
    Private Sub InitCtxGrid(ByVal Grid As UltraGrid, ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection)

        Dim EnabledErase As Boolean
        Dim NewItem As ToolStripItem
        Dim EraseItem As ToolStripItem
        Dim EraseFiltersItem As ToolStripItem

        ' When called from ContextMenuStrip_Opening the grid already has rows, so Erase ends up
        ' enabled whenever the menu is visible.
        If Grid.Rows.Count > 0 Then EnabledErase = True

        Select Case Grid.Name
            Case "GridClient"
                If Grid.Rows.Count > 0 Then EnabledErase = True

                NewItem = CtxMenu.Items("CtxNew")
                ' The & before a letter makes it the menu mnemonic; concatenating vbNullString
                ' leaves the literal unchanged.
                NewItem.Text = vbNullString & "&Nouvelle"
                NewItem.Visible = True
                NewItem.Enabled = True

                EraseItem = CtxMenu.Items("CtxErase")
                EraseItem.Text = vbNullString & "&Supprimer"
                EraseItem.Visible = True
                EraseItem.Enabled = EnabledErase

                EraseFiltersItem = CtxMenu.Items("CtxEraseFilters")
                EraseFiltersItem.Text = vbNullString & "Supprime tous les &Filtres des listes"
                EraseFiltersItem.Visible = True
                EraseFiltersItem.Enabled = True

            Case "GridContacts", "GridObjet"
                If Grid.Rows.Count > 0 Then EnabledErase = True

                NewItem = CtxMenu.Items("CtxNew")
                NewItem.Text = vbNullString & "&Nouvelle"
                NewItem.Visible = True
                NewItem.Enabled = True

                EraseItem = CtxMenu.Items("CtxErase")
                EraseItem.Text = vbNullString & "&Supprimer"
                EraseItem.Visible = True
                EraseItem.Enabled = EnabledErase

                EraseFiltersItem = CtxMenu.Items("CtxEraseFilters")
                EraseFiltersItem.Text = vbNullString & "Supprime tous les &Filtres des listes"
                EraseFiltersItem.Visible = True
                EraseFiltersItem.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' One handler serves every grid: the item name picks the action, and the grid is recovered
    ''' from the SourceControl of the menu that owns the clicked item.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxNew.Click, CtxErase.Click, CtxEraseFilters.Click
        Dim MnuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim CurrentGrid As UltraGrid = CType(CType(MnuItem.Owner, ContextMenuStrip).SourceControl, UltraGrid)

        Select Case MnuItem.Name

            ' A new record is always added to BdsClient, whichever grid opened the menu. Focus
            ' then moves to ChpNom, and the escape button and DataChanged flag show an unsaved
            ' addition; any exception rolls the addition back through CancelEdit.
            Case "CtxNew"
                Try
                    BdsClient.AddNew()
                    BdnEscItem.Enabled = True
                    BdnEscItem.ToolTipText = vbNullString & "Annuler nouveau Client"

                    ChpNom.Select()

                    Me.SetBtnEnableNew(True)
                    Me.DataChanged = True

                Catch ex As Exception
                    Me.CancelEdit()
                    MessageBox.Show("Erreur lors de l'ajout du Client !." & vbNewLine & ex.Message, "CtxNew", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Finally
                End Try

            ' Deleting only marks the rows as deleted in Ds_Datas; they are sent on through
            ' DataUpdated on the next UpdateDatas call.
            Case "CtxErase"
                If CurrentGrid.Rows.Count > 0 Then
                    Dim CollRows As SelectedRowsCollection = CurrentGrid.Selected.Rows
                    CurrentGrid.DeleteSelectedRows()
                End If

            Case "CtxEraseFilters"
                ClearAllFilters()

        End Select
    End Sub

    ' Gestionnaire de Datas
    Private Sub ObjDataServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjDatasServer.DataLoad
        ' DoEvents lets the status bar repaint during a synchronous load, but it also processes
        ' any other pending input at that moment.
        Me.StatusBar.Panels.Item("Status").Text = MsgLoading
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A progress event with InitValue resets the bar to its new Min..Max range and shows the
    ''' message; every other event only moves the value.
    ''' </summary>
    Private Sub ObjDataServer_Progress(ByVal sender As Object, ByVal e As TelreNex.DataServerProgressEventArgs) Handles ObjDatasServer.Progress
        Dim ProgressInfo As Infragistics.Win.UltraWinStatusBar.ProgressBarInfo = Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo

        If e.InitValue Then
            ProgressInfo.Value = 0
            ProgressInfo.Minimum = e.Min
            ProgressInfo.Maximum = e.Max
            Me.StatusBar.Panels.Item("Status").Text = e.Message
        Else
            ProgressInfo.Value = e.Value
        End If

        ProgressInfo = Nothing
        Me.StatusBar.Refresh()
    End Sub

    ' --------------
    ' Data (DataSet)
    ' --------------
    Private Function LoadDatas(ByVal DataSet As TelreNex.DsDatas) As Boolean

        Try
            ' Binding is suspended while the four tables merge so the grids do not rebuild for
            ' every row. If a merge throws, binding is resumed, the error box is shown and the
            ' function returns False.
            Me.BdsClient.SuspendBinding()
            Me.BdsClient.RaiseListChangedEvents = False

            ' Merge matches incoming rows to existing ones by primary key and updates them; tables
            ' without a key simply get the rows appended.
            Ds_Datas.sCom_Client.Merge(DataSet.sCom_Client)
            Ds_Datas.sCom_Contact.Merge(DataSet.sCom_Contact)
            Ds_Datas.sCom_Objet.Merge(DataSet.sCom_Objet)
            Ds_Datas.sCom_CodePostal.Merge(DataSet.sCom_CodePostal)

            Me.BdsClient.ResumeBinding()
            Me.BdsClient.RaiseListChangedEvents = True

            ' Accepting after the merge turns loaded rows into unchanged rows, so a later
            ' GetChanges in UpdateDatas does not send freshly loaded data back as additions.
            Ds_Datas.AcceptChanges()
            Me.SetPositionChanged()

            Return True

        Catch ex As Exception
            Me.BdsClient.ResumeBinding()
            Me.BdsClient.RaiseListChangedEvents = True
            MessageBox.Show("Erreur lors du chargement des données !." & vbNewLine & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when the save completed without UpdateError. With no pending changes, no
    ''' event is raised, the counters show 0 and the result is still True.
    ''' </summary>
    Private Function UpdateDatas() As Boolean

        Dim result As Boolean
        Dim evntDataUpdated As New TelreNex.UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)

        ' Repaints the form before the potentially long save begins.
        Me.Update()

        ' Each grid commits any cell still in edit mode, and EndEdit commits the current record.
        ' Without these steps the last edit would be missing from GetChanges.
        Me.GridClient.UpdateData()
        Me.GridContacts.UpdateData()
        Me.GridObjet.UpdateData()
        Me.BdsClient.EndEdit()

        Try
            With Me.StatusBar
                .Panels("Updated").Text = String.Empty
                .Panels("Deleted").Text = String.Empty
                .Panels("Added").Text = String.Empty

                .Panels("Status").Text = "Veuillez patienter, Enregistrements des Clients..."

                Dim ProgressInfo As Infragistics.Win.UltraWinStatusBar.ProgressBarInfo = Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo
                ProgressInfo.Value = 0
                ProgressInfo.Minimum = 0
                ProgressInfo.Maximum = 100
                Me.StatusBar.Refresh()

                ' The led stays red if the save fails and turns lime only on success, so its
                ' colour reflects whether unsaved changes may remain.
                Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red

                If Ds_Datas.HasChanges Then
                    Dim dsChanges As TelreNex.DsDatas = CType(Ds_Datas.GetChanges(), TelreNex.DsDatas)
                    If dsChanges IsNot Nothing Then
                        ' Rows flagged with errors block the save entirely; the event is not
                        ' raised and UpdateError is set.
                        If dsChanges.HasErrors Then
                            MessageBox.Show("Erreur lors de l'enregistrement des Clients !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            evntDataUpdated.UpdateError = True
                        Else
                            evntDataUpdated.DataSetChange = dsChanges
                            evntDataUpdated.DataSet = Ds_Datas
                            RaiseEvent DataUpdated(Me, evntDataUpdated)

                            ' AcceptChanges runs only if the handler left UpdateError false, so
                            ' failed changes stay pending and are offered again on the next save.
                            If evntDataUpdated.UpdateError = False Then
                                Me.StatusBar.Panels("Status").Text = "Clients enregistrée(s)..."
                                Ds_Datas.AcceptChanges()
                            End If
                        End If
                    End If
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Clients !." & vbNewLine & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            evntDataUpdated.UpdateError = True
        End Try

        ' Counters and DataChanged are updated only on success; on failure the previous counters
        ' have already been blanked above.
        If evntDataUpdated.UpdateError = True Then
            Me.StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Clients !."
        Else

            With Me.StatusBar
                .Panels("Updated").Text = evntDataUpdated.DatasModified.ToString
                .Panels("Deleted").Text = evntDataUpdated.DatasDeleted.ToString
                .Panels("Added").Text = evntDataUpdated.DatasAdded.ToString
                result = True

                Me.DataChanged = False
                Me.StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            End With
        End If

        ' The progress bar is reset on both paths, whatever the handler left in it.
        Me.StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        Me.StatusBar.Refresh()

        Return result

    End Function

    ''' <summary>
    ''' Retourne le code postal de la commune concernée
    ''' </summary>
    Private Function GetCodePostal(ByVal Ville As String) As String
        ' Returns an empty string for a blank town, for no match, and also when several rows share
        ' the town name, since an ambiguous town gives no single postcode. Quotes are doubled for
        ' the filter, so L'Isle becomes 'L''Isle'. A Nothing argument throws inside the Try and is
        ' reported in a message box.
        Dim CP As String = String.Empty

        Try
            If Ville.Trim <> "" Then
                Dim rowsFound() As DataRow = Ds_Datas.sCom_CodePostal.Select("Ville = '" & Ville.Replace("'", "''") & "'")

                If rowsFound.Length > 0 Then
                    If rowsFound.Length = 1 Then
                        CP = rowsFound(0).Item("CodePostal").ToString
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbNewLine & ex.Message, "GetCodePostal", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return CP

    End Function

    ''' <summary>
    ''' Retourne la ville 
    ''' </summary>
    Private Function GetVille(ByVal CodePostal As String) As String
        ' Mirror of GetCodePostal. A postcode shared by several towns matches more than one row
        ' and returns an empty string, and only a single match yields a town.
        Dim V As String = String.Empty

        Try
            If CodePostal.Trim <> "" Then
                Dim rowsFound() As DataRow = Ds_Datas.sCom_CodePostal.Select("CodePostal = '" & CodePostal.Replace("'", "''") & "'")

                If rowsFound.Length > 0 Then
                    If rowsFound.Length = 1 Then
                        V = rowsFound(0).Item("Ville").ToString
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbNewLine & ex.Message, "GetVille", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return V

    End Function

    '------------------
    '   Catégorie
    '------------------
    Private Sub GroupByCatégorie()
        ' Fills the combo with the distinct Catégorie values: ToTable(True, ...) removes
        ' duplicates, and the default DataView skips deleted rows. The Count column is added after
        ' binding and gets no values here.
        Console.WriteLine("GroupByCatégorie")
        If Ds_Datas.sCom_Client.Rows.Count > 0 Then
            Dim dw As New DataView(Ds_Datas.sCom_Client)
            Dim dtGroupBy As DataTable = dw.ToTable(True, "Catégorie")
            Me.CbCatégorie.DataSource = dtGroupBy

            dtGroupBy.Columns.Add("Count", GetType(Integer))
        Else
            ' With no client rows the combo gets a single "-" item instead of a data source.
            Me.CbCatégorie.Items.Add("-")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilt every time either editor passes validation, so the list follows values entered in
    ''' the records.
    ''' </summary>
    Private Sub CbCatégorie_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCatégorie.Validated, UltraComboEditor3.Validated
        Call GroupByCatégorie()
    End Sub

    '------------------
    '   Indice
    '------------------
    Private Sub GroupByIndice()
        ' Same distinct-value rebuild as GroupByCatégorie, applied to the Indice column.
        Console.WriteLine("GroupByIndice")
        If Ds_Datas.sCom_Client.Rows.Count > 0 Then
            Dim dw As New DataView(Ds_Datas.sCom_Client)
            Dim dtGroupBy As DataTable = dw.ToTable(True, "Indice")
            Me.CbIndice.DataSource = dtGroupBy

            dtGroupBy.Columns.Add("Count", GetType(Integer))
        Else
            Me.CbIndice.Items.Add("-")
        End If
    End Sub

    Private Sub CbIndice_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbIndice.Validated, UltraComboEditor1.Validated
        Call GroupByIndice()
    End Sub

    '------------------
    '   Entête
    '------------------
    Private Sub GroupByEntête()
        ' Same distinct-value rebuild as GroupByCatégorie, applied to the Entête column.
        Console.WriteLine("GroupByEntête")
        If Ds_Datas.sCom_Client.Rows.Count > 0 Then
            Dim dw As New DataView(Ds_Datas.sCom_Client)
            Dim dtGroupBy As DataTable = dw.ToTable(True, "Entête")
            Me.CbEntête.DataSource = dtGroupBy

            dtGroupBy.Columns.Add("Count", GetType(Integer))
        Else
            Me.CbEntête.Items.Add("-")
        End If
    End Sub

    Private Sub CbEntête_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbEntête.Validated, UltraComboEditor2.Validated
        Call GroupByEntête()
    End Sub

    Private Sub ListCountry()
        Dim AllCultures As CultureInfo() = CultureInfo.GetCultures(CultureTypes.AllCultures)

        Dim aCurrentCulture As CultureInfo
        For Each aCurrentCulture In AllCultures
        Next

    End Sub

    ''' <summary>
    ''' A blank field does nothing. Otherwise the only check is that the trimmed text contains both
    ''' @ and a dot, so a@b is refused and a.b@c passes. The untrimmed text is what gets passed to
    ''' OpenNewEmail.
    ''' </summary>
    Private Sub ChpEmail_EditorButtonClick(ByVal sender As Object, ByVal e As UltraWinEditors.EditorButtonEventArgs) Handles ChpEmail.EditorButtonClick
        Dim strAdress As String = Me.ChpEmail.Text

        strAdress = strAdress.Trim

        If strAdress <> String.Empty Then
            If strAdress.Contains("@") And strAdress.Contains(".") Then
                ' Ouvrir la boite d'envoi
                OpenNewEmail(Me.ChpEmail.Text)
            Else
                Windows.Forms.MessageBox.Show("Adresse Email invalide !.", "Erreur", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only cells whose resolved style is URL in the Email column react; the Key test is
    ''' case-insensitive under Option Compare Text.
    ''' </summary>
    Private Sub Grid_DoubleClickCell(ByVal sender As Object, ByVal e As DoubleClickCellEventArgs) Handles GridClient.DoubleClickCell
        Dim strAdress As String

        If e.Cell.StyleResolved = ColumnStyle.URL Then
            If e.Cell.Column.Key = "Email" Then
                strAdress = e.Cell.Text
                strAdress = strAdress.Trim

                If strAdress <> String.Empty Then
                    If strAdress.Contains("@") And strAdress.Contains(".") Then
                        ' Ouvrir la boite d'envoi
                        OpenNewEmail(e.Cell.Text)
                    Else
                        Windows.Forms.MessageBox.Show("Adresse Email invalide !.", "Erreur", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        End If

    End Sub

    Public Function OpenNewEmail(ByVal EmailAddress As String, Optional ByVal Objet As String = "", Optional ByVal TexteMessage As String = "") As Boolean

        OpenNewEmail = True
        Dim strNewEmail As String

        strNewEmail = EmailAddress
        ' vérification du formatage 
        If LCase(Strings.Left(strNewEmail, 7)) <> "mailto:" Then
            ' The prefix test is case-insensitive, so an address already starting with MAILTO: is
            ' kept and gets no second prefix.
            strNewEmail = String.Concat("mailto:", strNewEmail)
        End If

        If Objet <> "" Then strNewEmail = String.Concat(strNewEmail, "?subject=", Objet)
        If TexteMessage <> "" Then
            If Objet = "" Then
                strNewEmail = strNewEmail & "?"
            Else
                strNewEmail = strNewEmail & "&"
            End If
            strNewEmail = String.Concat(strNewEmail, "body=", TexteMessage)
        End If


        ' Process.Start hands the URI to the default handler registered for mailto on the machine.
        Try
            ' Ouvre l'instance email par défaut en plaçant le sujet défini ci-haut dans le sujet du courriel.
            Process.Start(strNewEmail)
        Catch
            OpenNewEmail = False
        End Try

    End Function

    ''' <summary>
    ''' The provider is attached only while the mouse is over an editor button, so other parts of
    ''' the editor keep their normal tooltips.
    ''' </summary>
    Private Sub ChpEmail_MouseEnterElement(ByVal sender As Object, ByVal e As UIElementEventArgs) Handles ChpEmail.MouseEnterElement
        ' Create a new tooltip object.
        If TypeOf (e.Element) Is EditorButtonUIElement Then
            e.Element.ToolTipItem = New EditorButtonToolTipProvider
        End If
    End Sub

    Private Sub ChpEmail_MouseLeaveElement(ByVal sender As Object, ByVal e As UIElementEventArgs) Handles ChpEmail.MouseLeaveElement
        If TypeOf (e.Element) Is EditorButtonUIElement Then
            ' Only a provider of this type is removed, so tooltip items set elsewhere on the
            ' element are left alone.
            If TypeOf (e.Element.ToolTipItem) Is EditorButtonToolTipProvider Then
                e.Element.ToolTipItem = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies each row of GridClient.Rows that is not filtered out into a new client table and
    ''' opens the report on that copy. ImportRow keeps the values and the row state; with no visible
    ''' rows only a message is shown.
    ''' </summary>
    Private Sub PrintList()
        Dim Datas As New TelreNex.DsDatas.sCom_ClientDataTable
        Dim row As UltraGridRow
        Dim rowView As DataRowView

        Dim enumerator As Infragistics.Win.UltraWinGrid.RowEnumerator = Me.GridClient.Rows.GetEnumerator()

        While (enumerator.MoveNext())
            row = CType(enumerator.Current, UltraGridRow)
            If row.IsFilteredOut = False Then
                rowView = CType(row.ListObject, DataRowView)
                Datas.ImportRow(CType(rowView.Row, DataRow))
            End If
        End While

        If Datas.Rows.Count > 0 Then
            Dim FrmRpt As New RpwClients(Datas)
            FrmRpt.Show()
        Else
            MessageBox.Show("Aucune Datas à imprimer !.", "Impression de la liste Clients", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

End Class

''' <summary>
''' Supplies the tooltip text for the ChpEmail editor buttons while the mouse is over them.
''' </summary>
Friend Class EditorButtonToolTipProvider
    Implements IToolTipItem

    Private Function GetToolTipInfo(ByVal mousePosition As System.Drawing.Point, _
          ByVal element As Infragistics.Win.UIElement, _
          ByVal previousToolTipElement As Infragistics.Win.UIElement, _
          ByVal toolTipInfoDefault As Infragistics.Win.ToolTipInfo) As Infragistics.Win.ToolTipInfo _
          Implements Infragistics.Win.IToolTipItem.GetToolTipInfo

        ' The tooltip being shown may be specific to the EditorButton that the 
        ' user has the mouse over but we can only get this info from the elements 
        ' context. Use the IsContextAvailable property and calling the GetContext 
        ' method passing in a type of Context object that is known to be used by 
        ' the EditorButtonUIElement.

        Dim editorButton As EditorButton = TryCast(element.GetContext(GetType(EditorButton), False), EditorButton)
        ' Only the button keyed OpenEmail gets custom text; any other button returns the default
        ' tooltip information unchanged.
        If editorButton IsNot Nothing Then
            If editorButton.Key = "OpenEmail" Then
                toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour créer un nouveau Message..."
            End If
        End If
        Return toolTipInfoDefault

    End Function

End Class

''' <summary>
''' Lets an editor display a stored fraction as a percentage: a stored 0.125 shows as 12.5, and a
''' typed 12.5 is stored as 0.125.
''' </summary>
Public Class csPercentageDataFilter
    Implements IEditorDataFilter


    ''' <summary>
    ''' Null, DBNull or non-convertible values return Nothing with Handled left false, which leaves
    ''' the conversion to the editor's default handling.
    ''' </summary>
    Public Function Convert(ByVal conversionArgs As EditorDataFilterConvertArgs) As Object Implements IEditorDataFilter.Convert
        ' Initialize return value.
        Dim returnValue As Object = Nothing

        ' Determine the direction we are converting.
        Select Case conversionArgs.Direction

            ' TO VALUE conversion (whatever is displayed, convert to floating point).
            Case ConversionDirection.EditorToOwner
                ' Make sure the display value is not null and is convertible to a decimal or percent
                ' value.
                If (Not conversionArgs.Value Is Nothing) AndAlso (Not TypeOf conversionArgs.Value Is DBNull) AndAlso (TypeOf conversionArgs.Value Is IConvertible) Then
                    ' Convert value to a decimal.
                    Dim inputDisplayValue As Decimal = System.Convert.ToDecimal(conversionArgs.Value)

                    ' Set handled to true so that even if value is null and our conversion routine
                    ' hasn't occurred, the EmbeddedDataFilterState will not do the automatic conversion
                    ' and we may not get the expected behavior.
                    conversionArgs.Handled = True

                    ' Percentages need to be stored as double values between 0.0 
                    ' to 1.0. Since we are converting from a percent display value, convert 
                    ' the value by dividing by 100.
                    returnValue = CDbl(inputDisplayValue) / 100
                End If

            ' This direction returns a Decimal, while the editor-to-owner direction returns a
            ' Double.
            Case ConversionDirection.OwnerToEditor
                ' Make sure the display value is not null and is convertible to a double value.
                If (Not conversionArgs.Value Is Nothing) AndAlso (Not TypeOf conversionArgs.Value Is DBNull) AndAlso (TypeOf conversionArgs.Value Is IConvertible) Then
                    ' Convert value to a decimal.
                    Dim inputDisplayValue As Decimal = System.Convert.ToDecimal(conversionArgs.Value)

                    ' Set handled to true so that even if value is null and our conversion routine
                    ' hasn't occurred, the EmbeddedDataFilterState will not do the automatic conversion
                    ' and we may not get the expected behavior.
                    conversionArgs.Handled = True

                    ' Percentages need to be stored as double values between 0.0 
                    ' to 1.0. Since we are converting to a percentage, convert 
                    ' the incoming value to a percentage by multiplying by 100.
                    returnValue = inputDisplayValue * 100
                End If
        End Select

        ' Nothing is returned for unhandled values and for any direction other than the two
        ' listed.
        Return returnValue
    End Function


End Class
