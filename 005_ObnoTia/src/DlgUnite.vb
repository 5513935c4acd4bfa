' Runs a Windows Forms dialog for editing the Article_Unité table of a catalogue dataset in a
' single Infragistics grid, with a context menu to add default units or delete rows. Data comes in
' through DataSet_Datas, whose setter merges the caller's Article_Unité rows into the form's own
' Ds_Catalogue, and the getter hands back that form copy rather than the caller's object. The
' grid's InitializeLayout event drives the column and band setup, and the Before/After grid events
' guard deletes and edits of the unit number. Option Compare Text makes every string comparison
' here case-insensitive, which the Select Case checks on control names rely on.
Option Compare Text

Imports SSTools = MelviBex.SS.Component.Tools
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinStatusBar
Imports System.Windows.Forms
Imports Infragistics.Win

Public Class CFDlgUnité

    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean

    ''' <summary>
    ''' The getter and setter work on different objects: setting merges into Ds_Catalogue, and
    ''' getting returns Ds_Catalogue itself, so the caller reads edits back from the returned
    ''' dataset and not from the one it passed in.
    ''' </summary>
    Public Property DataSet_Datas() As TelreNex.DsCatalogue
        Get
            Return Ds_Catalogue
        End Get
        Set(ByVal Value As TelreNex.DsCatalogue)
            ' The Boolean result of LoadDatas is dropped, so a failed merge shows only the message
            ' box from LoadDatas and the setter still completes.
            LoadDatas(Value)
        End Set
    End Property


#Region " INIT ROUTINES "


    Private Sub SetRegValues()
    End Sub

    Private Sub GetRegValues()

    End Sub

#End Region

#Region " FORM EVENTS "

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Sets the grid's built-in texts to French before the grid shows any prompt or
            ' message, so later dialogs and the add-row prompt match the French captions set
            ' below.
            CalriBexInfragisticsShared.CsGridRessources.SetResourceFrench()

            Me.Text = " Gestion des Unités"
            Return
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'ouverture de Gestion des Unité" + vbCrLf + ex.Message,
                    "Form_Load",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub


    Private Sub CFClient_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

#End Region

#Region " FORM ROUTINES "


    ''' <summary>
    ''' Both buttons share this handler, and the branch is picked from the sender's Name.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, _
                                                                                                BtnAnnuler.Click
        Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        ' Under Option Compare Text this comparison ignores case, so "BtnOK" also matches a button
        ' named "BtnOk".
        Select Case Btn.Name
            Case "BtnOK"
                ' UpdateData commits a cell or row still in edit mode to the bound data before the
                ' form closes, so the last typed value is not lost.
                Me.GridUnité.UpdateData()
                SetRegValues()
                Me.Close()
            Case "BtnAnnuler"
                ' Cancel only closes, without UpdateData, so a pending edit is not committed; rows
                ' already committed earlier are left as they are.
                Me.Close()
        End Select
    End Sub

    Private Sub GridUnité_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles GridUnité.Error
        '
        '   In the error event, if you would like to control,
        '   the error message that is displayed, you must set the ErrorText
        '   property of ALL ErrorEventArgs regardless of the type.
        '
        '   Another way is setting the DataErrorText property
        '   for when errortype equals data.
        '
        '   An example of a mask error occurring is when
        '   a mask is set for the cell, column or row and
        '   the user entered an invalid value. An example
        '   of a data error is when the user changes a cell
        '   value and the DataError event is triggered.
        '
        If e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Data Then
            ' For data errors the details go only to the console, and the user sees one French
            ' message box below.
            Console.WriteLine("Data Error: Error text = " + e.DataErrorInfo.ErrorText)

            If Not (e.DataErrorInfo.Exception Is Nothing) Then
                Console.WriteLine("Data Error: Exception type = " + e.DataErrorInfo.Exception.GetType().Name)
            Else
                Console.WriteLine("Data Error: No Exception.")
            End If
            If Not (e.DataErrorInfo.Cell Is Nothing) Then
                Console.WriteLine("DataError: Cell's column key = " + e.DataErrorInfo.Cell.Column.Key)
            Else
                Console.WriteLine("DataError: No cell.")
            End If
            If Not (e.DataErrorInfo.Row Is Nothing) Then
                Console.WriteLine("DataError: Index of the row involved = " & e.DataErrorInfo.Row.Index)
            Else
                Console.WriteLine("DataError: No row.")
            End If

            ' The prefix goes to Debug output while the matching suffixes below go to the console,
            ' so the two halves only show together where both outputs are shown.
            Debug.Write("DataError: Source of the error is ")
            Select Case e.DataErrorInfo.Source
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.CellUpdate
                    If e.DataErrorInfo.InvalidValue Is Nothing Then
                        Console.WriteLine("Cell updating.")
                    Else
                        Console.WriteLine("Cell updating with invalid value of " & e.DataErrorInfo.InvalidValue.ToString)
                    End If
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowAdd
                    Console.WriteLine("Row adding.")
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowDelete
                    Console.WriteLine("Row deleting.")
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.RowUpdate
                    Console.WriteLine("Row updating.")
                Case Infragistics.Win.UltraWinGrid.DataErrorSource.Unspecified
                    Console.WriteLine("Unknown.")
            End Select
            ' Cancel keeps the invalid value from being accepted, and the cell stays in its prior
            ' state before the message box explains the rejection.
            e.Cancel = True
            MessageBox.Show(Me, "Entrez une valeur valide pour cette cellule !." + vbCrLf + vbCrLf + _
                            "Détail Erreur Data : " & e.ErrorText, _
                    "Entrée non valide", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Mask Then
            Console.WriteLine("Mask Error: Invalid text = " & e.MaskErrorInfo.InvalidText)
            Console.WriteLine("Mask Error: Character position = " & e.MaskErrorInfo.StartPos)
            ' Mask errors are neither cancelled nor shown in a box; only the beep is suppressed,
            ' so the grid's own mask handling decides what stays in the cell.
            e.MaskErrorInfo.CancelBeep = True
        Else
            ' Any error type other than Data or Mask is cancelled silently and only written to the
            ' console.
            e.Cancel = True
            Console.WriteLine("Unknown error occured with the error message of: " & e.ErrorText)
        End If
    End Sub


#Region " InitializeLayout "

    Private Sub GridUnité_InitializeLayout(ByVal sender As Object, _
                                            ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridUnité.InitializeLayout
        ' If band setup throws, for example because a column key is not in the bound table, the
        ' scroll and auto-fit settings after it are skipped and only the error box is shown.
        Try

            ' init the Unité band
            '
            Me.GridUnitéInitBand_0(e.Layout.Bands(0))

            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill

            ' ResizeAllColumns stretches all columns to fill the grid width, so the fixed widths
            ' of 100 set in the band routine act as starting proportions rather than final sizes.
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" + vbCrLf + ex.Message,
                "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Configures band 0, which holds the unit rows, by looking up the columns by key; a missing
    ''' key throws and is reported by the caller's Catch.
    ''' </summary>
    Private Sub GridUnitéInitBand_0(ByVal GridBand As Infragistics.Win.UltraWinGrid.UltraGridBand)
        Dim ColNoUnité As Infragistics.Win.UltraWinGrid.UltraGridColumn
        Dim ColUnité As Infragistics.Win.UltraWinGrid.UltraGridColumn

        ' désactive le thème de l'OS
        '
        Me.GridUnité.UseOsThemes = DefaultableBoolean.False

        Me.GridUnité.Text = "Liste des Unités"

        ColNoUnité = GridBand.Columns("NoUnité")
        ColNoUnité.Header.Caption = "No Unité"
        ColNoUnité.CellActivation = Activation.AllowEdit
        ColNoUnité.CellClickAction = CellClickAction.EditAndSelectText
        ColNoUnité.CellMultiLine = DefaultableBoolean.False
        ColNoUnité.Style = UltraWinGrid.ColumnStyle.EditButton
        ColNoUnité.Hidden = False
        ColNoUnité.AllowRowFiltering = DefaultableBoolean.False
        ColNoUnité.Width = 100
        ' New rows start with unit number 0 and an empty text, which is also the pair that
        ' SetDefautUnité creates for index 0.
        ColNoUnité.DefaultCellValue = 0

        ColUnité = GridBand.Columns("Unité")
        ColUnité.Header.Caption = "Unité"
        ColUnité.CellActivation = Activation.AllowEdit
        ColUnité.CellClickAction = CellClickAction.EditAndSelectText
        ColUnité.CellMultiLine = DefaultableBoolean.False
        ColUnité.Style = UltraWinGrid.ColumnStyle.EditButton
        ColUnité.Hidden = False
        ColUnité.AllowRowFiltering = DefaultableBoolean.False
        ColUnité.Width = 100
        ColUnité.DefaultCellValue = ""


        '
        ' Layout
        '
        With GridBand.Override
            '
            .AllowDelete = DefaultableBoolean.True
            ' TemplateOnBottom puts a blank add-row at the end of the list, and typing into it
            ' creates a new unit row.
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
            '
            .AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinBand
            .AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
            .AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.WithinBand
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            ' With AutoFree row sizing, a row grows to fit at most 5 lines of text before it stops
            ' growing.
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsVista
            .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            .RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
            '
            .TemplateAddRowPromptAppearance.ForeColor = System.Drawing.Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
            ' Very light blue background (245, 250, 255) marks the template add-row apart from the
            ' data rows.
            .TemplateAddRowAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
            .TemplateAddRowAppearance.ForeColor = System.Drawing.SystemColors.GrayText
            .AddRowAppearance.BackColor = System.Drawing.Color.LightYellow
            .AddRowAppearance.ForeColor = System.Drawing.Color.Blue
            '
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            .SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = System.Drawing.Color.Maroon
            '
            .SelectedRowAppearance.BackColor = System.Drawing.Color.Silver
            ' Alternate rows get a light gray (224, 224, 224) background to make adjacent units
            ' easier to tell apart.
            .RowAlternateAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            .RowAlternateAppearance.ForeColor = System.Drawing.Color.Black
        End With
    End Sub


#End Region

    Private Sub GridUnité_BeforeRowsDeleted(ByVal sender As Object, _
                                            ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridUnité.BeforeRowsDeleted
        Dim DialogR As DialogResult

        ' Turns off the grid's own delete prompt so that only the French confirmation below is
        ' shown, never two prompts in a row.
        e.DisplayPromptMsg = False

        ' The count comes from the rows being deleted; for example, 3 selected rows give
        ' "Voulez-vous vraiment supprimer 3 Unité(s) ?.". Button2 makes No the default, so
        ' pressing Enter does not delete.
        DialogR = MessageBox.Show("Voulez-vous vraiment supprimer " + e.Rows.Length.ToString + " Unité(s) ?.", _
                                    "Supprimer", _
                                MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question, _
                                MessageBoxDefaultButton.Button2)
        If DialogR = DialogResult.Yes Then
        End If

        ' Only an explicit No cancels; since the box offers just Yes and No, any other answer lets
        ' the delete proceed.
        If System.Windows.Forms.DialogResult.No = DialogR Then
            e.Cancel = True
        End If
    End Sub

    Private Sub GridUnité_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridUnité.AfterRowsDeleted
    End Sub

    Private Sub GridUnité_BeforeCellUpdate(ByVal sender As Object, _
                                            ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridUnité.BeforeCellUpdate
        With e
            ' The column key is compared case-insensitively under Option Compare Text.
            If .Cell.Column.Key = "NoUnité" Then
                ' Cancelling a DBNull value keeps the unit number from being cleared, so the cell
                ' keeps its previous number when the user empties it.
                If .NewValue Is DBNull.Value Then .Cancel = True
            End If
        End With
    End Sub

    Private Sub GridUnité_AfterCellUpdate(ByVal sender As Object, _
                                            ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridUnité.AfterCellUpdate
        Dim MyGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow
        MyGridRow = e.Cell.Row
        With e
            If .Cell.Column.Key = "NoUnité" Then
            End If
        End With
    End Sub

    Private Sub GridUnité_AfterRowUpdate(ByVal sender As Object, _
                                            ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridUnité.AfterRowUpdate
    End Sub



#End Region

#Region " CONTEXTMENUSTRIP ROUTINES "

    ''' <summary>
    ''' Rebuilds the menu state each time it opens, so the Supprimer item reflects the rows selected
    ''' at that moment.
    ''' </summary>
    Private Sub CtxMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CtxMenuStrip.Opening
        Dim ContextMenu As System.Windows.Forms.ContextMenuStrip
        Dim CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid

        ContextMenu = CType(sender, System.Windows.Forms.ContextMenuStrip)
        Grid = Me.GridUnité
        ' The selection is read from GridUnité whatever control opened the menu.
        CollRowSel = Grid.Selected.Rows

        Select Case Grid.Name
            Case "GridUnité"
                InitCtxGridCommun(ContextMenu, CollRowSel)
        End Select
    End Sub

    Private Sub InitCtxGridCommun(ByVal CtxMenu As ContextMenuStrip, _
                                    ByVal CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection)
        Dim CtxSubMenu As ToolStripItem

        If CtxMenu.Name = "CtxMenuStrip" Then

            'Set les Unités par défaut
            ' -----------------
            CtxSubMenu = CtxMenu.Items("CtxSetDefautUnité")
            With CtxSubMenu
                .Text = "Set les Unités par défaut"
                .Visible = True
                .Enabled = True
            End With

            'Supprimer
            ' -----------------
            CtxSubMenu = CtxMenu.Items("CtxSupprimer")
            With CtxSubMenu
                .Text = "Supprimer"
                .Visible = True
                ' Supprimer is shown but disabled when no row is selected, so it cannot start an
                ' empty delete.
                If CollRowSel.Count = 0 Then .Enabled = False Else .Enabled = True
            End With

            CtxSubMenu = Nothing
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both menu items and branches on the clicked item's Name.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtxSetDefautUnité.Click, _
                                                                                                            CtxSupprimer.Click
        Dim MenuItem As System.Windows.Forms.ToolStripMenuItem
        Dim Menu As ContextMenuStrip
        Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid
        Dim CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection

        MenuItem = CType(sender, ToolStripMenuItem)
        Menu = CType(MenuItem.Owner, ContextMenuStrip)
        Grid = Me.GridUnité
        CollRowSel = Grid.Selected.Rows

        Select Case MenuItem.Name
            Case "CtxSetDefautUnité"
                SetDefautUnité()
            Case "CtxSupprimer"
                ' The count is checked again here, and DeleteSelectedRows still raises
                ' BeforeRowsDeleted, so the French confirmation applies to menu deletes too.
                If CollRowSel.Count > 0 Then Grid.DeleteSelectedRows()
        End Select
    End Sub

#End Region

#Region "DATA ROUTINES"

    ''' <summary>
    ''' Merge matches incoming rows to existing ones by primary key when the table has one, so
    ''' loading the same data twice updates rows instead of duplicating them.
    ''' </summary>
    Private Function LoadDatas(ByVal DataSet As TelreNex.DsCatalogue) As Boolean
        Try
            Ds_Catalogue.Article_Unité.Merge(DataSet.Article_Unité)

            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." + vbCrLf + ex.Message,
                                            "SetDatas",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Exit Function leaves the Boolean at its default False, which is the failure result.
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the table exists, has rows and holds a row with this key. An empty or
    ''' missing table, or an exception such as Contains on a table with no primary key, falls
    ''' through and gives the default False.
    ''' </summary>
    Private Function ExistUnité(ByVal NoUnité As Integer) As Boolean
        Try
            If Not Ds_Catalogue.Article_Unité Is Nothing Then
                If Ds_Catalogue.Article_Unité.Rows.Count > 0 Then
                    Return Ds_Catalogue.Article_Unité.Rows.Contains(NoUnité)
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Builds a typed row with the given number and text and adds it. Any exception, such as a
    ''' duplicate key, is swallowed and the result is always the default False.
    ''' </summary>
    Private Function CreateUnité(ByVal NoUnité As Int16, ByVal Unité As String) As Boolean
        Dim NewUnité As TelreNex.DsCatalogue.Article_UnitéRow

        Try
            If Not Ds_Catalogue.Article_Unité Is Nothing Then
                NewUnité = Ds_Catalogue.Article_Unité.NewRow
                With NewUnité
                    .NoUnité = NoUnité
                    .Unité = Unité
                End With

                Ds_Catalogue.Article_Unité.Rows.Add(NewUnité)
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Fills in the 21 standard units numbered 0 to 20, adding only the numbers that ExistUnité
    ''' does not find, so existing rows keep their text and a second call adds nothing. For example,
    ''' if the table already holds units 1 and 4, this adds 19 rows: 0, 2, 3 and 5 to 20. On an
    ''' empty table ExistUnité is False for every index, so all 21 are added.
    ''' </summary>
    Public Sub SetDefautUnité()
        Dim NewUnité As TelreNex.DsCatalogue.Article_UnitéRow
        Dim Index As Integer = 0

        Try
            If Not Ds_Catalogue.Article_Unité Is Nothing Then
                ' The bound is inclusive, so index 20 is handled and the loop runs 21 times.
                Do While Index <= 20
                    If Not ExistUnité(Index) Then

                        NewUnité = Ds_Catalogue.Article_Unité.NewRow

                        With NewUnité
                            .NoUnité = Index
                            Select Case Index
                                Case 0 : .Unité = String.Empty
                                Case 1 : .Unité = "m"
                                Case 2 : .Unité = "m2"
                                Case 3 : .Unité = "m3"
                                Case 4 : .Unité = "kg"
                                Case 5 : .Unité = "gr"
                                Case 6 : .Unité = "pce"
                                Case 7 : .Unité = "l"
                                Case 8 : .Unité = "h"
                                Case 9 : .Unité = "%"
                                Case 10 : .Unité = "bloc"
                                Case 11 : .Unité = "mm"
                                Case 12 : .Unité = "cm"
                                Case 13 : .Unité = "km"
                                Case 14 : .Unité = "Paire"
                                Case 15 : .Unité = "Unité"
                                Case 16 : .Unité = "Roul."
                                Case 17 : .Unité = "Stk"
                                Case 18 : .Unité = "litre"
                                Case 19 : .Unité = "bidon"
                                Case 20 : .Unité = "-"
                            End Select
                        End With

                        ' The Try wraps the whole loop, so an exception on one Add stops the loop
                        ' there; rows already added stay in the table and later indices are
                        ' skipped.
                        Ds_Catalogue.Article_Unité.Rows.Add(NewUnité)
                    End If

                    Index += 1
                Loop
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
