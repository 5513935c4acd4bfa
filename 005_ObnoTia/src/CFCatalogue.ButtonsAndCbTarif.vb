' Option Compare Text makes every string comparison in this file ignore case, including the tarif
' and database-name tests and the Select Case on the button name. The code drives the catalogue
' form's buttons, the tarif combo and the article-text grid. Choosing a row in CbTarif is the
' central path. If the row names a different database and the form is loaded, the user is offered
' a save, the dataset is cleared, LoadCatalogue is raised and BdsTarif is repositioned. Otherwise
' only BdsTarif moves. m_Tarif, m_BaseName, m_FormLoaded and DataChanged carry this state between
' calls. Grid column layouts are written by SaveGridsColumnsState and read back by
' LoadGridsColumnsState during InitializeLayout, using the same file names.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports Infragistics.Win
Imports MelviBex
Imports CalriBexInfragisticsShared

Partial Public Class CFCatalogue
    Inherits System.Windows.Forms.Form

#Region " Declaration Variables "

#End Region

#Region " Controles "

#End Region

#Region " Private Custom Function "

    ''' <summary>
    ''' The toolbar, header group and tab are switched together, so the form is either fully usable
    ''' or fully locked; RowSelected calls this with True once a new catalogue has been loaded.
    ''' </summary>
    Private Sub EnableLoad(ByVal fEnable As Boolean)

        ToolStrip.Enabled = fEnable
        GrpEntête.Enabled = fEnable
        Tab.Enabled = fEnable

    End Sub
    ''' <summary>
    ''' Both modes leave OK enabled and change only its caption and whether Cancel is shown;
    ''' BtnOk_Click reads the same m_ModeDialogue flag to choose between hiding and closing.
    ''' </summary>
    Private Sub SetModeDialogue()
        'Initialise le mode d'appel de la Form

        If m_ModeDialogue Then
            ' En mode dialogue les boutons [OK] et [Cancel]

            BtnOK.Text = "&Ok"
            BtnOK.Enabled = True

            BtnAnnuler.Visible = True
        Else
            BtnOK.Text = "&Fermer"
            BtnOK.Enabled = True

            BtnAnnuler.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Every band's column filters are cleared, child bands included, on GridArticleTexte and
    ''' GridArticlePrix; GridArticleDétailPrix is not touched here.
    ''' </summary>
    Private Sub ClearAllFilters()

        ' Initialise tous les Filtre de la Grille

        ' [GridArticleTexte]
        For Each band As Infragistics.Win.UltraWinGrid.UltraGridBand In GridArticleTexte.DisplayLayout.Bands
            band.ColumnFilters.ClearAllFilters()
        Next

        ' [GridArticlePrix]
        For Each band As Infragistics.Win.UltraWinGrid.UltraGridBand In GridArticlePrix.DisplayLayout.Bands
            band.ColumnFilters.ClearAllFilters()
        Next

    End Sub
    ''' <summary>
    ''' Before the form has loaded, the value is not even stored, so such a call has no effect;
    ''' afterwards SetCurTarif selects the matching combo row, which can raise CbTarif_RowSelected.
    ''' </summary>
    Public Sub SetTarif(ByVal Tarif As String)
        If m_FormLoaded Then
            m_Tarif = Tarif
            SetCurTarif()
        End If

    End Sub
    ''' <summary>
    ''' The box offers Yes/No/Cancel with Cancel as the default button. When DataChanged is False,
    ''' no box is shown and the function falls through, so the caller receives the default
    ''' DialogResult.None.
    ''' </summary>
    Private Function DataModified() As DialogResult

        If DataChanged Then
            Dim reponse As DialogResult = MessageBox.Show("Des Modifications ont été apportées aux Catalogues !." _
                                                          & vbCrLf & "Voulez-vous les sauvegardées ?.", "Catalogues",
                                                          MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question,
                                                          MessageBoxDefaultButton.Button3)
            ' vbYes and vbNo share their underlying values with DialogResult.Yes and
            ' DialogResult.No, so the comparison works. DataChanged is cleared only when
            ' UpdateDatas reports success, so a failed save leaves the flag set.
            If reponse = vbYes Then
                If UpdateDatas() Then
                    DataChanged = False
                End If
            ElseIf reponse = vbNo Then
                ' Answering No discards every pending change in the dataset before the answer is
                ' returned. Cancel keeps them.
                Try
                    ' Annule toutes les modification
                    Ds_Catalogue.RejectChanges()
                Catch ex As Exception
                    ' If rejecting fails, the error is shown but No is still returned to the
                    ' caller.
                    MessageBox.Show("Erreur lors de l'annulation des modifications !." _
                                                          & vbCrLf & ex.Message, "DataModified",
                                                          MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            ' The user's answer is passed back unchanged, so the caller can tell Cancel apart and
            ' abort whatever it was doing.
            Return reponse
        End If
    End Function
    ''' <summary>
    ''' One XML file per band is written into the UserDataGrid folder under the application path,
    ''' holding that band's column layout.
    ''' </summary>
    Private Sub SaveGridsColumnsState()

        Dim XmlFileName As String
        ' AddDirSep is applied to the folder before the file name is appended, so the name joins
        ' the folder as a separate path element.
        XmlFileName = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\" & "UserDataGrid") _
                        & "GridArticleTexte.xml"
        ' This file is read back for band 0 in GridArticleTexte_InitializeLayout.
        CsGridSerialize.GridColumnSerialize(GridArticleTexte.DisplayLayout.Bands(0), XmlFileName)

        XmlFileName = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\" & "UserDataGrid") _
                        & "GridArticleTexteToPrix.xml"
        ' GridArticlePrix band 0 (below) is written to its own file, so this file keeps the
        ' layout of band 1 of GridArticleTexte. That is what InitializeLayout later applies
        ' to band 1 of GridArticleTexte.
        CsGridSerialize.GridColumnSerialize(GridArticleTexte.DisplayLayout.Bands(1), XmlFileName)

        XmlFileName = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\" & "UserDataGrid") _
                        & "GridArticlePrix.xml"
        CsGridSerialize.GridColumnSerialize(GridArticlePrix.DisplayLayout.Bands(0), XmlFileName)

        XmlFileName = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\" & "UserDataGrid") _
                        & "GridArticleDétailPrix.xml"
        CsGridSerialize.GridColumnSerialize(GridArticleDétailPrix.DisplayLayout.Bands(0), XmlFileName)

    End Sub
    ''' <summary>
    ''' The folder is rebuilt exactly as in SaveGridsColumnsState, so callers pass only the bare
    ''' file name. A missing file leaves the band untouched.
    ''' </summary>
    Private Sub LoadGridsColumnsState(ByVal Band As UltraWinGrid.UltraGridBand, ByVal XmlFileName As String)

        Try
            XmlFileName = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\" & "UserDataGrid") _
                            & XmlFileName
            If File.Exists(XmlFileName) Then
                Dim lst As List(Of ItemPropColumn)
                lst = CsGridSerialize.GridColumnDeSerialize(XmlFileName)
                ' Only Hidden and Width are restored. Saved columns the band no longer has are
                ' skipped through the IndexOf = -1 test, and band columns absent from the file
                ' keep their current settings.
                If Not lst Is Nothing Then
                    For Each ipc As ItemPropColumn In lst
                        Dim ColName As String = ipc.ColumnName
                        If Band.Columns.IndexOf(ColName) <> -1 Then
                            With Band.Columns(ColName)
                                .Hidden = ipc.ColumnHidden
                                .Width = ipc.ColumnWidth
                            End With
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' A read or parse failure shows a message and stops applying the list, so entries
            ' after the failing one are not used.
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "LoadGridsColumnsState", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region " BtnClick Event "

    ''' <summary>
    ''' Although only BtnOK is wired through Handles, the handler still dispatches on the button's
    ''' Name.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) _
        Handles BtnOK.Click

        Dim Btn As Infragistics.Win.Misc.UltraButton = sender

        ' Si une donnée est entrain de changer, l'action du BtnClick sur BtnOK est perdue !. 
        ' L'opération UpdateData sera effectuée à la place de la sauvegarde
        GridArticleTexte.UpdateData()
        ' Registry values are saved before the form is hidden or closed, so they are written in
        ' both modes.
        SetRegValues()

        Select Case Btn.Name
            Case "BtnOK"
                ' [OK]
                If m_ModeDialogue Then

                    ' The output fields are emptied first, so with no selected row the caller
                    ' reads empty strings instead of an earlier selection.
                    m_NoArticle = String.Empty
                    m_Désignation = String.Empty
                    m_Libellé = String.Empty
                    m_Unité = String.Empty

                    ' Only the first selected row is returned when several rows are selected.
                    If GridArticleTexte.Selected.Rows.Count > 0 Then
                        m_NoArticle = GridArticleTexte.Selected.Rows(0).Cells("NoArticle").Text
                        m_Désignation = GridArticleTexte.Selected.Rows(0).Cells("Désignation").Text
                        m_Libellé = GridArticleTexte.Selected.Rows(0).Cells("Libellé").Text
                        m_Unité = GridArticleTexte.Selected.Rows(0).Cells("Unité").Text
                    End If
                    ' Hiding instead of closing keeps the instance and its m_ fields alive, so the
                    ' caller can read the chosen article after the dialog returns.
                    Me.Hide()
                Else
                    ' Correction bug en mode ShowDialog
                    Me.Close()
                End If

            Case ""
                ' Annuler
            Case Else
                ' Rien

        End Select

    End Sub
    ''' <summary>
    ''' This button only resizes GridArticleTexte; no data is reloaded.
    ''' </summary>
    Private Sub BtnActualiseTarif_Click(sender As Object, e As EventArgs) _
        Handles BtnActualiseTarif.Click

        GridResize(GridArticleTexte)

    End Sub
    ''' <summary>
    ''' The confirmation defaults to No (Button2). Only on Yes are the current tarif and the two
    ''' control values passed to PrixAdds.
    ''' </summary>
    Private Sub BtnAddPrix_Click(sender As Object, e As EventArgs) _
        Handles BtnAddPrix.Click

        Dim reponse As DialogResult = MessageBox.Show("Vous allez additionner un prix pour les Articles qui n'ont pas de Prix !." _
                                                    & vbCrLf & "Voulez-vous exécuter cette action ?.", "Additionner des Prix", _
                                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If reponse = vbYes Then
            ' CShort raises an InvalidCastException for text that is not numeric and an
            ' OverflowException for values outside the Short range.
            PrixAdds(m_Tarif, CShort(ChpNoEDV.Value), CShort(CbTarifToTabelles.Value))
            ' The status-bar progress bar is set back to zero once PrixAdds has returned.
            StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
        End If

    End Sub
    ''' <summary>
    ''' Uses the same Yes/No pattern with No as the default, then resets the progress bar after
    ''' RecalculePrix returns.
    ''' </summary>
    Private Sub BtnRecalculePrix_Click(sender As Object, e As EventArgs) _
        Handles BtnRecalculePrix.Click

        Dim reponse As DialogResult = MessageBox.Show("Vous allez recalculer tous les Prix du tarif en cours !." _
                                                  & vbCrLf & "Voulez-vous exécuter cette action ?.", "Recalcule tous les Prix",
                                                  MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If reponse = vbYes Then
            RecalculePrix()
            StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
        End If

    End Sub

#End Region

#Region " CbTarif Event "

    Private Sub CbTarif_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) _
        Handles CbTarif.EditorButtonClick

        ' Selection la 1er Ligne lorsque l'on clique sur le bouton de CbTarif
        If CbTarif.Rows.Count > 0 Then
            ' Selecting row 0 raises CbTarif_RowSelected, so clicking the button can load another
            ' catalogue if that row names a different database.
            CbTarif.SelectedRow = CbTarif.Rows(0)
        End If

    End Sub
    ''' <summary>
    ''' Every column of band 0 is set by key, so a data source without any of these columns throws
    ''' here.
    ''' </summary>
    Private Sub CbTarif_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
        Handles CbTarif.InitializeLayout

        Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn

        ' Affichage des Colonnes
        CbTarif.DisplayMember = "Tarif"

        col = e.Layout.Bands(0).Columns.Item("Tarif")
        col.Header.Caption = "Tarif"
        col.Hidden = False
        col.Width = 150

        col = e.Layout.Bands(0).Columns.Item("Information")
        col.Header.Caption = "Information"
        col.Hidden = False
        col.Width = 200

        ' DataBaseName is hidden but still bound, because CbTarif_RowSelected reads it to decide
        ' whether a different catalogue must be loaded.
        col = e.Layout.Bands(0).Columns.Item("DataBaseName")
        col.Header.Caption = "DataBaseName"
        col.Hidden = True
        col.Width = 200

        col = e.Layout.Bands(0).Columns.Item("NoTarif")
        col.Header.Caption = "NoTarif"
        col.Hidden = True
        col.Width = 100

        col = e.Layout.Bands(0).Columns.Item("URL")
        col.Header.Caption = "URL"
        col.Hidden = True
        col.Width = 100

        col = e.Layout.Bands(0).Columns.Item("IdList")
        col.Header.Caption = "IdList"
        col.Hidden = True
        col.Width = 50

        col = e.Layout.Bands(0).Columns.Item("IdYear")
        col.Header.Caption = "IdYear"
        col.Hidden = True
        col.Width = 50

        ' Indicatif de Chargement 
        col = e.Layout.Bands(0).Columns.Item("Loaded")
        ' Tarif, Information and this column are the only ones shown in the drop-down.
        col.Header.Caption = "Chargé"
        col.Hidden = False
        col.Width = 50

    End Sub
    ''' <summary>
    ''' Moving focus to Tab and pumping messages lets the focus change be processed before any data
    ''' is switched.
    ''' </summary>
    Private Sub CbTarif_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) _
        Handles CbTarif.RowSelected

        Dim BaseName As String
        Dim Tarif As String

        ' Initialise Focus / Tab
        Tab.Select()
        Application.DoEvents()

        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Row
        If Not Row Is Nothing Then
            Tarif = Row.Cells("Tarif").Value.ToString()
            BaseName = Row.Cells("DataBaseName").Value.ToString()

            ' A database switch is handled only after the form has loaded. Before that, or for the
            ' same database, the else branch merely repositions BdsTarif. With Option Compare
            ' Text, names that differ only in case count as the same database.
            If Not (BaseName = m_BaseName) And m_FormLoaded Then
                ' Nouvelle Base
                '   Sauvegarde les données modifier de la Table.
                StatusBar.Panels("Status").Text = "Change de Catalogue > " _
                   & Path.GetFileNameWithoutExtension(BaseName) & " ..."
                StatusBar.Refresh()

                ' == Sauvegarde Toutes modification effectuée des Tables ?.
                If DataChanged Then
                    ' Only Yes and No are offered, so the user cannot cancel the switch; answering
                    ' No just skips the save.
                    Dim reponse As DialogResult = MessageBox.Show("Des Modifications ont été apportées au Catalogue " _
                                                                & Path.GetFileName(m_BaseName) & " !." _
                                                                & vbCrLf & "Voulez-vous les sauvegardées ?.", "Catalogue",
                                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                                                MessageBoxDefaultButton.Button1)

                    ' Sauvegarde toutes les Tables modifiées du Dataset
                    If reponse = vbYes Then
                        If UpdateDatas() Then
                            DataChanged = False
                        End If
                    End If
                End If

                ' StatusBar.Refresh repaints the status text at once, so it shows while the load
                ' runs.
                StatusBar.Panels("Status").Text = "Charge le Catalogue " & Path.GetFileNameWithoutExtension(BaseName) & " ..."
                StatusBar.Refresh()

                ' Nouveau Tarif : Charge de nouvelle donnée
                ClearDataSet()

                ' == Call Event Load Catalogue
                RaiseEvent LoadCatalogue(Me, New LoadCatalogueEndEventArgs(Tarif))

                ' BdsTarif is positioned from the field m_Tarif, not from the local Tarif read
                ' from the selected row.
                SetBdsTarif(m_Tarif)

                ' Si le BdsTarifToTexte.Position = -1 désactive les Entry Fields !.
                If BdsTarifToTexte.Position = -1 Then
                    Chp_Enabled(False)
                ElseIf Not ChpNoArticle.Enabled Then
                    Chp_Enabled(True)
                End If

                EnableLoad(True)

                ' Initialise / reset pas de Données modifié
                DataChanged = False
            Else
                ' Within the same database, BdsTarif is repositioned only when the tarif name
                ' changes, and a failure there is reported without stopping the handler.
                If Not m_Tarif = Tarif Then
                    Try
                        SetBdsTarif(Tarif)
                    Catch ex As Exception
                        MessageBox.Show("Erreur lors du changement d'un Catalogue !." _
                                        & vbCrLf & ex.Message, "Liste Catalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If
        End If
        ' m_BaseName is updated only after the save prompt, which names the previous database. The
        ' next selection then compares against the database just chosen.
        If Not Row Is Nothing Then
            m_BaseName = Row.Cells("DataBaseName").Value.ToString()
        End If
        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
        ' The title shows the full stored database path, not just its file name.
        Me.Text = " Fichier Catalogue >" & " " & m_BaseName
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Every row whose Tarif equals m_Tarif is selected. For example, m_Tarif "abc" matches a row
    ''' "ABC" under text comparison. When m_Tarif is empty or nothing matches, row 0 is selected
    ''' instead.
    ''' </summary>
    Private Sub SetCurTarif()

        Dim EnrExist As Boolean

        If m_Tarif <> String.Empty Then
            For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In CbTarif.Rows
                If row.Cells("Tarif").Value.ToString() = m_Tarif Then
                    row.Selected = True
                    EnrExist = True
                End If
            Next
        End If

        If CbTarif.Rows.Count > 0 And EnrExist = False Then
            CbTarif.Rows(0).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' The same connection is assigned to all seven data adapters. When CnCatalogue is Nothing,
    ''' they keep whatever connection they had before.
    ''' </summary>
    Private Sub SetConnection()

        If Not CnCatalogue Is Nothing Then

            DaArticleTarif.Connection = CnCatalogue
            DaArticleTexte.Connection = CnCatalogue
            DaArticlePrix.Connection = CnCatalogue
            DaArticleTabelles.Connection = CnCatalogue
            DaArticleDimension.Connection = CnCatalogue
            DaArticleUnité.Connection = CnCatalogue
            DaArticleTarifsSettings.Connection = CnCatalogue

        End If
    End Sub
    ''' <summary>
    ''' The item is searched only when BdsTarif holds more than one item, so with a single item
    ''' neither Position nor m_Tarif changes. The loop does not stop at a match, so if names repeat,
    ''' the last match wins.
    ''' </summary>
    Private Sub SetBdsTarif(ByVal Tarif As String)

        If BdsTarif.Count > 1 Then
            ' == Positionne sur l'Item Tarif spécifique
            For Each item In BdsTarif.List
                Dim drv As DataRowView = item
                If Tarif = drv("Tarif").ToString() Then
                    BdsTarif.Position = BdsTarif.List.IndexOf(item)
                    m_Tarif = Tarif
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' The match compares m_Tarif with the first column of each row. EndEdit after repositioning
    ''' commits any pending edit on the binding source.
    ''' </summary>
    Private Sub BdsFiltreTarif(ByVal Tarif As String)

        If BdsTarif.Count > 1 Then
            For Each item In BdsTarif.List
                Dim drv As DataRowView = item
                If m_Tarif = drv(0).ToString() Then
                    ' === Positionne sur l'Item de Tarif spécifique
                    BdsTarif.Position = BdsTarif.List.IndexOf(item)
                    BdsTarif.EndEdit()
                End If
            Next
        End If
    End Sub
    Private Sub CbTarif_MouseEnterElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) _
        Handles CbTarif.MouseEnterElement
        If TypeOf e.Element Is Infragistics.Win.UltraWinEditors.EditorButtonUIElement Then
            ' A tooltip provider is attached only while the mouse is over the combo's editor
            ' button.
            e.Element.ToolTipItem = New EditorButtonToolTipProvider()
        End If
    End Sub
    Private Sub CbTarif_MouseLeaveElement(sender As Object, e As Infragistics.Win.UIElementEventArgs) _
        Handles CbTarif.MouseLeaveElement
        ' The tooltip is removed only if it is the provider set on mouse enter, so tooltips
        ' assigned elsewhere are kept.
        If TypeOf e.Element Is Infragistics.Win.UltraWinEditors.EditorButtonUIElement AndAlso TypeOf e.Element.ToolTipItem Is EditorButtonToolTipProvider Then
            e.Element.ToolTipItem = Nothing
        End If
    End Sub


#End Region

#Region " GridArticleTexte Event "

    Private Sub GridArticleTexte_BeforeColumnChooserDisplayed(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeColumnChooserDisplayedEventArgs) _
        Handles GridArticleTexte.BeforeColumnChooserDisplayed

        ' The column chooser shares the form's MDI parent and is placed manually against the right
        ' edge of the parent's client area, 5 px in. For example, a client width of 1000 puts it
        ' at X = 1000 - (200 + 5) = 795.
        With e.Dialog
            .MdiParent = Me.MdiParent
            ' Set the size.
            .Size = New Size(200, 600)
            ' Set the location.
            If Not .MdiParent Is Nothing Then
                .Location = New Point(.MdiParent.ClientSize.Width - (.Size.Width + 5), 0)
            End If
            ' DisposeOnClose frees the chooser dialog when it closes, so a new one is built each
            ' time.
            .DisposeOnClose = Infragistics.Win.DefaultableBoolean.True

            ' == Set the Start Positionq
            .StartPosition = FormStartPosition.Manual
        End With

        With e.Dialog.ColumnChooserControl
            ' The band selector lets the user reach the hidden columns of both bands. Only hidden
            ' columns are listed, in alphabetical order.
            .MultipleBandSupport = UltraWinGrid.MultipleBandSupport.ShowBandSelectionUI
            .Style = UltraWinGrid.ColumnChooserStyle.HiddenColumnsOnly
            .SyncLookWithSourceGrid = True
            ' Inside the BeforeColumnChooserDisplayed event handler, set the background color for the chooser to the background color of the grid
            .DisplayLayout.Appearance.BackColor = System.Drawing.SystemColors.Window
            .ColumnDisplayOrder = UltraWinGrid.ColumnDisplayOrder.Alphabetical
        End With

        ' Opening the chooser enables the menu item that saves the column layout.
        Me.MnuSaveColumnChooser.Enabled = True

    End Sub
    ''' <summary>
    ''' The check applies only to NoArticle cells whose value changed, ignoring the filter row. An
    ''' empty value either keeps the cell in edit mode or, when the exit is forced and cannot be
    ''' cancelled, reverts the cell's edit.
    ''' </summary>
    Private Sub GridArticleTexte_BeforeExitEditMode(sender As Object, e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) _
        Handles GridArticleTexte.BeforeExitEditMode

        ' Vérifie la saisie de la Colonne [NoArticle]

        If Not e.CancellingEditOperation Then
            Dim cell As UltraWinGrid.UltraGridCell = CType(sender, UltraWinGrid.UltraGrid).ActiveCell

            ' == Vérifie la saisie de la Colonne [NoArticle] 
            '    lorsque la Cellule active a changé !.
            If cell.Column.Key = "NoArticle" Then
                If cell.DataChanged And Not cell.IsFilterRowCell Then
                    ' == Si Vide remet l'Ancienne valeur
                    If cell.Text = String.Empty Then
                        MessageBox.Show("Le Numéro d'Article ne peut pas être Vide !.",
                                        "Erreur No Article", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        If e.ForceExit Then
                            Me.GridArticleTexte.ActiveCell.CancelUpdate()
                        Else
                            e.Cancel = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The row-level check repeats the empty NoArticle test when the row is committed, catching
    ''' rows whose cell check did not block the commit.
    ''' </summary>
    Private Sub GridArticleTexte_BeforeRowUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CancelableRowEventArgs) _
        Handles GridArticleTexte.BeforeRowUpdate
        Dim Cancel As Boolean
        If e.Row.DataChanged Then
            ' == Contrôle la saisence du No Article
            If e.Row.Cells("NoArticle").Text = String.Empty Then
                MessageBox.Show("Le Numéro d'Article ne peut pas être Vide !.",
                                    "Erreur No Article", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Cancel = True
            End If
        End If
        If Cancel Then
            e.Cancel = True
        End If
    End Sub
    Private Sub GridArticleTexte_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) _
        Handles GridArticleTexte.Error

        ' Only data errors are handled; other error types keep the grid's default handling.
        If e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Data Then
            Diagnostics.Debug.Write("DataError: Source of the error is ")
            Select Case e.DataErrorInfo.Source
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.CellUpdate
                    If e.DataErrorInfo.InvalidValue Is Nothing Then
                        Console.WriteLine("Cell updating.")
                    Else
                        Console.WriteLine("Cell updating with invalid value of " _
                                          + e.DataErrorInfo.InvalidValue.ToString)
                    End If
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowAdd
                    Console.WriteLine("Row adding.")

                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowDelete
                    Console.WriteLine("Row deleting.")

                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowUpdate
                    Console.WriteLine("Row updating.")
                    ' This error happens when the user is editing a row, the row doesn't yet
                    ' have a error, and the bound data row's EndEdit method raised a 
                    ' ConstraintException. You can retrieve the exception using
                    ' the ErrorInfo's "Exception" property and set the Description property,
                    ' to some user-friendly text.
                    If (TypeOf e.DataErrorInfo.Exception Is ConstraintException) Then
                        MessageBox.Show("Le Numéro d'Article existe déjà !.",
                                        "Erreur No Article", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.Unknown
                    Console.WriteLine("Unknown.")
            End Select

            ' Set Cancel to True to tell Infragistics to not display the 
            ' standard error dialog
            e.Cancel = True
        End If
    End Sub
    Private Sub GridArticleTexte_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
        Handles GridArticleTexte.InitializeLayout

        ' The band setup runs first and the saved XML state is applied last, so saved widths and
        ' hidden flags override the defaults. If band 1 is missing, the exception skips everything
        ' after it and is shown in a message box.
        Try
            ' == Initialise Caption / Hidden / Width. Style de l'interface [Remove Band]
            GridArticleTexteInitBand_0(e.Layout.Bands(0))
            GridArticleTexteInitBand_1(e.Layout.Bands(1))

            e.Layout.ScrollStyle = UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = UltraWinGrid.ScrollBounds.ScrollToLastItem
            e.Layout.AutoFitStyle = UltraWinGrid.AutoFitStyle.None
            e.Layout.Override.RowSelectorHeaderStyle = UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton

            '   Caractéristique des Cols de la Grille
            LoadGridsColumnsState(e.Layout.Bands(0), "GridArticleTexte.xml")
            LoadGridsColumnsState(e.Layout.Bands(1), "GridArticleTexteToPrix.xml")

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message,
                            "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Class
