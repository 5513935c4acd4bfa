' Configures and drives two editable Infragistics grids in the PDF publishing dialog: one lists
' destination folder types, the other lists filter keys that map a keyword in a presentation name
' to a folder type. Each grid is bound through a binding source to a DataTable field. Adding rows,
' committing row edits or changing the bound list after m_FormLoaded is set enables the matching
' Save button, and Save writes the list through its XML writer and disables the button again. The
' folder-type table supplies the drop-down list of the filter-key grid's PlotFolderType column at
' the moment that band is configured. A right-click handler shared by both grids records the row
' under the cursor, and the context menu uses it to decide whether to open. Option Compare Text
' makes every string "=" and Select Case on text in this file case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.IO
Imports System.Resources
Imports System.Security.AccessControl
Imports System.Threading
Imports System.Security.Principal

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports MelviBex.CsFileFolder
Imports SSAwInfragisticsShared

Partial Public Class CFDlgPublishPdf
    Inherits System.Windows.Forms.Form

#Region " FilterKeyTypes  "

#Region " Grid FilterKeyTypes "

    ''' <summary>
    ''' Looks up columns by key, so the keys must match the column names of the bound filter-key
    ''' table. The band header is hidden, so its caption and colours only show if HeaderVisible is
    ''' turned on.
    ''' </summary>
    Private Sub GridFilterKeyTypesBand_0(ByVal GridBand As UltraGridBand)

        With GridBand
            .HeaderVisible = False
            .Header.Caption = "Liste des Clés / Filtres des dossiers de destination"
            .Header.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            .Header.Appearance.BackColor2 = Color.FromArgb(128, 255, 128)
        End With

        ' An empty default stops the template add row from starting with DBNull, which
        ' BeforeCellUpdate rejects for this column.
        With GridBand.Columns("FilterKey")
            .Hidden = False
            .Header.Caption = "Filtre/Clé"
            .Header.ToolTipText = "Mot clé contenu dans le nom de la présentation pour définir le dossier de destination des pdf"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With

        With GridBand.Columns("TypeOfFilter")
            .Hidden = False
            .Header.Caption = "Type de Filtre"
            .Header.ToolTipText = "Type de Filtre"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            ' The cell stores the item's data value, the position of the name in GetNames (0, 1,
            ' 2...), while the enum name is shown. That integer equals the enum member only when
            ' the members' values run 0, 1, 2... in value order.
            .ValueList = NewValueListTypeOfFilter()
            .DefaultCellValue = TypeOfFilter.Contain
        End With

        With GridBand.Columns("PlotFolderType")
            .Hidden = False
            .Header.Caption = "Type de dossier de destination"
            .Header.ToolTipText = "Dossier de destination défini par le Filtre/Clé"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            ' The list is a snapshot of m_FolderTypesDataTable taken now, so folder types added
            ' later do not appear until the band is configured again.
            .ValueList = NewValueListFolderType()
            ' This default applies to rows typed into the template add row; rows created by
            ' NewFilterKeyTypes get "PDF" instead.
            .DefaultCellValue = "Equipement"
        End With

        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            ' Places the add row above the data rows; tabbing past the last cell of a new row
            ' starts another new row.
            .AllowAddNew = AllowAddNew.TemplateOnTopWithTabRepeat
            .AllowRowFiltering = DefaultableBoolean.False
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsVista
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton

            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.Default

            .TemplateAddRowAppearance.BackColor = Color.FromArgb(255, 224, 192)
            .TemplateAddRowAppearance.BorderColor = Color.Red
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue

            .TemplateAddRowSpacingAfter = 2
            .TemplateAddRowSpacingBefore = 2
            .SpecialRowSeparator = SpecialRowSeparator.TemplateAddRow
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            .HeaderAppearance.TextHAlign = HAlign.Center
        End With

    End Sub

    ''' <summary>
    ''' Replaces the grid's built-in delete prompt with a French Yes/No box whose default button is
    ''' No. The same handler runs for keyboard deletes and for the context menu's Delete item.
    ''' </summary>
    Private Sub GridFilterKeyTypes_BeforeRowsDeleted(ByVal sender As Object, ByVal e As BeforeRowsDeletedEventArgs) Handles GridFilterKeyTypes.BeforeRowsDeleted

        e.DisplayPromptMsg = False
        Dim rst As DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer " + e.Rows.Length.ToString() + " Type(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If (rst = Windows.Forms.DialogResult.Yes) Then

            For Each Row As UltraGridRow In e.Rows
            Next
        End If

        ' The box only offers Yes and No, so No cancels the whole deletion, including all selected
        ' rows.
        If System.Windows.Forms.DialogResult.No = rst Then e.Cancel = True

    End Sub

    Private Sub GridFilterKeyTypes_AfterRowsDeleted(sender As Object, e As EventArgs) Handles GridFilterKeyTypes.AfterRowsDeleted

    End Sub

    ''' <summary>
    ''' Keeps FilterKey from being cleared to DBNull; edits to the other columns are never cancelled
    ''' here.
    ''' </summary>
    Private Sub GridFilterKeyTypes_BeforeCellUpdate(ByVal sender As Object, ByVal e As BeforeCellUpdateEventArgs) Handles GridFilterKeyTypes.BeforeCellUpdate
        Dim strColumnKey As String = e.Cell.Column.Key

        Select Case strColumnKey
            Case "FilterKey"
                If e.NewValue Is DBNull.Value Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub GridFilterKeyTypes_AfterCellUpdate(sender As Object, ByVal e As CellEventArgs) Handles GridFilterKeyTypes.AfterCellUpdate
        Dim aRow As UltraGridRow = e.Cell.Row
        Dim strColumnKey As String = e.Cell.Column.Key

        ' Specifics actions
        Select Case strColumnKey
            Case "FilterKey"

        End Select
    End Sub

    ''' <summary>
    ''' Runs once a row's edits are committed, not on each cell change, so Save becomes available
    ''' only after leaving or committing the row.
    ''' </summary>
    Private Sub GridFilterKeyTypes_AfterRowUpdate(sender As Object, ByVal e As RowEventArgs) Handles GridFilterKeyTypes.AfterRowUpdate
        ' Specifics actions after update row
        BtnSaveFilterKeyTypes.Enabled = True
    End Sub

#End Region

#Region " New FilterKeyTypes"

    ''' <summary>
    ''' Builds a unique default key by counting up from A1(0). For example, if A1(0) and A1(1)
    ''' exist, the loop tests A1(0), then A1(1), and stops at A1(2). The row is only created here;
    ''' the caller must add it to the table.
    ''' </summary>
    Private Function NewFilterKeyTypes() As DataRow

        Dim n As Integer = 0
        Dim PlotFilterKeyType As String = "A1(" & n.ToString & ")"
        While (ExistFilterKeyType(PlotFilterKeyType))
            n += 1
            PlotFilterKeyType = "A1(" & n.ToString & ")"
        End While

        Dim dataRow As DataRow = m_FilterKeyTypesDataTable.NewRow()
        With dataRow
            .Item("FilterKey") = PlotFilterKeyType
            .Item("TypeOfFilter") = TypeOfFilter.Contain
            .Item("PlotFolderType") = "PDF"
        End With
        Return dataRow

    End Function

    Private Function ExistFilterKeyType(ByVal PlotFilterKeyType As String) As Boolean

        For Each dataRow As DataRow In m_FilterKeyTypesDataTable.Rows
            ' Under Option Compare Text this test ignores case, so "a1(0)" blocks "A1(0)". A
            ' DBNull key becomes "" through ToString and matches nothing generated here.
            If dataRow("FilterKey").ToString = PlotFilterKeyType Then Return True
        Next
        Return False

    End Function

    Private Sub BtnNewFilterKeyTypes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNewFilterKeyTypes.Click
        NewFilterKeyType()
    End Sub

    Private Sub NewFilterKeyType()

        ' Committing any pending edit first puts a row still being typed into the table, so the
        ' uniqueness check in NewFilterKeyTypes sees it.
        BdsFilterKeyTypes.EndEdit()
        With m_FilterKeyTypesDataTable.Rows
            .Add(NewFilterKeyTypes())
        End With

        ' ReloadData makes the grid re-read its rows so the new row appears before the position
        ' moves.
        GridFilterKeyTypes.Rows.Refresh(RefreshRow.ReloadData)
        GridFilterKeyTypes.Refresh()
        BtnSaveFilterKeyTypes.Enabled = True
        ' Moves to the last item of the binding list, which is the new row while that list is
        ' unsorted.
        BdsFilterKeyTypes.MoveLast()

    End Sub

#End Region

#Region " Save FilterKeyTypes"

    Private Sub BtnSaveFilterKeyTypes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveFilterKeyTypes.Click

        Dim xmlFileName As String = CsFileAndFolder.GetFileNameData(TypePlotList.FilterKeyTypes)
        ' If the writer throws, the next line is skipped and the Save button stays enabled.
        m_FilterKeyTypes.WriteXmlPlotFilterKeyTypes()

        BtnSaveFilterKeyTypes.Enabled = False

    End Sub

#End Region

#Region " Value List "

    ''' <summary>
    ''' Creates one item per folder-type row, with PlotFolderType as the stored value and the
    ''' description as display text. A DBNull description makes CStr throw, so every row needs one.
    ''' Because DisplayStyle is DataValue, the cell shows the folder-type name rather than its
    ''' description.
    ''' </summary>
    Private Function NewValueListFolderType() As ValueList

        Dim RtrValueList As ValueList = New ValueList(0)
        With RtrValueList

            For Each dataRow As DataRow In m_FolderTypesDataTable.Rows
                .ValueListItems.Add(dataRow("PlotFolderType"), CStr(dataRow("PlotFolderTypeDescription")))
            Next

            .DisplayStyle = ValueListDisplayStyle.DataValue
            .SelectedIndex = 0
            .SortStyle = ValueListSortStyle.Ascending
        End With

        Return RtrValueList

    End Function

    Private Function NewValueListTypeOfFilter() As ValueList

        Dim RtrValueList As ValueList = New ValueList(1)
        ' GetNames lists the names in value order, so index i lines up with the i-th entry of
        ' values; values itself is not used below.
        Dim names() As String = System.Enum.GetNames(GetType(TypeOfFilter))
        Dim values As Array = System.Enum.GetValues(GetType(TypeOfFilter))

        With RtrValueList

            For i As Integer = 0 To names.Count - 1
                .ValueListItems.Add(i, names(i))
            Next

            .DisplayStyle = ValueListDisplayStyle.DisplayText
            .SelectedIndex = 0
            .SortStyle = ValueListSortStyle.Ascending
        End With

        Return RtrValueList

    End Function

#End Region

#End Region

#Region " Folder Types  "

#Region " Grid Folders Type"

    ''' <summary>
    ''' Sets up band 0 of the folder-type grid, then the grid caption and scrolling, and then the
    ''' shared appearance. Any exception is shown in a message box rather than passed to the grid,
    ''' which leaves the layout partly configured.
    ''' </summary>
    Private Sub GridFolderTypes_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles GridFolderTypes.InitializeLayout

        With e.Layout.Bands(0)

            Try
                GridFolderTypesBand_0(e.Layout.Bands(0))

                GridFolderTypes.Text = "Liste des Types de dossiers de destination"

                e.Layout.CaptionVisible = DefaultableBoolean.True
                e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
                e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
                ' ExtendLastColumn widens the Description column to fill the remaining width
                ' beyond its 100 pixel start.
                e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
                e.Layout.ViewStyle = ViewStyle.SingleBand

                With e.Layout.CaptionAppearance
                    .BackColor = Color.FromArgb(192, 255, 192)
                    .BackColor2 = Color.FromArgb(128, 255, 128)
                    .BackGradientStyle = GradientStyle.Vertical
                End With

                SSAwInfragisticsShared.CsApparence.SetGridAppearance(e.Layout, 0, False)

            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'initialisation du Grid" + vbCrLf + ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Uses the same layout as the filter-key band. Its column keys must match the folder-type
    ''' table, whose PlotFolderType values are also the stored values of the filter-key drop-down.
    ''' </summary>
    Private Sub GridFolderTypesBand_0(ByVal GridBand As UltraGridBand)

        With GridBand
            .HeaderVisible = False
            .Header.Caption = "Liste des Types de dossiers de destination"
            .Header.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            .Header.Appearance.BackColor2 = Color.FromArgb(128, 255, 128)
        End With

        With GridBand.Columns("PlotFolderType")
            .Hidden = False
            .Header.Caption = "Destination"
            .Header.ToolTipText = "Dossier de destination défini par le Filtre/Clé"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With

        With GridBand.Columns("PlotFolderTypeDescription")
            .Hidden = False
            .Header.ToolTipText = "Description du type de dossier de destination"
            .Header.Caption = "Description"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With

        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            .AllowAddNew = AllowAddNew.TemplateOnTopWithTabRepeat
            .AllowRowFiltering = DefaultableBoolean.False
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.WindowsVista
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ColumnChooserButton

            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.Default

            .TemplateAddRowAppearance.BackColor = Color.FromArgb(255, 224, 192)
            .TemplateAddRowAppearance.BorderColor = Color.Red
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue

            .TemplateAddRowSpacingAfter = 2
            .TemplateAddRowSpacingBefore = 2
            .SpecialRowSeparator = SpecialRowSeparator.TemplateAddRow
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            .HeaderAppearance.TextHAlign = HAlign.Center
        End With

    End Sub

    ''' <summary>
    ''' Same confirmation as the filter-key grid; only a No answer cancels the deletion.
    ''' </summary>
    Private Sub GridFolderTypes_BeforeRowsDeleted(ByVal sender As Object, ByVal e As BeforeRowsDeletedEventArgs) Handles GridFolderTypes.BeforeRowsDeleted

        e.DisplayPromptMsg = False
        Dim rst As DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer " + e.Rows.Length.ToString() + " Type(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If (rst = Windows.Forms.DialogResult.Yes) Then

            For Each Row As UltraGridRow In e.Rows
            Next
        End If

        If System.Windows.Forms.DialogResult.No = rst Then e.Cancel = True

    End Sub

    Private Sub GridFolderTypes_AfterRowsDeleted(sender As Object, e As EventArgs) Handles GridFolderTypes.AfterRowsDeleted

    End Sub

    Private Sub GridFolderTypes_BeforeCellUpdate(ByVal sender As Object, ByVal e As BeforeCellUpdateEventArgs) Handles GridFolderTypes.BeforeCellUpdate
        Dim strColumnKey As String = e.Cell.Column.Key

        Select Case strColumnKey
            Case "PlotFolderType"
                ' A null folder type would leave a drop-down item in the filter-key grid without a
                ' data value, so clearing this cell is refused.
                If e.NewValue Is DBNull.Value Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub GridFolderTypes_AfterCellUpdate(sender As Object, ByVal e As CellEventArgs) Handles GridFolderTypes.AfterCellUpdate
        Dim aRow As UltraGridRow = e.Cell.Row
        Dim strColumnKey As String = e.Cell.Column.Key

        ' Specifics actions
        Select Case strColumnKey
            Case "PlotFolderType"

        End Select
    End Sub

    ''' <summary>
    ''' Enables Save once a folder-type row's edits are committed.
    ''' </summary>
    Private Sub GridFolderTypes_AfterRowUpdate(sender As Object, ByVal e As RowEventArgs) Handles GridFolderTypes.AfterRowUpdate
        ' Specifics actions after update row
        BtnSaveFolderTypes.Enabled = True
    End Sub

#End Region

#Region " New FolderTypes "

    ''' <summary>
    ''' Tries the bare name first, then numbers from 1. For example, if "Nouveau Dossier" and
    ''' "Nouveau Dossier(1)" exist, the result is "Nouveau Dossier(2)". The row is returned without
    ''' being added to the table.
    ''' </summary>
    Private Function NewFolderTypes() As DataRow

        Dim n As Integer = 0
        Dim PlotFolderType As String = "Nouveau Dossier"
        While (ExistPlotFolderTypes(PlotFolderType))
            n += 1
            PlotFolderType = "Nouveau Dossier(" & n.ToString & ")"
        End While

        Dim dataRow As DataRow = m_FolderTypesDataTable.NewRow()
        With dataRow
            .Item("PlotFolderType") = PlotFolderType
            .Item("PlotFolderTypeDescription") = "Description du dossier..."
        End With
        Return dataRow

    End Function

    Private Function ExistPlotFolderTypes(ByVal PlotFolderType As String) As Boolean

        For Each dataRow As DataRow In m_FolderTypesDataTable.Rows
            ' This comparison ignores case under Option Compare Text, so "nouveau dossier" counts
            ' as a match.
            If dataRow("PlotFolderType").ToString = PlotFolderType Then Return True
        Next
        Return False

    End Function

    Private Sub BtnNewFolderTypes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNewFolderTypes.Click
        NewFolderType()
    End Sub

    Private Sub NewFolderType()

        ' EndEdit commits any pending edit before the uniqueness scan and the insert, as in
        ' NewFilterKeyType.
        BdsFolderTypes.EndEdit()
        With m_FolderTypesDataTable.Rows
            .Add(NewFolderTypes())
        End With

        GridFolderTypes.Rows.Refresh(RefreshRow.ReloadData)
        GridFolderTypes.Refresh()
        BtnSaveFolderTypes.Enabled = True
        BdsFolderTypes.MoveLast()

    End Sub

#End Region

#Region " Save FolderTypes"

    Private Sub BtnSaveFolderTypes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSaveFolderTypes.Click

        Dim xmlFileName As String = CsFileAndFolder.GetFileNameData(TypePlotList.FolderTypes)
        ' The list is written before SetListFolderTypes runs, and the button is disabled only if
        ' the write does not throw.
        m_FolderTypes.WriteXmlPlotFolderTypes()

        BtnSaveFolderTypes.Enabled = False
        SetListFolderTypes()

    End Sub

#End Region

#Region " Binding List Changed "

    Private Sub BdsFolderTypes_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles BdsFolderTypes.ListChanged

        ' ListChanged also fires while the tables are being filled, so Save is enabled only after
        ' m_FormLoaded is True. Earlier changes leave the button as it is.
        If m_FormLoaded = True Then
            BtnSaveFolderTypes.Enabled = True
        End If

    End Sub

    Private Sub BdsFilterKeyTypes_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles BdsFilterKeyTypes.ListChanged

        If m_FormLoaded = True Then
            BtnSaveFilterKeyTypes.Enabled = True
        End If

    End Sub

#End Region

#Region " Menu Contextuel "

    ''' <summary>
    ''' Shared by both grids. A right-click clears every context field and then hit-tests the click
    ''' point. m_RowContext is set only when the element belongs to a row, whether data, template or
    ''' add row. Other mouse buttons leave the recorded context untouched.
    ''' </summary>
    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GridFolderTypes.MouseDown, GridFilterKeyTypes.MouseDown

        Dim RGrid As UltraGrid = CType(sender, UltraGrid)

        If (e.Button = MouseButtons.Right) Then

            NullifyAllContextObjects()

            ' Find which UIElement is at the top most position from where the 
            ' cursor was clicked. 

            Dim TestPoint As New Point(e.X, e.Y)
            Dim elem As UIElement = RGrid.DisplayLayout.UIElement.ElementFromPoint(TestPoint)

            ' A click outside any layout element leaves m_RowContext at Nothing, so the menu will
            ' not open.
            If (elem Is Nothing) Then Exit Sub

            ' To find out if the element under the cursor is a Row element, 
            ' call the GetContext method, passing in the type of context.
            ' If the element is not a row, null will be returned. 

            Dim RRow As UltraGridRow = CType(elem.GetContext(GetType(UltraGridRow)), UltraGridRow)
            If Not RRow Is Nothing Then
                m_RowContext = RRow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets all five context fields; in this code only m_RowContext is assigned again afterwards.
    ''' </summary>
    Private Sub NullifyAllContextObjects()

        m_BandContext = Nothing
        m_CellContext = Nothing
        m_ColumnContext = Nothing
        m_ColumnHeaderContext = Nothing
        m_RowContext = Nothing

    End Sub

    Private Sub ContextMenuStrip_Opening(sender As Object, ByVal e As CancelEventArgs) Handles ContextMenuStrip_Grids.Opening

        Dim ContextMenu As ContextMenuStrip = CType(sender, ContextMenuStrip)

        If TypeOf ContextMenu.SourceControl Is UltraGrid Then

            ' Check whether you right-clicked on a row.
            ' If so, don' t display the menu because something unexpected 
            ' will happen if you allow the ContextMenuStrip to popup.
            ' You should first set some states based on whether you clicked
            ' on a row and what the state of that row is,
            ' then display the menu. That is, use a different menu for each
            ' type of row you can right-click on.

            Dim Grid As UltraGrid = CType(ContextMenu.SourceControl, UltraGrid)

            ' Uses Or rather than OrElse, so all three tests run, which is harmless because the
            ' first one only compares a reference. The menu opens only when a row was
            ' right-clicked, the grid has rows and at least one row is selected.
            If (m_RowContext Is Nothing Or Grid.Rows.Count = 0 Or Grid.Selected.Rows.Count = 0) Then
                e.Cancel = True
            Else
                ' This branch runs only when m_RowContext is set. Right-clicking the template or
                ' add row suppresses the menu, because New and Delete have no meaning for those
                ' rows.
                If (m_RowContext.IsTemplateAddRow Or m_RowContext.IsAddRow) Then
                    e.Cancel = True
                Else
                    Dim Rows As SelectedRowsCollection = Grid.Selected.Rows
                    ' The menu items act on the grid's current selection, which can differ from
                    ' the row that was right-clicked, since a right-click does not select it.
                    InitCtxGrid(ContextMenu, Rows)

                End If
            End If

        Else

            ' Do not display a context menu for other object types.
            e.Cancel = True

        End If

    End Sub

    ''' <summary>
    ''' Configures items by name and only for the menu named ContextMenuStrip_Grids; each of the
    ''' three items is given its French text and made visible and enabled.
    ''' </summary>
    Private Sub InitCtxGrid(ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection)

        Select Case CtxMenu.Name

            Case "ContextMenuStrip_Grids"

                With CtxMenu.Items("TsNew")
                    .Text = "Nouveau"
                    .Visible = True
                    .Enabled = True
                End With

                With CtxMenu.Items("TsDelete")
                    .Text = "Supprimer"
                    .Visible = True
                    .Enabled = True
                End With

                With CtxMenu.Items("TsRefresh")
                    .Text = "Actualiser"
                    .Visible = True
                    .Enabled = True
                End With

        End Select

    End Sub

    Private Sub ContextMenuStrip_Click(sender As Object, ByVal e As EventArgs) Handles TsNew.Click, TsDelete.Click, TsRefresh.Click

        Dim ClickedItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' The target grid is taken from the menu's SourceControl, so one handler serves both
        ' grids.
        Dim cmFolders As ContextMenuStrip = CType(ClickedItem.Owner, ContextMenuStrip)

        Dim Grid As UltraGrid = CType(cmFolders.SourceControl, UltraGrid)

        Select Case ClickedItem.Name

            Case "TsDelete"
                If Grid.Rows.Count > 0 Then
                    If Grid.Selected.Rows.Count > 0 Then
                        ' DeleteSelectedRows raises BeforeRowsDeleted, so this path also goes
                        ' through the Yes/No confirmation.
                        Grid.DeleteSelectedRows()
                    End If
                End If

            Case "TsNew"
                ' Chooses the table by grid name; a grid with any other name gets no new row.
                Select Case Grid.Name
                    Case "GridFolderTypes"
                        NewFolderType()
                    Case "GridFilterKeyTypes"
                        NewFilterKeyType()
                End Select

            Case "TsRefresh"
                ' Reloads from the bound tables and repaints; nothing is re-read from the XML
                ' files.
                Grid.Rows.Refresh(RefreshRow.ReloadData)
                Grid.Refresh()

        End Select

    End Sub

#End Region

#Region " Configuration "

    ''' <summary>
    ''' Checks whether the editor's path exists as a directory, stores the result in the validity
    ''' flag for that editor, and colours the editor green or red. Directory.Exists returns False
    ''' rather than throwing for an invalid or unreadable path.
    ''' </summary>
    Private Function FolderIsAccessible(Field As UltraTextEditor) As Boolean

        Dim Rst As Boolean
        Dim UserCurrent As String = WindowsIdentity.GetCurrent().Name
        Dim UserThread As String = Thread.CurrentPrincipal.Identity.Name
        Dim UserOS As String = Environment.UserName

        Try
            ' For an editor with any other name, Rst stays False: the field turns red and neither
            ' validity flag changes.
            Select Case Field.Name

                Case Is = "ChpRootPathServer"
                    Rst = Directory.Exists(RemoveDirSep(Field.Text))
                    m_RootPathServerClientIsValid = Rst

                Case Is = "ChpRootPathNas"
                    Rst = Directory.Exists(RemoveDirSep(Field.Text))
                    m_RootPathNasClientIsValid = Rst

            End Select

            If Rst Then
                Field.Appearance.BackColor = Color.FromArgb(192, 255, 192)
            Else
                Field.Appearance.BackColor = Color.FromArgb(255, 128, 128) 'Tomato
            End If

        Catch ex As Exception
            ' After an error the function returns whatever Rst held when the exception occurred.
            MessageBox.Show("Erreur : " & vbCrLf & vbCrLf & ex.Message, "Error FolderIsAccessible", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return Rst

    End Function

#End Region

#End Region

#Region " Folder & Files "

    ''' <summary>
    ''' Tests the path held in the editor's Tag, not its text, so Tag must be set or ToString
    ''' throws. This function has no error handler. File.Exists is False for a directory, and the
    ''' editor is coloured the same way as in FolderIsAccessible.
    ''' </summary>
    Private Function FileIsAccessible(Field As UltraTextEditor) As Boolean

        Dim Rst As Boolean = System.IO.File.Exists(RemoveDirSep(Field.Tag.ToString))
        If Rst Then
            Field.Appearance.BackColor = Color.FromArgb(192, 255, 192)
        Else
            Field.Appearance.BackColor = Color.FromArgb(255, 128, 128) ' Tomato
        End If

        Return Rst

    End Function

#End Region

End Class
