' Supplies tooltips for Infragistics grids, with texts chosen by the control's Name, "GridType" or
' "GridTypeSymbole", and by column key. PrepareToolTip overrides the base handler and tries the
' element kinds in a fixed order: cell, data-error icon, column header, group-by row, then the
' grid itself. The first helper that fills toolTipInfo and returns True ends the search. Four
' Enabled flags switch those kinds on, while the data-error icon tooltip has no flag. Option
' Compare Text makes the name and key matching in Select Case case-insensitive.
Option Compare Text
Public Class ToolTipGridSym
    Inherits ToolTipGridBase
    ''' <summary>
    ''' These flags start False, so until a caller sets them only data-error icons get tooltips.
    ''' </summary>
    Private m_EnabledGrid As Boolean
    Private m_EnabledCell As Boolean
    Private m_EnabledRow As Boolean
    Private m_EnabledHeader As Boolean

    Public Sub New(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal toolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager)
        MyBase.New(Grid, toolTipManager)
    End Sub

    Protected Overrides Function PrepareToolTip(ByVal element As Infragistics.Win.UIElement, ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean
        If Me.PrepareCellToolTip(element, toolTipInfo) Then
            Return True
        ElseIf Me.PrepareDataErrorIconToolTip(element, toolTipInfo) Then
            Return True
        ElseIf Me.PrepareHeaderToolTip(element, toolTipInfo) Then
            Return True
        ElseIf PrepareGroupbyRowToolTip(element, toolTipInfo) Then
            Return True
        ElseIf PrepareGridToolTip(element, toolTipInfo) Then
            Return True
        Else
            ' False means none of the five helpers recognised the element, or the matching kind
            ' was switched off.
            Return False
        End If
    End Function

    Public Property EnabledGrid() As Boolean
        Get
            Return m_EnabledGrid
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledGrid = Value
        End Set
    End Property
    Public Property EnabledCell() As Boolean
        Get
            Return m_EnabledCell
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledCell = Value
        End Set
    End Property
    Public Property EnabledRow() As Boolean
        Get
            Return m_EnabledRow
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledRow = Value
        End Set
    End Property
    Public Property EnabledHeader() As Boolean
        Get
            Return m_EnabledHeader
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledHeader = Value
        End Set
    End Property

    Private Function PrepareGridToolTip(ByVal element As Infragistics.Win.UIElement, ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean
        If Not Me.m_EnabledGrid Then
            Return False
        End If
        ' The control name is read before the element type is checked, so element.Control is
        ' needed even for elements that are then rejected.
        Dim NameGrid As String = element.Control.Name
        Dim GridElement As Infragistics.Win.UltraWinGrid.UltraGridUIElement
        If TypeOf element Is Infragistics.Win.UltraWinGrid.UltraGridUIElement Then
            GridElement = DirectCast(element, Infragistics.Win.UltraWinGrid.UltraGridUIElement)
        Else
            Return False
        End If
        ' A grid with any other name gets no title, but it still receives the text and image below
        ' and True is returned.
        Select Case NameGrid
            Case "GridType"
                toolTipInfo.ToolTipTitle = "Liste Type"
            Case "GridTypeSymbole"
                toolTipInfo.ToolTipTitle = "Liste Type Symbole"
        End Select
        toolTipInfo.ToolTipText = "Click du bouton droite pour le menu Contextuel."
        toolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        Return True
    End Function

    Private Function PrepareCellToolTip(ByVal element As Infragistics.Win.UIElement, ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean
        If Not Me.m_EnabledCell Then
            Return False
        End If
        ' The grid name decides which texts are used. The column key is checked only for
        ' GridTypeSymbole.
        Dim Nom_Grid As String = element.Control.Name
        Dim cellElement As Infragistics.Win.UltraWinGrid.CellUIElement = Nothing
        If TypeOf element Is Infragistics.Win.UltraWinGrid.CellUIElement Then
            cellElement = DirectCast(element, Infragistics.Win.UltraWinGrid.CellUIElement)
        Else
            Return False
        End If

        Dim cell As Infragistics.Win.UltraWinGrid.UltraGridCell
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        ' The cell comes from the element's context, and its row is used to reach sibling columns
        ' such as FolderPath.
        cell = DirectCast(cellElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridCell)), Infragistics.Win.UltraWinGrid.UltraGridCell)
        row = cell.Row

        Select Case Nom_Grid
            Case "GridType"
                toolTipInfo.ToolTipTitle = "Type : " & cell.Text
                ' The tooltip for a GridType cell shows the same row's FolderPath value. An empty
                ' value gives the "no subfolder" message instead.
                If row.Cells("FolderPath").Text = "" Then
                    toolTipInfo.ToolTipText = "Aucun Sous-Dossier du Type."
                Else
                    toolTipInfo.ToolTipText = "Sous-Dossier du Type : " & row.Cells("FolderPath").Text
                End If
            Case "GridTypeSymbole"
                ' Only the TypeSymbole and FilterSymbole columns get a title and text. Other
                ' columns of this grid still return True, with only the Info image set.
                Select Case cell.Column.Key
                    Case "TypeSymbole"
                        toolTipInfo.ToolTipTitle = "Type Symbole"
                        toolTipInfo.ToolTipText = cell.Text
                    Case "FilterSymbole"
                        toolTipInfo.ToolTipTitle = "Filtre du Type Symbole"
                        toolTipInfo.ToolTipText = cell.Text
                End Select
        End Select

        toolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        Return True
    End Function

    ''' <summary>
    ''' No Enabled flag is checked here, so every data-error icon in the grid gets this tooltip.
    ''' </summary>
    Private Function PrepareDataErrorIconToolTip(ByVal element As Infragistics.Win.UIElement, ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean
        Dim iconElement As Infragistics.Win.UltraWinGrid.DataErrorIconUIElement = Nothing
        If TypeOf element Is Infragistics.Win.UltraWinGrid.DataErrorIconUIElement Then
            iconElement = DirectCast(element, Infragistics.Win.UltraWinGrid.DataErrorIconUIElement)
        Else
            Return False
        End If
        Dim cell As Infragistics.Win.UltraWinGrid.UltraGridCell
        cell = DirectCast(iconElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridCell)), Infragistics.Win.UltraWinGrid.UltraGridCell)
        ' The error text is read from the underlying DataRow's column error. This relies on the
        ' row's ListObject being a DataRowView, as it is when the grid is bound to a DataTable or
        ' DataView.
        Dim errorText As String = CType(cell.Row.ListObject, System.Data.DataRowView).Row.GetColumnError(cell.Column.Key)
        toolTipInfo.ToolTipText = errorText
        ' VisibleIndex counts from zero among visible rows, so the third visible row in column
        ' Name shows "Column: Name, Row: 2".
        toolTipInfo.ToolTipTitle = String.Format("Column: {0}, Row: {1}", cell.Column.Key, cell.Row.VisibleIndex)
        toolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Error

        Return True
    End Function

    Private Function PrepareHeaderToolTip(ByVal element As Infragistics.Win.UIElement, ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean
        If Not Me.m_EnabledHeader Then
            Return False
        End If

        Dim HeaderElement As Infragistics.Win.UltraWinGrid.HeaderUIElement = Nothing
        If TypeOf element Is Infragistics.Win.UltraWinGrid.HeaderUIElement Then
            HeaderElement = DirectCast(element, Infragistics.Win.UltraWinGrid.HeaderUIElement)
        Else
            Return False
        End If
        Dim Header As Infragistics.Win.UltraWinGrid.ColumnHeader
        ' The context can be Nothing for headers that are not column headers, and in that case no
        ' tooltip is prepared.
        Header = DirectCast(HeaderElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.ColumnHeader)), Infragistics.Win.UltraWinGrid.ColumnHeader)
        If Header IsNot Nothing Then
            toolTipInfo.ToolTipText = "Click ici pour trié la colonne"
            toolTipInfo.ToolTipTitle = String.Format("Colonne : {0}", Header.Caption)
            toolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Warning
            Return True
        End If
        Return False
    End Function

    Private Function PrepareGroupbyRowToolTip(ByVal element As Infragistics.Win.UIElement, ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean
        If Not Me.m_EnabledRow Then
            Return False
        End If

        Dim groupByRowElement As Infragistics.Win.UltraWinGrid.GroupByRowUIElement = Nothing
        If TypeOf element Is Infragistics.Win.UltraWinGrid.GroupByRowUIElement Then
            groupByRowElement = DirectCast(element, Infragistics.Win.UltraWinGrid.GroupByRowUIElement)
        Else
            Return False
        End If

        Dim groupByRow As Infragistics.Win.UltraWinGrid.UltraGridGroupByRow
        groupByRow = DirectCast(groupByRowElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridGroupByRow)), Infragistics.Win.UltraWinGrid.UltraGridGroupByRow)
        ' IIf evaluates both strings and keeps the one that matches the current Expanded state, so
        ' the hint names the action a double-click would perform.
        Dim ToolTipText As String = CStr(IIf(groupByRow.Expanded, "Double-Click here to collapse the groupby row", "Double-Click here to expand the groupby row"))
        toolTipInfo.ToolTipText = ToolTipText
        ' The group's Value, such as the shared column value of the grouped rows, becomes the
        ' title through ToString.
        toolTipInfo.ToolTipTitle = String.Format("Group: {0}", groupByRow.Value.ToString)
        toolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info

        Return True
    End Function

End Class
