' Supplies tool tips for an Infragistics UltraGrid of layer isolation groups with columns keyed
' GroupeName and Description. ToolTipGridBase receives the grid and UltraToolTipManager;
' PrepareToolTip runs private helpers in a fixed order, each testing the element type, and the
' first one to return True wins. The GroupeName tip is built from the Description cell of the same
' row, so it depends on a column keyed Description in that band. The EnabledCell, EnabledHeader,
' EnabledGrid and EnabledEditButton flags start False and gate their helpers, while
' data-error-icon and row-selector tips need no flag.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' is a tooltip helper class. 
''' </summary>
Public Class ToolTipGridLyIsolGroupe : Inherits ToolTipGridBase

#Region "Constructeur"
    ''' <summary>
    ''' Only forwards the grid and manager to ToolTipGridBase and sets no Enabled flag.
    ''' </summary>
    Public Sub New(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager)

        MyBase.New(Grid, ToolTipManager)

    End Sub
#End Region

#Region "Surcharge"
  ''' <summary>
  ''' Helpers that decline write nothing, so when every helper returns False, ToolTipInfo reaches
  ''' the caller unchanged along with the False result.
  ''' </summary>
  Protected Overrides Function PrepareToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        If Me.PrepareEditButtonToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf Me.PrepareCellToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf Me.PrepareDataErrorIconToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf Me.PrepareHeaderToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf Me.PrepareRowSelectorHeaderToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf Me.PrepareRowSelectorToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf Me.PrepareGridToolTip(Element, ToolTipInfo) Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "Propriétés"

    ''' <summary>
    ''' Boolean backing fields; they start False, which leaves the gated helpers off until a
    ''' property is set.
    ''' </summary>
    Dim m_EnabledGrid As Boolean
    Dim m_EnabledCell As Boolean
    Dim m_EnabledRow As Boolean
    Dim m_EnabledHeader As Boolean
    Dim m_EnabledEditButton As Boolean

    Public Property EnabledEditButton() As Boolean
        Get
            Return m_EnabledEditButton
        End Get
        Set(ByVal value As Boolean)
            m_EnabledEditButton = value
        End Set
    End Property

    Public Property EnabledGrid() As Boolean
        Get
            Return m_EnabledGrid
        End Get
        Set(ByVal value As Boolean)
            m_EnabledGrid = value
        End Set
    End Property


    ''' <summary>
    ''' Gates PrepareCellToolTip; setting it enables the GroupeName and Description tips together.
    ''' </summary>
    Public Property EnabledCell() As Boolean
        Get
            Return m_EnabledCell
        End Get
        Set(ByVal value As Boolean)
            m_EnabledCell = value
        End Set
    End Property


    Public Property EnabledRow() As Boolean
        Get
            Return m_EnabledRow
        End Get
        Set(ByVal value As Boolean)
            m_EnabledRow = value
        End Set
    End Property

    Public Property EnabledHeader() As Boolean
        Get
            Return m_EnabledHeader
        End Get
        Set(ByVal value As Boolean)
            m_EnabledHeader = value
        End Set
    End Property

#End Region

#Region "Private"

  ''' <summary>
  ''' Called last, so it only sees elements no other helper took; it gives a fixed title for the
  ''' group list and the right-click hint.
  ''' </summary>
  Private Function PrepareGridToolTip(ByVal Element As UIElement, _
                                      ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
    If Not m_EnabledGrid Then
      Return False
    Else
      If Not TypeOf Element Is UltraGridUIElement Then
        Return False
      Else
        Dim GridElement As Infragistics.Win.UltraWinGrid.UltraGridUIElement
        GridElement = CType(Element, Infragistics.Win.UltraWinGrid.UltraGridUIElement)
      End If
      ToolTipInfo.ToolTipTitle = "Liste des Groupes d'isolation de calques"
      ToolTipInfo.ToolTipText = "Click du bouton droite pour le menu Contextuel."
      ToolTipInfo.ToolTipImage = ToolTipImage.Info
      Return True
    End If
  End Function

  ''' <summary>
  ''' For an EditButtonUIElement it returns True while EnabledEditButton is set, so the cell helper
  ''' is not consulted.
  ''' </summary>
  Private Function PrepareEditButtonToolTip(ByVal Element As UIElement, _
                                             ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        If Not EnabledEditButton Then
            Return False
        Else
            If Not TypeOf Element Is EditButtonUIElement Then
                Return False
            Else
                Dim ButtonElement As EditButtonUIElement = CType(Element, EditButtonUIElement)
            End If
            Return True
        End If
    End Function

  Private Function PrepareCellToolTip( _
  ByVal Element As UIElement, _
  ByVal ToolTipInfo As UltraToolTipInfo _
  ) As Boolean
    If Not EnabledCell Then
      Return False
    Else
      Dim CellElement As Infragistics.Win.UltraWinGrid.CellUIElement = Nothing
      If TypeOf Element Is CellUIElement Then
        CellElement = CType(Element, CellUIElement)
      Else
        Return False
      End If
      ' GetContext gives the UltraGridCell the element draws; its Row is kept because the
      ' GroupeName tip reads another cell of that row.
      Dim Cell As Infragistics.Win.UltraWinGrid.UltraGridCell = CType(CellElement.GetContext(GetType(UltraGridCell)), UltraGridCell)
      Dim Row As UltraGridRow = Cell.Row
      ' Option Compare Text makes the key tests below ignore case.
      If Cell.Column.Key = "GroupeName" Then
        ToolTipInfo.ToolTipTitle = "Nom du Groupe"
        ' Row.Cells("Description").Text is the cell's displayed text. An empty description gives
        ' Description : Aucune, while a description Calques EU gives Description : followed by
        ' Calques EU on a second line.
        If Row.Cells("Description").Text = String.Empty Then
          ToolTipInfo.ToolTipText = "Description : Aucune"
        Else
          ToolTipInfo.ToolTipText = "Description : " & ControlChars.NewLine & Row.Cells("Description").Text
        End If
      ElseIf Cell.Column.Key = "Description" Then
        ToolTipInfo.ToolTipTitle = "Description"
        ToolTipInfo.ToolTipText = "Spécifiez une description du groupe"
      Else
        Return False
      End If
      ' A column not listed above returns False and leaves the element to the later helpers.
      ToolTipInfo.ToolTipImage = ToolTipImage.Info 'Or you can use ToolTipImage.Custom with a custom image list.
      Return True
    End If
  End Function

  Private Function PrepareDataErrorIconToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
    Dim dataErrorIconElement As DataErrorIconUIElement = Nothing
    If TypeOf element Is DataErrorIconUIElement Then
      dataErrorIconElement = CType(element, DataErrorIconUIElement)
    Else
      Return False
    End If
    Dim cell As Infragistics.Win.UltraWinGrid.UltraGridCell = CType(dataErrorIconElement.GetContext(GetType(UltraGridCell)), UltraGridCell)
    ' The row's ListObject is cast to DataRowView to reach its DataRow, whose GetColumnError holds
    ' the message for this column, or an empty string when none is set.
    Dim toolTipText As String = CType(cell.Row.ListObject, DataRowView).Row.GetColumnError(cell.Column.Key)
    toolTipInfo.ToolTipText = toolTipText
    ' Column GroupeName on a row with VisibleIndex 2 gives Column: GroupeName, Row: 2.
    toolTipInfo.ToolTipTitle = String.Format("Column: {0}, Row: {1}", cell.Column.Key, cell.Row.VisibleIndex)
    toolTipInfo.ToolTipImage = ToolTipImage.Error
    Return True
  End Function

  Private Function PrepareHeaderToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
    If Not EnabledHeader Then
      Return False
    Else
      Dim headerElement As Infragistics.Win.UltraWinGrid.HeaderUIElement = Nothing
      If TypeOf element Is HeaderUIElement Then
        headerElement = CType(element, HeaderUIElement)
      Else
        Return False
      End If
      ' Non-column headers yield a Nothing context and end at the final Return False.
      Dim header As Infragistics.Win.UltraWinGrid.ColumnHeader = CType(headerElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.ColumnHeader)), Infragistics.Win.UltraWinGrid.ColumnHeader)
      If Not header Is Nothing Then
        toolTipInfo.ToolTipText = "Click ici pour trié la colonne"
        toolTipInfo.ToolTipTitle = String.Format("Colonne : {0}", header.Caption)
        toolTipInfo.ToolTipImage = ToolTipImage.Info
        Return True
      End If
    End If
    Return False
  End Function

  ''' <summary>
  '''  Exemple RowSelector ToolTip.
  ''' </summary>
  Private Function PrepareRowSelectorHeaderToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
    ' Shares EnabledHeader with column headers and writes a fixed select-all hint.
    If Not EnabledHeader Then
      Return False
    Else
      If Not TypeOf element Is RowSelectorHeaderUIElement Then
        Return False
      Else
        Dim RowSelectorHeaderElement As RowSelectorHeaderUIElement = CType(element, RowSelectorHeaderUIElement)
      End If
      toolTipInfo.ToolTipText = "Click ici pour tous sélectionner"
      toolTipInfo.ToolTipTitle = "Sélectionner"
      toolTipInfo.ToolTipImage = ToolTipImage.Info
      Return True
    End If
  End Function

  Private Function PrepareRowSelectorToolTip( _
  ByVal Element As UIElement, _
  ByVal ToolTipInfo As UltraToolTipInfo _
  ) As Boolean
    Dim RowSelectorElement As Infragistics.Win.UltraWinGrid.RowSelectorUIElement
    If TypeOf Element Is RowSelectorUIElement Then
      RowSelectorElement = CType(Element, RowSelectorUIElement)
    Else
      Return False
    End If
    If Not RowSelectorElement Is Nothing Then
      ' The new-record template row is told how to add a group; existing rows get the hint to
      ' select the group.
      If RowSelectorElement.Row.IsTemplateAddRow Then
        ToolTipInfo.ToolTipText = "Click ici pour ajouter un Groupe" & ControlChars.NewLine & _
        "Ou Entrez dans la Zone"
        ToolTipInfo.ToolTipTitle = "Nouveau Groupe"
      Else
        ToolTipInfo.ToolTipText = "Click ici pour sélectionner le Groupe"
        ToolTipInfo.ToolTipTitle = "Ligne"
      End If
      ToolTipInfo.ToolTipImage = ToolTipImage.Info
      Return True
    Else
      Return False
    End If
  End Function
#End Region

End Class
