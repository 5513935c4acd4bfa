' Supplies tooltips for a client UltraGrid. The base class calls PrepareToolTip with the element
' under the mouse, and PrepareToolTip tries each helper in a fixed order until one fills
' ToolTipInfo and returns True. The edit-button, cell, header, row-selector-header and grid-area
' tooltips each depend on a Boolean switch that starts False and is set through the public
' properties, while the data-error icon and row selector tooltips have no switch. Option Compare
' Text makes the Select Case matches on column keys ignore case, so a key of "tarif" is handled
' like "Tarif".
Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient


''' <summary>
''' The grid and tooltip manager go straight to ToolTipGridBase, and no switch is turned on here, so
''' a new instance shows only the data-error icon and row selector tooltips.
''' </summary>
Public Class ToolTipGridsClient
    Inherits ToolTipGridBase

    ''' <summary>
    ''' Each switch gates one helper, except EnabledHeader, which gates both the column header and
    ''' the row selector header tooltips.
    ''' </summary>
    Private m_EnabledGrid As Boolean
    Private m_EnabledCell As Boolean
    Private m_EnabledRow As Boolean
    Private m_EnabledHeader As Boolean
    Private m_EnabledEditButton As Boolean

    Public Sub New(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, _
                   ByVal ToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager)
        MyBase.New(Grid, ToolTipManager)
    End Sub

    ''' <summary>
    ''' Determines whether the tooltip for the given element is supplied here.
    ''' </summary>
    ''' <param name="Element">The element that the mouse is currently over.</param>
    ''' <param name="ToolTipInfo">A tooltipinfo structure.  If true is returned this param holds the tooltip text.</param>
    ''' <returns>Returns true if this code will supply the tooltip info for the given element.</returns>
    Protected Overloads Overrides Function PrepareToolTip( _
                ByVal Element As Infragistics.Win.UIElement, _
                ByVal ToolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) _
                As Boolean
        'Si Bouton d'édition
        If Me.PrepareEditButtonToolTip(Element, ToolTipInfo) = True Then
            ' The first helper to return True ends the search, so an element that two helpers
            ' could claim gets the earlier helper's text.
            Return True
        End If
        'Si Cell
        If Me.PrepareCellToolTip(Element, ToolTipInfo) = True Then
            Return True
        End If
        ' The data-error icon is checked without any switch, so its warning tooltip shows whenever
        ' such an icon is under the mouse.
        If PrepareDataErrorIconToolTip(Element, ToolTipInfo) = True Then
            Return True
        End If
        'Si Header
        If PrepareHeaderToolTip(Element, ToolTipInfo) = True Then
            Return True
        End If
        'si row selector header (row selector in header area)
        If PrepareRowSelectorHeaderToolTip(Element, ToolTipInfo) = True Then
            Return True
        End If
        'Si row selector
        If Me.PrepareRowSelectorToolTip(Element, ToolTipInfo) = True Then
            Return True
        End If
        If PrepareGridToolTip(Element, ToolTipInfo) Then
            Return True
        End If
        Return False
    End Function

    Public Property EnabledEditButton() As Boolean
        Set(ByVal Value As Boolean)
            m_EnabledEditButton = Value
        End Set
        Get
            Return m_EnabledEditButton
        End Get
    End Property
    Public Property EnabledGrid() As Boolean
        Set(ByVal Value As Boolean)
            m_EnabledGrid = Value
        End Set
        Get
            Return m_EnabledGrid
        End Get
    End Property
    Public Property EnabledCell() As Boolean
        Set(ByVal Value As Boolean)
            m_EnabledCell = Value
        End Set
        Get
            Return m_EnabledCell
        End Get
    End Property
    Public Property EnabledRow() As Boolean
        Set(ByVal Value As Boolean)
            m_EnabledRow = Value
        End Set
        Get
            Return m_EnabledRow
        End Get
    End Property
    Public Property EnabledHeader() As Boolean
        Set(ByVal Value As Boolean)
            m_EnabledHeader = Value
        End Set
        Get
            Return m_EnabledHeader
        End Get
    End Property


    ''' <summary>
    ''' Prepare the Grid tooltip. This will be the GridUIElement (the area behind the rows and cells).
    ''' </summary>
    Private Function PrepareGridToolTip(ByVal Element As Infragistics.Win.UIElement, _
            ByVal ToolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean

        Dim UIElement As Infragistics.Win.UltraWinGrid.UltraGridUIElement = Nothing

        ' With this switch off, the grid area gets no tooltip of its own and PrepareToolTip falls
        ' through to False.
        If Not (m_EnabledGrid) Then
            Return False
        End If

        'Si Grid
        If TypeOf (Element) Is Infragistics.Win.UltraWinGrid.UltraGridUIElement Then
            UIElement = CType(Element, Infragistics.Win.UltraWinGrid.UltraGridUIElement)
        Else
            Return False
        End If

        ToolTipInfo.ToolTipTitle = "Liste des Objets"
        ToolTipInfo.ToolTipText = "Click du bouton droite pour le menu Contextuel."
        ToolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info


        Return True
    End Function

    Private Function PrepareEditButtonToolTip(ByVal Element As Infragistics.Win.UIElement, _
                        ByVal ToolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean

        Dim EditButtonUIElement As Infragistics.Win.UltraWinGrid.EditButtonUIElement = Nothing

        If Not (m_EnabledEditButton) Then
            Return False
        End If

        If TypeOf (Element) Is Infragistics.Win.UltraWinGrid.EditButtonUIElement Then
            EditButtonUIElement = CType(Element, Infragistics.Win.UltraWinGrid.EditButtonUIElement)
        Else
            Return False
        End If


        ' Any key other than these two still returns True with ToolTipInfo left as received, which
        ' stops PrepareToolTip before the cell helper and all later helpers.
        Select Case EditButtonUIElement.Column.Key
            Case "Tarif"
                ToolTipInfo.ToolTipTitle = EditButtonUIElement.Column.Key
                ToolTipInfo.ToolTipText = "Cliquez ici pour la liste des Tarifs"
                ToolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info

            Case "NoArticle"
                ToolTipInfo.ToolTipTitle = EditButtonUIElement.Column.Key
                ToolTipInfo.ToolTipText = "Cliquez ici pour la liste des Articles"
                ToolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info

        End Select

        Return True
    End Function
    Private Function PrepareCellToolTip(ByVal Element As Infragistics.Win.UIElement, _
            ByVal ToolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean

        Dim CellUIElement As Infragistics.Win.UltraWinGrid.CellUIElement = Nothing
        Dim Cell As Infragistics.Win.UltraWinGrid.UltraGridCell
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow

        If Not (m_EnabledCell) Then
            Return False
        End If

        'Solo si la cella es una de las abajo.
        If TypeOf (Element) Is Infragistics.Win.UltraWinGrid.CellUIElement Then
            CellUIElement = CType(Element, Infragistics.Win.UltraWinGrid.CellUIElement)
        Else
            Return False
        End If

        ' GetContext walks up from the cell element to the UltraGridCell it draws. The tooltip
        ' text then depends on the column key and, for Tarif, on the cell's displayed Text: a cell
        ' showing 12,50 gives "Tarif : 12,50".
        Cell = CellUIElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridCell))
        Row = Cell.Row
        ' A column not listed returns False and leaves the element to the later helpers.
        Select Case Cell.Column.Key
            Case "NoPrincipal"
                ToolTipInfo.ToolTipTitle = "NoPrincipal"
                ToolTipInfo.ToolTipText = "Cliquez ici pour que cette Article soit le NoPrincipal de l'Objet"
            Case "Tarif"
                ToolTipInfo.ToolTipTitle = "Tarif"
                ToolTipInfo.ToolTipText = "Tarif : " & Cell.Text
            Case Else
                Return False
        End Select
        ' The Info image is set once after the Select, so both listed columns share it.
        ToolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info

        Return True
    End Function

    Private Function PrepareDataErrorIconToolTip( _
        ByVal element As Infragistics.Win.UIElement, _
        ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean

        Dim iconElem As Infragistics.Win.UltraWinGrid.DataErrorIconUIElement = Nothing
        Dim cell As Infragistics.Win.UltraWinGrid.UltraGridCell

        If TypeOf (element) Is Infragistics.Win.UltraWinGrid.DataErrorIconUIElement Then
            iconElem = CType(element, Infragistics.Win.UltraWinGrid.DataErrorIconUIElement)
        Else
            Return False
        End If
        ' The icon belongs to a cell, so the cell's context supplies both the column key and the
        ' row.
        cell = CType(iconElem.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridCell)), Infragistics.Win.UltraWinGrid.UltraGridCell)

        ' The message comes from DataRow.GetColumnError on the row behind the grid row, so the
        ' cast needs each bound list object to be a DataRowView. A column with no error gives an
        ' empty message.
        Dim stError As String = CType(cell.Row.ListObject, DataRowView).Row.GetColumnError(cell.Column.Key)

        toolTipInfo.ToolTipText = stError
        ' For an error in column Tarif on the fourth visible row, the title reads "Column: Tarif,
        ' Row: 3", because VisibleIndex counts from 0.
        toolTipInfo.ToolTipTitle = String.Format("Column: {0}, Row: {1}", cell.Column.Key, cell.Row.VisibleIndex)
        toolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Warning

        Return True

    End Function

    Private Function PrepareHeaderToolTip(ByVal element As Infragistics.Win.UIElement, _
        ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean

        '-----------------------------------------
        ' Si entête de colonne
        '-----------------------------------------

        Dim headerUIElement As Infragistics.Win.UltraWinGrid.HeaderUIElement = Nothing
        Dim header As Infragistics.Win.UltraWinGrid.ColumnHeader

        If Not (m_EnabledHeader) Then
            Return False
        End If

        If TypeOf (element) Is Infragistics.Win.UltraWinGrid.HeaderUIElement Then
            headerUIElement = CType(element, Infragistics.Win.UltraWinGrid.HeaderUIElement)
        Else
            Return False
        End If
        ' When the header element carries no ColumnHeader context, the result is Nothing and the
        ' helper returns False, which leaves the element to the row selector and grid helpers.
        header = CType(headerUIElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.ColumnHeader)), Infragistics.Win.UltraWinGrid.ColumnHeader)
        If Not (header Is Nothing) Then
            toolTipInfo.ToolTipText = "Click ici pour trié la colonne"
            ' The title uses the header Caption rather than the column key, so it shows the text
            ' the user sees.
            toolTipInfo.ToolTipTitle = String.Format("Colonne : {0}", header.Caption)
            toolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info

            Return True
        Else
            Return False
        End If

    End Function

    Private Function PrepareRowSelectorHeaderToolTip(ByVal element As Infragistics.Win.UIElement, _
        ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean


        Dim rowSelectorHeaderElem As Infragistics.Win.UltraWinGrid.RowSelectorHeaderUIElement = Nothing
        ' This reuses the EnabledHeader switch, so the column headers and the row selector header
        ' are turned on and off together.
        If Not (m_EnabledHeader) Then
            Return False
        End If

        If TypeOf (element) Is Infragistics.Win.UltraWinGrid.RowSelectorHeaderUIElement Then
            rowSelectorHeaderElem = CType(element, Infragistics.Win.UltraWinGrid.RowSelectorHeaderUIElement)
        Else
            Return False
        End If

        toolTipInfo.ToolTipText = "Click ici pour tous sélectionner"
        toolTipInfo.ToolTipTitle = "Sélectionner"
        toolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info

        Return True

    End Function

    Private Function PrepareRowSelectorToolTip(ByVal Element As Infragistics.Win.UIElement, _
            ByVal ToolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean

        '-------------------------------------------------------------------------------------
        ' Voir si l’ultraGridRowSelectorElem
        Dim UIRowSelectorElem As Infragistics.Win.UltraWinGrid.RowSelectorUIElement = Nothing
        ' No switch is tested here, so row selector tooltips always show.
        If Not (TypeOf (Element) Is Infragistics.Win.UltraWinGrid.RowSelectorUIElement) Then
            Return False
        Else
            UIRowSelectorElem = CType(Element, Infragistics.Win.UltraWinGrid.RowSelectorUIElement)
        End If

        If Not (UIRowSelectorElem Is Nothing) Then
            ' The template add row is the empty row used to enter a new record, so it gets an add
            ' prompt instead of the selection prompt.
            If UIRowSelectorElem.Row.IsTemplateAddRow Then
                ToolTipInfo.ToolTipText = "Click ici pour ajouter un Article" & vbCrLf & _
                            "Ou Entrez dans la Zone"
                ToolTipInfo.ToolTipTitle = "Nouvel Article"
            Else
                ToolTipInfo.ToolTipText = "Click ici pour sélectionner l'Article"
                ToolTipInfo.ToolTipTitle = "Ligne"
            End If
            ToolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info

            Return True
        Else
            Return False
        End If

    End Function
End Class
