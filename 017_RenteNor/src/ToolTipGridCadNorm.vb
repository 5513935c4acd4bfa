' Supplies French tooltips for an Infragistics UltraGrid by overriding the PrepareToolTip hook of
' ToolTipGridBase. For the element under the pointer, PrepareToolTip tries a fixed chain of
' private preparers, each of which first checks the element's type. The first preparer that
' recognises the element fills in the title, text and image and returns True. Most preparers are
' gated by an Enabled flag that starts False, so those areas stay silent until the matching
' property is set. The data-error icon and row selector preparers have no flag. Option Compare
' Text makes the string comparisons and the column-key Select Case matching case-insensitive.
Option Compare Text
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Public Class ToolTipGridCadNorm
    Inherits ToolTipGridBase
    ''' <summary>
    ''' Switches read at the start of the preparers; as Boolean fields they start False.
    ''' m_EnabledHeader gates both the column header and the row selector header preparers.
    ''' </summary>
    Private m_EnabledGrid As Boolean
    Private m_EnabledCell As Boolean
    Private m_EnabledRow As Boolean
    Private m_EnabledHeader As Boolean
    Private m_EnabledEditButton As Boolean
    ''' <summary>
    ''' The grid and the tooltip manager are passed straight to ToolTipGridBase; this class keeps no
    ''' reference of its own.
    ''' </summary>
    Public Sub New(ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager)
        MyBase.New(Grid, ToolTipManager)
    End Sub

    ''' <summary>
    ''' The call order is the priority: the first preparer that returns True ends the search.
    ''' Reordering the calls changes which text wins whenever more than one preparer could accept an
    ''' element.
    ''' </summary>
    Protected Overrides Function PrepareToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean

        If Me.PrepareEditButtonToolTip(Element, ToolTipInfo) = True Then Return True
        If Me.PrepareCellToolTip(Element, ToolTipInfo) = True Then Return True
        If Me.PrepareDataErrorIconToolTip(Element, ToolTipInfo) = True Then Return True
        If Me.PrepareHeaderToolTip(Element, ToolTipInfo) = True Then Return True
        If Me.PrepareRowSelectorHeaderToolTip(Element, ToolTipInfo) = True Then Return True
        If Me.PrepareRowSelectorToolTip(Element, ToolTipInfo) = True Then Return True
        If Me.PrepareGridToolTip(Element, ToolTipInfo) = True Then Return True

        ' Reached when every preparer declined, either because the type did not match, the flag
        ' was off, or the column key was not listed.
        Return False

    End Function

    Public Property EnabledEditButton As Boolean
        Get
            Return m_EnabledEditButton
        End Get
        Set(value As Boolean)
            m_EnabledEditButton = value
        End Set
    End Property

    Public Property EnabledGrid As Boolean
        Get
            Return m_EnabledGrid
        End Get
        Set(ByVal value As Boolean)
            m_EnabledGrid = value
        End Set
    End Property

    Public Property EnabledCell As Boolean
        Get
            Return m_EnabledCell
        End Get
        Set(ByVal value As Boolean)
            m_EnabledCell = value
        End Set
    End Property

    Public Property EnabledRow As Boolean
        Get
            Return m_EnabledRow
        End Get
        Set(ByVal value As Boolean)
            m_EnabledRow = value
        End Set
    End Property

    ''' <summary>
    ''' Also read by PrepareRowSelectorHeaderToolTip, so this one switch turns off both header
    ''' tooltips.
    ''' </summary>
    Public Property EnabledHeader As Boolean
        Get
            Return m_EnabledHeader
        End Get
        Set(ByVal value As Boolean)
            m_EnabledHeader = value
        End Set
    End Property

    ''' <summary>
    ''' Grid-wide fallback tried last, so it only answers for the grid's own UltraGridUIElement, and
    ''' only after every more specific preparer has declined.
    ''' </summary>
    Private Function PrepareGridToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        If Not m_EnabledGrid Then Return False
        Dim GridUiElement As UltraGridUIElement
        If TypeOf Element Is UltraGridUIElement Then
            GridUiElement = CType(Element, UltraGridUIElement)
        Else
            Return False
        End If

        ToolTipInfo.ToolTipTitle = "Liste des Alias"
        ToolTipInfo.ToolTipText = "Click du bouton droite pour le menu Contextuel."
        ToolTipInfo.ToolTipImage = ToolTipImage.Info
        Return True

    End Function

    ''' <summary>
    ''' The column of the hovered edit button selects the text. Under Option Compare Text a key such
    ''' as "layername" still matches the LayerName case.
    ''' </summary>
    Private Function PrepareEditButtonToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        If Not Me.m_EnabledEditButton Then Return False
        Dim EditButtonUIElement As EditButtonUIElement = Nothing
        If TypeOf Element Is EditButtonUIElement Then
            EditButtonUIElement = CType(Element, EditButtonUIElement)
        Else
            Return False
        End If
        Dim CurrentKey As String = EditButtonUIElement.Column.Key

        Select Case CurrentKey
            Case "LayerName"
                ToolTipInfo.ToolTipTitle = "Nom du Calque"
                ToolTipInfo.ToolTipText = "Cliquez ici pour utiliser temporairement ce nom de calque pour le préfixe du nouveau calque"
                ToolTipInfo.ToolTipImage = ToolTipImage.Info
            Case "AliasName"
                ToolTipInfo.ToolTipTitle = "Nom de l'Alias"
                ToolTipInfo.ToolTipText = "Cliquez ici pour copier la commande bouton"
                ToolTipInfo.ToolTipImage = ToolTipImage.Info
            Case "CadNorm"
                ToolTipInfo.ToolTipTitle = "Nom du Calque SIA"
                ToolTipInfo.ToolTipText = "Cliquez ici pour éditer la structure du calque"
                ToolTipInfo.ToolTipImage = ToolTipImage.Info
            Case Else
                Return False
        End Select

        ' A column not listed returns False and leaves the element to the later preparers.
        Return True
    End Function

    ''' <summary>
    ''' Handles plain data cells; the text depends on the cell's column key.
    ''' </summary>
    Private Function PrepareCellToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        If Not Me.m_EnabledCell Then Return False
        Dim CellUIElement As CellUIElement = Nothing
        If TypeOf Element Is CellUIElement Then
            CellUIElement = CType(Element, CellUIElement)
        Else
            Return False
        End If
        ' GetContext returns the UltraGridCell bound to the element; its Row and Column drive the
        ' rest of the method.
        Dim Cell As UltraGridCell = DirectCast(CellUIElement.GetContext(GetType(UltraGridCell)), UltraGridCell)
        Dim Row As UltraGridRow = Cell.Row
        Dim CurrentKey As String = DirectCast(Cell, UltraGridCell).Column.Key

        Select Case CurrentKey
            Case "AliasName"
                ToolTipInfo.ToolTipTitle = "Nom de l'Alias"
                ' AliasName cells show the text of the Description cell in the same row, so the
                ' band must contain a column keyed Description. For example, a description of Murs
                ' porteurs gives "Description :", a line break, then Murs porteurs; an empty
                ' description gives "Description : Aucune".
                If Row.Cells("Description").Text = String.Empty Then
                    ToolTipInfo.ToolTipText = "Description : Aucune"
                Else
                    ToolTipInfo.ToolTipText = "Description : " & vbCrLf & Row.Cells("Description").Text
                End If
            Case "LayerName"
                ToolTipInfo.ToolTipTitle = "Nom du Calque"
                ToolTipInfo.ToolTipText = "Spécifiez ou sélectionnez un Nom de Calque dans la Liste" & vbCrLf & vbCrLf _
                                           & "Caractère de substitution du Préfixe Calque est %"
            Case "CadNorm"
                ToolTipInfo.ToolTipTitle = "CadNorm"
                ' Unlike the fixed help texts of the other columns, the CadNorm case echoes the
                ' cell's own displayed text.
                ToolTipInfo.ToolTipText = "Nom du calques SIA 2014 : " & vbCrLf & Cell.Text
            Case "ColorIndex"
                ToolTipInfo.ToolTipTitle = "Couleur du Calque"
                ToolTipInfo.ToolTipText = "Spécifiez ou sélectionnez une Couleur de calque dans la Liste"
            Case "Freeze"
                ToolTipInfo.ToolTipTitle = "Gelé"
                ToolTipInfo.ToolTipText = "Cliquez ici pour changer l'état..."
            Case "Lock"
                ToolTipInfo.ToolTipTitle = "Verrouillé"
                ToolTipInfo.ToolTipText = "Cliquez ici pour changer l'état..."
            Case "LayerOn"
                ToolTipInfo.ToolTipTitle = "Activé"
                ToolTipInfo.ToolTipText = "Cliquez ici pour changer l'état..."
            Case "LineType"
                ToolTipInfo.ToolTipTitle = "Type de ligne"
                ToolTipInfo.ToolTipText = "Spécifiez ou sélectionnez un Type de ligne dans la Liste"
            Case "LineWeight"
                ToolTipInfo.ToolTipTitle = "Epaisseur de ligne"
                ToolTipInfo.ToolTipText = "Spécifiez ou sélectionnez une Epaisseur de ligne dans la Liste"
            Case Else
                Return False
        End Select

        ' A column not listed returns False and leaves the element to the later preparers.
        ToolTipInfo.ToolTipImage = ToolTipImage.Info

        ' Every listed column gets the Info image, set once after the Select Case.
        Return True

    End Function

    ''' <summary>
    ''' Has no Enabled flag, so any hovered data-error icon gets a tooltip whatever the switches
    ''' say.
    ''' </summary>
    Private Function PrepareDataErrorIconToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
        Dim DataErrorIconUIElement As DataErrorIconUIElement = Nothing

        If TypeOf element Is DataErrorIconUIElement Then
            DataErrorIconUIElement = CType(element, DataErrorIconUIElement)
        Else
            Return False
        End If

        ' The tooltip will just contain the DataError associated with the cell.
        Dim Cell As UltraGridCell = DirectCast(DataErrorIconUIElement.GetContext(GetType(UltraGridCell)), UltraGridCell)
        ' Requires the row's ListObject to be a DataRowView, meaning the grid is bound to ADO.NET
        ' data. The text is the DataRow column error stored under the same key as the grid column.
        Dim Description As String = DirectCast(Cell.Row.ListObject, DataRowView).Row.GetColumnError(Cell.Column.Key)
        toolTipInfo.ToolTipText = Description
        ' VisibleIndex is the row's position among the visible rows, so the title reads, for
        ' example, "Column: LayerName, Row: 3".
        toolTipInfo.ToolTipTitle = String.Format("Column: {0}, Row: {1}", Cell.Column.Key, Cell.Row.VisibleIndex)

        toolTipInfo.ToolTipImage = ToolTipImage.Error
        Return True
    End Function

    ''' <summary>
    ''' Only header elements that carry a ColumnHeader context produce a tooltip; the caption, not
    ''' the key, goes into the title.
    ''' </summary>
    Private Function PrepareHeaderToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
        If Not m_EnabledHeader Then Return False
        Dim headerUIElement As HeaderUIElement = Nothing
        If TypeOf element Is HeaderUIElement Then
            headerUIElement = CType(element, HeaderUIElement)
        Else
            Return False
        End If

        Dim columnHeader As ColumnHeader = CType(headerUIElement.GetContext(GetType(ColumnHeader)), ColumnHeader)

        ' A header element with no ColumnHeader context returns False, so the element passes on to
        ' the later preparers.
        If Not columnHeader Is Nothing Then
            toolTipInfo.ToolTipText = "Click ici pour trié la colonne"
            toolTipInfo.ToolTipTitle = String.Format("Colonne : {0}", DirectCast(columnHeader, HeaderBase).Caption)
            toolTipInfo.ToolTipImage = ToolTipImage.Info
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' Accepts the header cell above the row selectors and shares the m_EnabledHeader switch with
    ''' column headers.
    ''' </summary>
    Private Function PrepareRowSelectorHeaderToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
        If Not m_EnabledHeader Then Return False
        If TypeOf element Is RowSelectorHeaderUIElement Then
            Dim hdr As RowSelectorHeaderUIElement = CType(element, RowSelectorHeaderUIElement)
        Else
            Return False
        End If

        toolTipInfo.ToolTipText = "Click ici pour tous sélectionner"
        toolTipInfo.ToolTipTitle = "Sélectionner"
        toolTipInfo.ToolTipImage = ToolTipImage.Info
        Return True
    End Function

    ''' <summary>
    ''' Has no Enabled flag, so every row selector gets a tooltip.
    ''' </summary>
    Private Function PrepareRowSelectorToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean

        Dim rowSelectorUIElement As RowSelectorUIElement = Nothing
        If TypeOf Element Is RowSelectorUIElement Then
            rowSelectorUIElement = CType(Element, RowSelectorUIElement)
        Else
            Return False
        End If

        If Not rowSelectorUIElement Is Nothing Then
            ' The template add-row is the grid's empty line for entering a new record, so it gets
            ' the "Nouveau calque" text. Every other row gets the selection text.
            If rowSelectorUIElement.Row.IsTemplateAddRow Then
                ToolTipInfo.ToolTipText = "Click ici pour ajouter un calque" & vbCrLf & "Ou Entrez dans la Zone"
                ToolTipInfo.ToolTipTitle = "Nouveau calque"
            Else
                ToolTipInfo.ToolTipText = "Click ici pour sélectionner le calque"
                ToolTipInfo.ToolTipTitle = "Ligne"
            End If
            ToolTipInfo.ToolTipImage = ToolTipImage.Info
            Return True
        Else
            Return False
        End If

    End Function

End Class
