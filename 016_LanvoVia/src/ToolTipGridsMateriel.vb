' Supplies tooltips for an UltraGrid of articles, built on ToolTipGridBase, which offers
' PrepareToolTip the innermost element under the mouse first and then each ancestor.
' PrepareToolTip tries seven element kinds in a fixed order and stops at the first one that fills
' the tip. Edit buttons, cells, column headers and the grid itself are gated by flags that stay
' False until set, and EnabledHeader also gates the row selector header. Data error icons and row
' selectors get a tip with no flag at all. Option Compare Text makes column key comparisons ignore
' case.
Option Compare Text
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Imports System.Data


Public Class ToolTipGridsMateriel
    Inherits ToolTipGridBase

#Region " Declartion "
    Private m_EnabledGrid As Boolean
    Private m_EnabledCell As Boolean
    Private m_EnabledRow As Boolean
    Private m_EnabledHeader As Boolean
    Private m_EnabledEditButton As Boolean
#End Region

    ''' <summary>
    ''' Accepts only an UltraGrid, so every element handled below comes from a grid.
    ''' </summary>
    Public Sub New(ByVal Grid As UltraGrid, ByVal ToolTipManager As UltraToolTipManager)
        MyBase.New(Grid, ToolTipManager)
    End Sub
    ''' <summary>
    ''' When every handler returns False, the base class retries with the parent element. An
    ''' unmatched edit button or cell can therefore fall through to a tip for an enclosing element.
    ''' </summary>
    Protected Overrides Function PrepareToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean

        If PrepareEditButtonToolTip(Element, ToolTipInfo) Then Return True
        If PrepareCellToolTip(Element, ToolTipInfo) Then Return True
        If PrepareDataErrorIconToolTip(Element, ToolTipInfo) Then Return True
        If PrepareHeaderToolTip(Element, ToolTipInfo) Then Return True
        If PrepareRowSelectorHeaderToolTip(Element, ToolTipInfo) Then Return True
        If PrepareRowSelectorToolTip(Element, ToolTipInfo) Then Return True
        If PrepareGridToolTip(Element, ToolTipInfo) Then Return True
        Return False
    End Function

#Region " Propertys Public "
    Public Property EnabledEditButton() As Boolean
        Get
            Return m_EnabledEditButton
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledEditButton = Value
        End Set
    End Property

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
#End Region

#Region "Propertys Private "
    ''' <summary>
    ''' Matches only the UltraGridUIElement, which the parent walk reaches after the inner elements,
    ''' so this context-menu hint acts as the fallback text.
    ''' </summary>
    Private Function PrepareGridToolTip(ByVal Element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
        Dim GridElement As UltraGridUIElement = Nothing

        If m_EnabledGrid = False Then Return False
        If TypeOf Element Is UltraGridUIElement Then
            GridElement = DirectCast(Element, UltraGridUIElement)
        Else
            Return False
        End If
        toolTipInfo.ToolTipTitle = "Liste des Objets"
        toolTipInfo.ToolTipText = "Click du bouton droite pour le menu Contextuel."
        toolTipInfo.ToolTipImage = ToolTipImage.Info
        Return True
    End Function
    Private Function PrepareEditButtonToolTip(ByVal Element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
        Dim bc As EditButtonUIElement = Nothing

        If m_EnabledEditButton = False Then Return False
        If TypeOf Element Is EditButtonUIElement Then
            bc = DirectCast(Element, EditButtonUIElement)
        Else
            Return False
        End If
        ' Only the Tarif and NoArticle columns get a button tip, titled with the column key
        ' itself. Buttons in any other column return False, and the walk continues upward.
        Select Case bc.Column.Key
            Case "Tarif"
                toolTipInfo.ToolTipTitle = bc.Column.Key
                toolTipInfo.ToolTipText = "Cliquez ici pour la liste des Tarifs"
                toolTipInfo.ToolTipImage = ToolTipImage.Info
            Case "NoArticle"
                toolTipInfo.ToolTipTitle = bc.Column.Key
                toolTipInfo.ToolTipText = "Cliquez ici pour la liste des Articles"
                toolTipInfo.ToolTipImage = ToolTipImage.Info
            Case Else
                Return False
        End Select
        Return True
    End Function
    Private Function PrepareCellToolTip(ByVal Element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
        Dim cellElement As CellUIElement = Nothing
        Dim cell As UltraGridCell
        Dim row As UltraGridRow

        ' With EnabledCell False, a hovered cell gets no tip here and the walk moves on to its
        ' parents.
        If m_EnabledCell = False Then Return False
        If TypeOf Element Is CellUIElement Then
            cellElement = DirectCast(Element, CellUIElement)
        Else
            Return False
        End If
        ' The cell comes from the element's context. Tarif shows the cell's current display text,
        ' so a cell displaying 12.50 gives "Tarif : 12.50".
        cell = DirectCast(cellElement.GetContext(GetType(UltraGridCell)), UltraGridCell)
        row = cell.Row
        Select Case cell.Column.Key
            Case "NoPrincipal"
                toolTipInfo.ToolTipTitle = "No Principal"
                toolTipInfo.ToolTipText = "Cliquez ici pour que cette Article soit le No Principal de l'Objet"
            Case "Tarif"
                toolTipInfo.ToolTipTitle = "Tarif"
                toolTipInfo.ToolTipText = "Tarif : " & cell.Text
            Case Else
                Return False
        End Select
        toolTipInfo.ToolTipImage = ToolTipImage.Info
        Return True
    End Function
    ''' <summary>
    ''' Runs whatever the flags are set to. It expects each grid row to be bound to a DataRowView.
    ''' It reads the column error stored on the underlying DataRow and titles the tip with the
    ''' column key and the row's visible position, for example "Column: Tarif, Row: 3".
    ''' </summary>
    Private Function PrepareDataErrorIconToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
        Dim iconElement As DataErrorIconUIElement = Nothing
        Dim cell As UltraGridCell
        Dim errorRow As DataRow
        Dim rowView As DataRowView
        Dim dataError As String

        If TypeOf element Is DataErrorIconUIElement Then
            iconElement = DirectCast(element, DataErrorIconUIElement)
        Else
            Return False
        End If
        cell = DirectCast(iconElement.GetContext(GetType(UltraGridCell)), UltraGridCell)
        rowView = DirectCast(cell.Row.ListObject, DataRowView)
        errorRow = rowView.Row
        dataError = errorRow.GetColumnError(cell.Column.Key)
        toolTipInfo.ToolTipText = dataError
        toolTipInfo.ToolTipTitle = String.Format("Column: {0}, Row: {1}", cell.Column.Key, cell.Row.VisibleIndex)
        toolTipInfo.ToolTipImage = ToolTipImage.Error
        Return True
    End Function
    Private Function PrepareHeaderToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
        Dim ch As Infragistics.Win.UltraWinGrid.ColumnHeader

        If m_EnabledHeader = False Then Return False
        Dim headerElement As HeaderUIElement = Nothing
        If TypeOf element Is HeaderUIElement Then
            headerElement = DirectCast(element, HeaderUIElement)

        Else
            Return False
        End If
        ' The header element's context may hold no ColumnHeader, and then False is returned so the
        ' parent is tried. A header that is found shows its Caption in the title.
        ch = DirectCast(headerElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.ColumnHeader)), Infragistics.Win.UltraWinGrid.ColumnHeader)
        If Not ch Is Nothing Then
            toolTipInfo.ToolTipText = "Click ici pour trié la colonne"
            toolTipInfo.ToolTipTitle = String.Format("Colonne : {0}", ch.Caption)
            toolTipInfo.ToolTipImage = ToolTipImage.Info
            Return True
        Else
            Return False
        End If
    End Function
    Private Function PrepareRowSelectorHeaderToolTip(ByVal element As Infragistics.Win.UIElement, ByVal toolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean
        Dim ch As Infragistics.Win.UltraWinGrid.RowSelectorHeaderUIElement = Nothing
        ' Uses the same EnabledHeader flag as the column header tip, so one setting turns on both.
        If m_EnabledHeader = False Then Return False
        If TypeOf element Is Infragistics.Win.UltraWinGrid.RowSelectorHeaderUIElement Then
            ch = CType(element, Infragistics.Win.UltraWinGrid.RowSelectorHeaderUIElement)
        Else
            Return False
        End If

        toolTipInfo.ToolTipText = "Click ici pour tous sélectionner"
        toolTipInfo.ToolTipTitle = "Sélectionner"
        toolTipInfo.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        Return True
    End Function

    Private Function PrepareRowSelectorToolTip(ByVal Element As Infragistics.Win.UIElement, ByVal ToolTipInfo As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo) As Boolean
        Dim rs As Infragistics.Win.UltraWinGrid.RowSelectorUIElement = Nothing
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        If TypeOf Element Is Infragistics.Win.UltraWinGrid.RowSelectorUIElement Then
            rs = CType(Element, Infragistics.Win.UltraWinGrid.RowSelectorUIElement)
        Else
            Return False

        End If
        If Not rs Is Nothing Then
            row = rs.Row
            ' The template add row gets a two-line hint about adding an article, with CR+LF
            ' between the lines. Any other row gets the selection hint.
            If row.IsTemplateAddRow Then
                ToolTipInfo.ToolTipText = "Click ici pour ajouter un Article" & Chr(13) & Chr(10) & "Ou Entrez dans la Zone"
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
#End Region

End Class
