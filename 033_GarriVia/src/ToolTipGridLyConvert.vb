' Supplies the tooltip title, text and icon for each kind of element in a layer-conversion
' UltraGrid by overriding the base class's PrepareToolTip hook. That override passes the element
' through a fixed chain of private handlers, each of which tests the element's type, fills the
' shared UltraToolTipInfo and returns True, and the first True ends the chain. Public Boolean
' switches gate most handlers and start False, so a caller must set them after construction to get
' grid, cell, header or edit-button tooltips. Option Compare Text makes the column-key Select Case
' matches and the empty-description test case-insensitive, so "layername" matches "LayerName".
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Imports System.Windows.Forms

Public Class ToolTipGridLyConvert
    Inherits ToolTipGridBase
    ''' <summary>
    ''' Backing fields for the public switches, read by the handlers on every call; as Boolean
    ''' fields they start False, so each gated tooltip stays off until its property is set.
    ''' </summary>
    Private m_EnabledGrid As Boolean
    Private m_EnabledCell As Boolean
    Private m_EnabledRow As Boolean
    Private m_EnabledHeader As Boolean
    Private m_EnabledEditButton As Boolean
    '------------------------------
    ' Constructeur
    '------------------------------
    Public Sub New(ByVal Grid As UltraGrid, ByVal ToolTipManager As UltraToolTipManager)

        ' Hériter
        MyBase.New(Grid, ToolTipManager)

    End Sub
    ''' <summary>
    ''' Handlers are tried in this order, and the first one that returns True decides the tooltip,
    ''' with the grid-wide text tried last. A False result means no handler recognised the element
    ''' or the matching handler's switch was off.
    ''' </summary>
    Protected Overrides Function PrepareToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean

        If PrepareEditButtonToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf PrepareCellToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf PrepareDataErrorIconToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf PrepareHeaderToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf PrepareRowSelectorHeaderToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf PrepareRowSelectorToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf PrepareGridToolTip(Element, ToolTipInfo) Then
            Return True
        Else
            Return False
        End If

    End Function
    '---------------------------
    ' Accès au Paramètres
    '---------------------------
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
        Set(value As Boolean)
            m_EnabledGrid = value
        End Set
    End Property
    Public Property EnabledCell As Boolean
        Get
            Return m_EnabledCell
        End Get
        Set(value As Boolean)
            m_EnabledCell = value
        End Set
    End Property
    Public Property EnabledRow As Boolean
        Get
            Return m_EnabledRow
        End Get
        Set(value As Boolean)
            m_EnabledRow = value
        End Set
    End Property
    Public Property EnabledHeader As Boolean
        Get
            Return m_EnabledHeader
        End Get
        Set(value As Boolean)
            m_EnabledHeader = value
        End Set
    End Property
    Private Function PrepareGridToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        If Not m_EnabledGrid Then Return False

        ' Vérifie si c'est la grille
        Dim GridElement As UltraGridUIElement
        ' Only an element that is itself an UltraGridUIElement qualifies; cells, headers and row
        ' selectors are tried earlier in the chain.
        If TypeOf Element Is UltraGridUIElement Then
            GridElement = DirectCast(Element, UltraGridUIElement)
        Else
            Return False
        End If

        ' Propriétés
        ToolTipInfo.ToolTipTitle = "Liste des Alias"
        ToolTipInfo.ToolTipText = "Click du bouton droite pour le menu Contextuel."
        ToolTipInfo.ToolTipImage = ToolTipImage.Info

        Return True

    End Function
    '----------------------------------------------------------------
    ' Lit il s'agit d'un Edit Button de la cellule de la listviews
    '----------------------------------------------------------------
    Private Function PrepareEditButtonToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean

        ' Gated by EnabledEditButton; checked before the cell handler in the chain.
        If Not m_EnabledEditButton Then Return False

        ' Vérifie si c'est un Edit Boutton
        Dim EditButtonElement As EditButtonUIElement = Nothing
        If TypeOf Element Is EditButtonUIElement Then
            EditButtonElement = DirectCast(Element, EditButtonUIElement)
        Else
            Return False
        End If

        ' The DirectCast to ButtonWithStyleUIElement reaches the Column that owns the button, and
        ' the column key then chooses the text.
        Dim Column As String = DirectCast(EditButtonElement, ButtonWithStyleUIElement).Column.Key

        ' A key other than these three leaves ToolTipInfo as it was passed in, yet the function
        ' still returns True, which stops the chain for any edit button.
        Select Case Column
            Case "LayerName" ' Burron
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
        End Select

        Return True
    End Function
    '--------------------------------------------
    ' Lit la cellule et prépare le tooltip
    '--------------------------------------------
    Private Function PrepareCellToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean

        If Not m_EnabledCell Then Return False

        ' Vérifie si c'est une case
        Dim CellElement As CellUIElement = Nothing
        If TypeOf Element Is CellUIElement Then
            CellElement = DirectCast(Element, CellUIElement)
        Else
            Return False
        End If

        ' La cellule
        Dim Cell As UltraGridCell = CellElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridCell))

        ' La ligne
        Dim Row As UltraGridRow = Cell.Row

        ' Le nom de la colonne
        Dim Column As String = Cell.Column.Key

        Select Case Column
            Case "cLayerName"
                ToolTipInfo.ToolTipTitle = "Nom du Calque à convertir"
                ' Reads the Description column of the same row, so the band must contain a column
                ' with that key. Example: an empty Description gives "Description : Aucune"; "Mur
                ' porteur" gives "Description : ", a line break, then "Mur porteur".
                If Row.Cells("Description").Text = String.Empty Then
                    ToolTipInfo.ToolTipText = "Description : Aucune"
                Else
                    ToolTipInfo.ToolTipText = "Description : " & vbNewLine & Row.Cells("Description").Text
                End If
            Case "ItemUse"
                ToolTipInfo.ToolTipTitle = "Type de convertion"
                ToolTipInfo.ToolTipText = "Sélectionnez le type de convertion : Nom de Calque ou Alias"
            Case "AliasName"
                ToolTipInfo.ToolTipTitle = "Nom de l'Alias"
                ToolTipInfo.ToolTipText = "Spécifiez ou sélectionnez un Nom d'Alias à dans la Liste"
            Case "LayerName"
                ToolTipInfo.ToolTipTitle = "Nom du Calque"
                ToolTipInfo.ToolTipText = "Spécifiez ou sélectionnez un Nom de Calque dans la Liste"
            Case "CadNorm"
                ToolTipInfo.ToolTipTitle = "CadNorm"
                ' Unlike the other columns, CadNorm shows the cell's own current text after a line
                ' break.
                ToolTipInfo.ToolTipText = "Nom du calques SIA 2014 : " & vbNewLine & Cell.Text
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
        End Select

        ' The Info icon is set for every cell, including columns not listed above, whose title and
        ' text stay as passed in; the function returns True for any cell element once EnabledCell
        ' is on.
        ToolTipInfo.ToolTipImage = ToolTipImage.Info
        Return True
    End Function
    '--------------------------------------------------
    ' La cellule comporte une erreur de saisie
    '--------------------------------------------------
    Private Function PrepareDataErrorIconToolTip( _
                                                   ByVal element As UIElement, _
                                                   ByVal toolTipInfo As UltraToolTipInfo _
                                                   ) As Boolean

        '  Vérifie si c'est une case
        Dim CellErrorElement As DataErrorIconUIElement = Nothing
        ' No switch is checked here, so this handler runs whenever the element is a data-error
        ' icon.
        If TypeOf element Is DataErrorIconUIElement Then
            CellErrorElement = DirectCast(element, DataErrorIconUIElement)
        Else
            Return False
        End If

        '- Le message d'erreur de la cellule
        Dim cell As UltraGridCell = CellErrorElement.GetContext(GetType(UltraGridCell))
        ' ListObject must be a DataRowView, meaning the grid is bound to a DataTable or DataView;
        ' GetColumnError returns the error text set on that DataRow for this column key.
        Dim errorText As String = DirectCast(cell.Row.ListObject, System.Data.DataRowView).Row.GetColumnError(cell.Column.Key)

        '- Affiche les propriétés du ToolTip
        toolTipInfo.ToolTipText = errorText
        ' Example: an error on column CadNorm in the row at VisibleIndex 4 gives the title
        ' "Column: CadNorm, Row: 4".
        toolTipInfo.ToolTipTitle = String.Format("Column: {0}, Row: {1}", cell.Column.Key, cell.Row.VisibleIndex)
        toolTipInfo.ToolTipImage = ToolTipImage.Error
        Return True

    End Function
    '-------------------
    ' Header Zone
    '-------------------
    Private Function PrepareHeaderToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) _
           As Boolean
        ' Column-header and row-selector-header tooltips share the EnabledHeader switch.
        If Not m_EnabledHeader Then Return False

        '- Est-ce une zone Header ?
        Dim HeaderElement As HeaderUIElement = Nothing
        If TypeOf element Is HeaderUIElement Then
            HeaderElement = DirectCast(element, HeaderUIElement)
        Else
            Return False
        End If

        ' GetContext yields Nothing when the header element is not backed by a ColumnHeader; the
        ' function then returns False and the chain moves on to the row-selector handlers.
        Dim header As Infragistics.Win.UltraWinGrid.ColumnHeader = element.GetContext(GetType(Infragistics.Win.UltraWinGrid.ColumnHeader))

        '- Si c'est une colonne
        If header IsNot Nothing Then

            toolTipInfo.ToolTipText = "Click ici pour trié la colonne"
            toolTipInfo.ToolTipTitle = String.Format("Colonne : {0}", header.Caption)
            toolTipInfo.ToolTipImage = ToolTipImage.Info

            Return True

        End If

        Return False
    End Function

    '-----------------------------
    ' Row Selector Header Zone
    '-----------------------------
    Private Function PrepareRowSelectorHeaderToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean

        ' Same EnabledHeader switch as the column-header handler, so one setting turns both on or
        ' off.
        If Not m_EnabledHeader Then Return False

        ' Vérifier que c'est un Row Selector Header
        ' Obligatoire pour l'appel de la fonction
        Dim HeaderElement As RowSelectorHeaderUIElement
        If TypeOf element Is RowSelectorHeaderUIElement Then
            HeaderElement = DirectCast(element, RowSelectorHeaderUIElement)
        Else
            Return False
        End If

        ' Afficher les propretés du ToolTips
        toolTipInfo.ToolTipText = "Click ici pour tous sélectionner"
        toolTipInfo.ToolTipTitle = "Sélectionner"
        toolTipInfo.ToolTipImage = ToolTipImage.Info

        ' Returns True after filling the info, so no later handler replaces these values.
        Return True

    End Function
    Private Function PrepareRowSelectorToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean

        ' Vérifie si c'est une ligne
        Dim RowElement As RowSelectorUIElement = Nothing
        ' No switch is checked here, so row-selector tooltips appear whatever the Enabled
        ' properties hold.
        If TypeOf Element Is RowSelectorUIElement Then
            RowElement = DirectCast(Element, RowSelectorUIElement)
        Else
            Return False
        End If

        If Not RowElement Is Nothing Then

            ' TOOLTIP
            If RowElement.Row.IsTemplateAddRow Then
                ToolTipInfo.ToolTipText = "Click ici pour ajouter un calque" & vbNewLine & "Ou Entrez dans la Zone"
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
