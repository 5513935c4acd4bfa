' Builds and drives two editable Infragistics grids on the PDF plot dialog: one maps keyword
' filters to destination folder types, the other lists the folder types themselves. Each grid gets
' a band layout, a custom confirmation before rows are deleted, a check that rejects a null key
' cell, and a save button that is enabled whenever the bound data changes and disabled again once
' the list is written to XML. New rows get a unique default key and are added to the backing
' DataTable before the grid reloads. A shared right-click menu relies on MouseDown recording the
' row under the pointer before Opening decides whether to show the menu. Option Compare Text makes
' every = string comparison in this file case-insensitive, which affects the duplicate-key checks.
Option Compare Text

Imports System.IO
Imports System.ComponentModel
Imports MelviBex
Imports SSAwInfragisticsShared

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

Partial Public Class CFDlgPlotPdf
    Inherits System.Windows.Forms.Form

#Region "GridFilterKeyTypes"
    ''' <summary>
    ''' Applies the column and override layout for the filter-key band. The band must expose columns
    ''' keyed FilterKey, TypeOfFilter and PlotFolderType, and each column is made editable with a
    ''' fixed width and no row filter.
    ''' </summary>
    Private Sub GridFilterKeyTypesBand_0(ByVal GridBand As UltraGridBand)
        '******************************************************************
        Dim Band As UltraGridBand

        With GridBand
            ' With the band header hidden, the caption and colours set just below stay invisible
            ' unless HeaderVisible is turned back on.
            .HeaderVisible = False
            With .Header
                .Caption = "Liste des Clés / Filtres des dossiers de destination"
                .Appearance.BackColor = Color.FromArgb(192, 255, 192)
                .Appearance.BackColor2 = Color.FromArgb(128, 255, 128)
            End With
        End With

        With GridBand.Columns("FilterKey")
            .Hidden = False
            With .Header
                .Caption = "Filtre/Clé"
                .ToolTipText = "Mot clé contenu dans le nom de la présentation pour définir le dossier de destination des pdf"
            End With
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With

        With GridBand.Columns("TypeOfFilter")
            .Hidden = False
            With .Header
                .Caption = "Type de Filtre"
                .ToolTipText = "Type de Filtre"
            End With
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            ' The type column stores the integer value of the chosen item, not its text.
            ' NewValueListTypeOfFilter numbers its items by position.
            .ValueList = NewValueListTypeOfFilter()
            .DefaultCellValue = TypeOfFilter.Contain
        End With

        With GridBand.Columns("PlotFolderType")
            .Hidden = False
            With .Header
                .Caption = "Type de dossier de destination"
                .ToolTipText = "Dossier de destination défini par le Filtre/Clé"
            End With
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            ' The list is filled from the folder-type rows present when this runs. Folder types
            ' added to the table later are not added to this list by this code.
            .ValueList = NewValueListFolderType()
            ' This default applies only to rows typed into the template add-row. Rows created
            ' through NewFilterKeyTypes get "PDF" instead.
            .DefaultCellValue = "Equipement"
        End With

        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            ' The template add-row stays pinned at the top. ContextMenuStrip_Opening checks for it
            ' so the menu never opens on that row.
            .AllowAddNew = AllowAddNew.FixedAddRowOnTop

            .AllowRowFiltering = DefaultableBoolean.False
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.XPThemed
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ExtendFirstColumn
            ' Ajout d'une ligne vide en haut du grid
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.Default
            .TemplateAddRowAppearance.BackColor = Drawing.Color.FromArgb(255, 224, 192)
            .TemplateAddRowAppearance.BorderColor = Color.Red
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = 2
            .TemplateAddRowSpacingBefore = 2
            ' Banner de séparation de ligne
            .SpecialRowSeparator = SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            ' Centrage des entêtes colonnes
            .HeaderAppearance.TextHAlign = HAlign.Center

        End With

    End Sub

    Private Sub GridFilterKeyTypes_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridFilterKeyTypes.BeforeRowsDeleted
        ' Turns off the grid's built-in delete prompt so the user sees only the French Yes/No
        ' question below, never two dialogs.
        e.DisplayPromptMsg = False
        Dim MBS As MessageBoxScrollable
        Dim Result As DialogResult
        ' Button2 is the default button, so pressing Enter answers No and keeps the rows.
        Result = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Type(s) ?.", "Supprimer", _
                   MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                   MessageBoxDefaultButton.Button2)
        If Result = DialogResult.Yes Then
            Dim PlotFilterKey As PlotFilterKeyType
            For Each Row As UltraGridRow In e.Rows
            Next Row
        End If
        ' Cancelling leaves every selected row in both the grid and the bound table.
        If DialogResult.No = Result Then
            e.Cancel = True
        End If
    End Sub

    Private Sub GridFilterKeyTypes_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridFilterKeyTypes.AfterRowsDeleted
    End Sub

    ''' <summary>
    ''' Blocks a null FilterKey. A cleared key cell is rolled back to its previous value, while
    ''' other columns accept any value.
    ''' </summary>
    Private Sub GridFilterKeyTypes_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridFilterKeyTypes.BeforeCellUpdate
        Dim ColKey As String
        ColKey = e.Cell.Column.Key

        Select Case ColKey
            Case "FilterKey"
                If e.NewValue Is DBNull.Value Then e.Cancel = True

            Case Else


        End Select

    End Sub

    Private Sub GridFilterKeyTypes_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridFilterKeyTypes.AfterCellUpdate
        Dim Row As UltraGridRow
        Dim ColKey As String
        Row = e.Cell.Row
        ColKey = e.Cell.Column.Key

        Select Case ColKey
            Case "FilterKey"
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Fires once a row's edits are committed to the data source, so any committed change marks the
    ''' list as needing a save.
    ''' </summary>
    Private Sub GridFilterKeyTypes_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridFilterKeyTypes.AfterRowUpdate
        BtnSaveFilterKeyTypes.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds a row with a default key that is not yet in the table but does not add it;
    ''' NewFilterKeyType does that. Example: if "A1(0)" and "A1(1)" already exist, the loop tries
    ''' both and returns a row keyed "A1(2)".
    ''' </summary>
    Private Function NewFilterKeyTypes() As DataRow
        Dim Loop1 As Integer = 0
        ' The first candidate already carries the "(0)" suffix, unlike folder types, whose first
        ' candidate has none.
        Dim DefaultFilterKeyType As String = "A1" & "(" & Loop1.ToString & ")"
        While ExistFilterKeyType(DefaultFilterKeyType)
            Loop1 = Loop1 + 1
            DefaultFilterKeyType = "A1" & "(" & Loop1.ToString & ")"
        End While

        Dim Datarow As DataRow
        ' NewRow returns a detached row, so ExistFilterKeyType cannot see it until the caller adds
        ' it. Two calls made before adding either row would therefore produce the same key.
        Datarow = m_FilterKeyTypesDataTable.NewRow ' Nouveau DataRow
        With Datarow
            .Item("FilterKey") = DefaultFilterKeyType
            .Item("TypeOfFilter") = TypeOfFilter.Contain
            .Item("PlotFolderType") = "PDF"
        End With

        NewFilterKeyTypes = Datarow

    End Function

    ''' <summary>
    ''' Scans every row linearly and returns True on the first match, or False for an empty table.
    ''' Because of Option Compare Text, "a1(0)" counts as a duplicate of "A1(0)".
    ''' </summary>
    Private Function ExistFilterKeyType(ByVal PlotFilterKeyType As String) As Boolean
        For Each Row As DataRow In m_FilterKeyTypesDataTable.Rows
            If Row.Item("FilterKey").ToString = PlotFilterKeyType Then Return True
        Next Row
        Return False
    End Function

    Private Sub BtnNewFilterKeyTypes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNewFilterKeyTypes.Click
        '****************************************************************************************
        NewFilterKeyType()
    End Sub

    Private Sub NewFilterKeyType()
        '*****************************
        Dim MBS As MessageBoxScrollable
        Dim Result As DialogResult

        ' Commits any edit still pending in the binding source before the table changes, so a
        ' half-typed cell is kept and not mixed up with the new row.
        BdsFilterKeyTypes.EndEdit() ' Prise en compte des modifications
        m_FilterKeyTypesDataTable.Rows.Add(NewFilterKeyTypes())
        ' ReloadData makes the grid pick up the row just added to the table. Refresh then repaints
        ' the control.
        GridFilterKeyTypes.Rows.Refresh(RefreshRow.ReloadData)
        GridFilterKeyTypes.Refresh()

        BtnSaveFilterKeyTypes.Enabled = True

        ' Sélection de la dernière ligne
        BdsFilterKeyTypes.MoveLast()
    End Sub

    Private Sub BtnSaveFilterKeyTypes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveFilterKeyTypes.Click
        '****************************************************************************************
        Dim File As String

        File = CsFileAndFolder.GetFileNameData(TypePlotList.FilterKeyTypes)
        ' Writes the filter keys out as XML, then disables the button until ListChanged or
        ' AfterRowUpdate enables it again.
        m_FilterKeyTypes.WriteXmlPlotFilterKeyTypes()
        BtnSaveFilterKeyTypes.Enabled = False
    End Sub
#End Region

#Region "GridFolderTypes"
    ''' <summary>
    ''' Builds a value list whose item values are the PlotFolderType keys and whose display text is
    ''' their description. The DisplayText style makes the filter grid show descriptions while it
    ''' stores keys, and items are sorted by key.
    ''' </summary>
    Private Function NewValueListFolderType() As ValueList
        Dim VL As ValueList = New ValueList(0)
        Dim FolderType As PlotFolderType

        With VL
            For Each Row As DataRow In m_FolderTypesDataTable.Rows
                .ValueListItems.Add(Row.Item("PlotFolderType"), Row.Item("PlotFolderTypeDescription"))
            Next Row
            ' Choix par déaut
            .DisplayStyle = ValueListDisplayStyle.DisplayText
            .SelectedIndex = 0
            .SortStyle = ValueListSortStyle.AscendingByValue
        End With

        Return VL
    End Function

    ''' <summary>
    ''' Builds a value list from the TypeOfFilter names, giving each item its position as its value.
    ''' Example: with three declared names, the items get values 0, 1 and 2 in GetNames order, which
    ''' follows the enum's underlying values.
    ''' </summary>
    Private Function NewValueListTypeOfFilter() As ValueList
        Dim VL As ValueList = New ValueList(1)
        Dim TypesFilter() As String = System.Enum.GetNames(GetType(TypeOfFilter))
        Dim ValuesFilter As Array = System.Enum.GetValues(GetType(TypeOfFilter))

        With VL
            For i As Integer = 0 To System.Linq.Enumerable.Count(Of String)(TypesFilter) - 1
                .ValueListItems.Add(i, TypesFilter(i))
            Next i

            ' Choix par déaut
            .DisplayStyle = ValueListDisplayStyle.DisplayTextAndPicture
            .SelectedIndex = 0
            .SortStyle = ValueListSortStyle.AscendingByValue
        End With
        Return VL
    End Function

    ''' <summary>
    ''' Applies the band layout first and then the grid-wide settings. Any exception is reported in
    ''' a message box rather than propagated, so a failure partway through leaves the grid partly
    ''' configured but still usable.
    ''' </summary>
    Private Sub GridFolderTypes_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridFolderTypes.InitializeLayout
        '*********************************************************************************************************************
        Dim Band As UltraGridBand = e.Layout.Bands(0)

        Try
            GridFolderTypesBand_0(e.Layout.Bands(0))

            ' Texte de la grille
            GridFolderTypes.Text = "Liste des Types de dossiers de destination"

            ' Texte de la grille
            e.Layout.CaptionVisible = DefaultableBoolean.True

            ' Suppression de scroll verticale lorsque le texte contenu dans une cellule dépasse la taille de la cellule
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            ' Scrolling stops once the last row reaches the bottom, so no empty area opens up
            ' below the data.
            e.Layout.ScrollBounds = ScrollBounds.ScrollToLastItem
            ' The last column stretches to fill the grid's remaining width.
            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
            ' Only band 0 is shown; no child bands or hierarchy.
            e.Layout.ViewStyle = ViewStyle.SingleBand
            With e.Layout.CaptionAppearance
                .BackColor = Color.FromArgb(192, 255, 192)
                .BackColor2 = Color.FromArgb(128, 255, 128)
                .BackGradientStyle = GradientStyle.Vertical
            End With

            ' This call runs after all the local settings above, so any appearance it sets takes
            ' precedence over them.
            CsApparence.SetGridAppearance(e.Layout, CsApparence.ApparenceFolder, False)

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & ControlChars.NewLine & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Configures the folder-type band with its key column and description column, using the same
    ''' editing and add-row behaviour as the filter-key band.
    ''' </summary>
    Private Sub GridFolderTypesBand_0(ByVal GridBand As UltraGridBand)
        '******************************************************************
        Dim Band As UltraGridBand

        With GridBand
            .HeaderVisible = False
            With .Header
                .Caption = "Liste des Types de dossiers de destination"
                .Appearance.BackColor = Color.FromArgb(192, 255, 192)
                .Appearance.BackColor2 = Color.FromArgb(128, 255, 128)
            End With
        End With

        ' The values typed here become the item values of the list built by NewValueListFolderType
        ' for the filter grid.
        With GridBand.Columns("PlotFolderType")
            .Hidden = False
            With .Header
                .Caption = "Destination"
                .ToolTipText = "Dossier de destination défini par le Filtre/Clé"
            End With
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With

        With GridBand.Columns("PlotFolderTypeDescription")
            .Hidden = False
            With .Header
                .ToolTipText = "Description du type de dossier de destination"
                .Caption = "Description"
            End With
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.Edit
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = ""
        End With

        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            .AllowAddNew = AllowAddNew.FixedAddRowOnTop

            .AllowRowFiltering = DefaultableBoolean.False
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.XPThemed
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ExtendFirstColumn
            ' Ajout d'une ligne vide en haut du grid
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.Default
            .TemplateAddRowAppearance.BackColor = Drawing.Color.FromArgb(255, 224, 192)
            .TemplateAddRowAppearance.BorderColor = Color.Red
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = 2
            .TemplateAddRowSpacingBefore = 2
            ' Banner de séparation de ligne
            .SpecialRowSeparator = SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
            ' Centrage des entêtes colonnes
            .HeaderAppearance.TextHAlign = HAlign.Center

        End With

    End Sub

    ''' <summary>
    ''' Same custom confirmation as the filter grid. Only a No answer cancels, and Enter defaults to
    ''' No.
    ''' </summary>
    Private Sub GridFolderTypes_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridFolderTypes.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        Dim MBS As MessageBoxScrollable
        Dim Result As DialogResult
        Result = MessageBox.Show("Voulez-vous vraiment supprimer " & e.Rows.Length.ToString & " Type(s) ?.", "Supprimer", _
                   MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                   MessageBoxDefaultButton.Button2)
        If Result = DialogResult.Yes Then
            Dim PlotFolder As PlotFolderType
            For Each Row As UltraGridRow In e.Rows
            Next Row
        End If
        If DialogResult.No = Result Then
            e.Cancel = True
        End If
    End Sub

    Private Sub GridFolderTypes_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridFolderTypes.AfterRowsDeleted
    End Sub

    ''' <summary>
    ''' Rejects a null PlotFolderType, because that column supplies the item values of the filter
    ''' grid's destination list.
    ''' </summary>
    Private Sub GridFolderTypes_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles GridFolderTypes.BeforeCellUpdate
        Dim ColKey As String
        ColKey = e.Cell.Column.Key

        Select Case ColKey
            Case "PlotFolderType"
                If e.NewValue Is DBNull.Value Then e.Cancel = True

            Case Else


        End Select

    End Sub

    Private Sub GridFolderTypes_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridFolderTypes.AfterCellUpdate
        Dim Row As UltraGridRow
        Dim ColKey As String
        Row = e.Cell.Row
        ColKey = e.Cell.Column.Key

        Select Case ColKey
            Case "PlotFolderType"
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Marks the folder-type list as needing a save once a row's edits are committed.
    ''' </summary>
    Private Sub GridFolderTypes_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles GridFolderTypes.AfterRowUpdate
        BtnSaveFolderTypes.Enabled = True
    End Sub

    ''' <summary>
    ''' Creates a detached row with a free default name. Example: if "Nouveau Dossier" and "Nouveau
    ''' Dossier(1)" exist, the loop stops at "Nouveau Dossier(2)".
    ''' </summary>
    Private Function NewFolderTypes() As DataRow
        Dim Loop1 As Integer = 0
        Dim DefaultFolderType As String = "Nouveau Dossier"
        While ExistPlotFolderTypes(DefaultFolderType)
            Loop1 = Loop1 + 1
            DefaultFolderType = "Nouveau Dossier" & "(" & Loop1.ToString & ")"
        End While

        Dim Datarow As DataRow
        Datarow = m_FolderTypesDataTable.NewRow ' Nouveau DataRow
        With Datarow
            .Item("PlotFolderType") = DefaultFolderType
            .Item("PlotFolderTypeDescription") = "Description du dossier..."
        End With

        NewFolderTypes = Datarow

    End Function

    ''' <summary>
    ''' Case-insensitive linear search, following Option Compare Text. It returns False for an empty
    ''' table.
    ''' </summary>
    Private Function ExistPlotFolderTypes(ByVal PlotFolderType As String) As Boolean
        For Each Row As DataRow In m_FolderTypesDataTable.Rows
            If Row.Item("PlotFolderType").ToString = PlotFolderType Then Return True
        Next Row
        Return False
    End Function

    Private Sub BtnNewFolderTypes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNewFolderTypes.Click
        '****************************************************************************************
        NewFolderType()
    End Sub

    Private Sub NewFolderType()
        '*****************************
        Dim MBS As MessageBoxScrollable
        Dim Result As DialogResult

        ' Same order as NewFilterKeyType: commit pending edits, add the row, reload the grid, then
        ' move to the last item.
        BdsFolderTypes.EndEdit() ' Prise en compte des modifications
        m_FolderTypesDataTable.Rows.Add(NewFolderTypes())
        GridFolderTypes.Rows.Refresh(RefreshRow.ReloadData)
        GridFolderTypes.Refresh()

        BtnSaveFolderTypes.Enabled = True

        ' Sélection de la dernière ligne
        BdsFolderTypes.MoveLast()
    End Sub

    Private Sub BtnSaveFolderTypes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveFolderTypes.Click
        '****************************************************************************************
        Dim File As String

        File = CsFileAndFolder.GetFileNameData(TypePlotList.FolderTypes)
        ' Writes the folder types to XML. SetListFolderTypes runs only after this write has
        ' completed.
        m_FolderTypes.WriteXmlPlotFolderTypes()
        BtnSaveFolderTypes.Enabled = False
        SetListFolderTypes()
    End Sub

    ''' <summary>
    ''' ListChanged also fires while the list is being bound. The m_FormLoaded check keeps that
    ''' initial load from enabling the save button.
    ''' </summary>
    Private Sub BdsFolderTypes_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsFolderTypes.ListChanged
        If m_FormLoaded Then
            Me.BtnSaveFolderTypes.Enabled = True
        End If
    End Sub

#End Region

#Region "BdsFilterKeyTypes"

    ''' <summary>
    ''' Same guard as BdsFolderTypes_ListChanged, applied to the filter-key list.
    ''' </summary>
    Private Sub BdsFilterKeyTypes_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles BdsFilterKeyTypes.ListChanged
        If m_FormLoaded Then
            Me.BtnSaveFilterKeyTypes.Enabled = True
        End If
    End Sub

#End Region

#Region "ContextMenuStrip"

    ''' <summary>
    ''' Both grids share this handler. A right click first clears every context field, so a click on
    ''' a header or empty area leaves m_RowContext as Nothing, and Opening then cancels the menu.
    ''' </summary>
    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridFilterKeyTypes.MouseDown, GridFolderTypes.MouseDown
        ' Se produit en premier lieu avant les autres événements Grid
        ' Capture tous les éléments possibles pour les menus contextuels 
        ' afin d'y faire référence ultérieurement (BeforeCellSelect, DoubleClick, etc...)
        Dim Grid As UltraGrid = DirectCast(sender, UltraGrid)

        ' Uniquement le bouton droit
        If e.Button = MouseButtons.Right Then
            NullifyAllContextObjects()
            Dim pt As Point = New Point(e.X, e.Y)
            ' ElementFromPoint takes the mouse position in grid client coordinates, and GetContext
            ' walks up from the element hit to the row that owns it, such as a cell or row
            ' selector.
            Dim uie As UIElement = Grid.DisplayLayout.UIElement.ElementFromPoint(pt)
            If uie Is Nothing Then Return
            Dim Row As UltraGridRow = CType(uie.GetContext(GetType(UltraGridRow)), UltraGridRow)
            If Not Row Is Nothing Then
                m_RowContext = Row
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the five context fields. Of these, only m_RowContext is ever set by the shown
    ''' MouseDown handler.
    ''' </summary>
    Private Sub NullifyAllContextObjects()
        m_BandContext = Nothing
        m_CellContext = Nothing
        m_ColumnContext = Nothing
        m_ColumnHeaderContext = Nothing
        m_RowContext = Nothing
    End Sub

    ''' <summary>
    ''' Shows the menu only when it opens over an UltraGrid, a data row was right-clicked, and the
    ''' grid has at least one selected row. The checks use the grid's current selection, which this
    ''' code does not change on right-click.
    ''' </summary>
    Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip_Grids.Opening
        Dim CtxMenu As ContextMenuStrip
        CtxMenu = CType(sender, ContextMenuStrip)

        ' Le control source est une grille
        If TypeOf (CtxMenu.SourceControl) Is UltraGrid Then

            Dim Grid = CType(CtxMenu.SourceControl, UltraGrid)

            ' On verifie que l'on clique sur une ligne et qu'au moins une ligne est selectionnée 
            If (Me.m_RowContext Is Nothing) Or (Grid.Rows.Count = 0) Or (Grid.Selected.Rows.Count = 0) Then
                ' On abandonne la creation du menu
                e.Cancel = True
                Exit Sub
            End If

            ' On verifie que le pointeur souris est sur une ligne et pas sur la templateAddRow, la ligne qui sert a l'ajout
            If m_RowContext.IsTemplateAddRow Or m_RowContext.IsAddRow Then
                ' On abandonne la creation du menu
                e.Cancel = True
                Exit Sub
            End If

            Dim Collrow As SelectedRowsCollection
            Collrow = Grid.Selected.Rows
            InitCtxGrid(CtxMenu, Collrow)

        Else
            ' On abandonne la creation du menu
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Resets text, visibility and enabled state of the three items each time the menu opens. It
    ''' acts only on the menu named ContextMenuStrip_Grids, which must contain items named TsNew,
    ''' TsDelete and TsRefresh.
    ''' </summary>
    Private Sub InitCtxGrid(ByVal CtxMenu As ContextMenuStrip, ByVal CollRowSel As Infragistics.Win.UltraWinGrid.SelectedRowsCollection)
        ' Initialisation du menu "ContextMenuStrip_Grids"

        Dim Name As String
        Name = CtxMenu.Name

        Select Case Name
            Case "ContextMenuStrip_Grids"
                With CType(CtxMenu.Items("TsNew"), ToolStripItem)
                    .Text = "Nouveau"
                    .Visible = True
                    .Enabled = True
                End With
                With CType(CtxMenu.Items("TsDelete"), ToolStripItem)
                    .Text = "Supprimer"
                    .Visible = True
                    .Enabled = True
                End With

                With CType(CtxMenu.Items("TsRefresh"), ToolStripItem)
                    .Text = "Actualiser"
                    .Visible = True
                    .Enabled = True
                End With
        End Select
    End Sub

    ''' <summary>
    ''' All three items share this handler. The target grid is taken from the owning menu's
    ''' SourceControl, so a single menu serves both grids.
    ''' </summary>
    Private Sub ContextMenuStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsNew.Click, TsDelete.Click, TsRefresh.Click
        ' Gestion des menus contextuels du ContextMenuStrip_Grids choisis
        Dim MenutItem As ToolStripMenuItem
        MenutItem = CType(sender, ToolStripMenuItem)

        Dim CtxMenu As ContextMenuStrip
        CtxMenu = CType(MenutItem.Owner, ContextMenuStrip)

        Dim Grid As UltraGrid = DirectCast(CtxMenu.SourceControl, UltraGrid)

        Dim Name As String
        Name = MenutItem.Name

        Select Case Name
            Case "TsDelete"
                If Grid.Rows.Count > 0 Then
                    If Grid.Selected.Rows.Count > 0 Then
                        ' DeleteSelectedRows raises BeforeRowsDeleted, so the custom Yes/No
                        ' confirmation still applies to deletions started from this menu.
                        Grid.DeleteSelectedRows()
                    End If
                End If

            Case "TsNew"
                ' Dispatches on the grid's control name. A grid with any other name adds nothing.
                Select Case Grid.Name
                    Case "GridFolderTypes"
                        NewFolderType()

                    Case "GridFilterKeyTypes"
                        NewFilterKeyType()
                End Select

            Case "TsRefresh"
                ' Reloads rows from the data source and repaints, which discards nothing that has
                ' already been committed.
                Grid.Rows.Refresh(RefreshRow.ReloadData)
                Grid.Refresh()

        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Checks whether the folder typed in the field exists, stores the result in the validity flag
    ''' for that field, and colours the field green or red. For a field name other than the two
    ''' handled, the result stays False, no flag changes, and the field turns red.
    ''' </summary>
    Private Function FolderIsAccessible(ByVal Field As UltraTextEditor) As Boolean
        '************************************************************************
        ' Vérifie si le dossier est accessible
        Dim CurrentWindowsIdentity As String
        Dim CurrentWindowsPrincipal As String
        Dim CurrentUserName As String
        Dim FieldName As String

        CurrentWindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent().Name
        CurrentWindowsPrincipal = Threading.Thread.CurrentPrincipal.Identity.Name
        CurrentUserName = System.Environment.UserName

        FieldName = Field.Name
        Select Case FieldName
            Case "ChpRootPathServer"
                FolderIsAccessible = Directory.Exists(CsFileFolder.RemoveDirSep(Field.Text))
                m_RootPathServerClientIsValid = FolderIsAccessible

            Case "ChpRootPathNas"
                FolderIsAccessible = Directory.Exists(CsFileFolder.RemoveDirSep(Field.Text))
                m_RootPathNasClientIsValid = FolderIsAccessible

        End Select

        If FolderIsAccessible Then
            Field.Appearance.BackColor = Color.FromArgb(192, 255, 192)
        Else
            Field.Appearance.BackColor = Color.FromArgb(255, 128, 128)
        End If

    End Function

    ''' <summary>
    ''' The path is read from the field's Tag, not its Text. Tag must hold a value, because ToString
    ''' on Nothing raises an exception.
    ''' </summary>
    Private Function FileIsAccessible(ByVal Field As UltraTextEditor) As Boolean
        '************************************************************************
        ' Vérifie si le fichier est accessible
        FileIsAccessible = System.IO.File.Exists(CsFileFolder.RemoveDirSep(Field.Tag.ToString))

        If FileIsAccessible Then
            Field.Appearance.BackColor = Color.FromArgb(192, 255, 192)
        Else
            Field.Appearance.BackColor = Color.FromArgb(255, 128, 128)
        End If
    End Function

    ''' <summary>
    ''' After a Yes, writes the four client path and IP fields under a default subkey of
    ''' HKEY_LOCAL_MACHINE. Writing there normally requires administrator rights.
    ''' </summary>
    Private Sub BtnApplyDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnApplyDefault.Click

        Dim Result As DialogResult
        Result = MessageBox.Show("Voulez-vous vraiment appliquer les valeurs par défaut ?.", "Valeurs par défaut", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (Result = System.Windows.Forms.DialogResult.Yes) Then
            ' Sauve les paramètres dans la registre
            CsRegistre.SetRegSZ(RegRootKey.HkeyLocalMachine, "PCTPUBLISHPDF\default", "RootNasClient", ChpRootNasClient.Text, False)
            CsRegistre.SetRegSZ(RegRootKey.HkeyLocalMachine, "PCTPUBLISHPDF\default", "IpNasClient", ChpIpNasClient.Text, False)
            CsRegistre.SetRegSZ(RegRootKey.HkeyLocalMachine, "PCTPUBLISHPDF\default", "RootServerClient", ChpRootServerClient.Text, False)
            CsRegistre.SetRegSZ(RegRootKey.HkeyLocalMachine, "PCTPUBLISHPDF\default", "IpServerClient", ChpIpServerClient.Text, False)

        End If
    End Sub

End Class
