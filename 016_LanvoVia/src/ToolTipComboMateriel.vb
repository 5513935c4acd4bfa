' Supplies tooltips for an UltraCombo or an UltraTextEditor, built on ToolTipGridBase. The base
' class calls PrepareToolTip for the element under the mouse and then for each ancestor, until one
' call returns True. Two flags switch on the tip for editor buttons and for the text area, and
' both are False until set. The text shown is chosen by the Name of the owning control. Option
' Compare Text makes those comparisons ignore case, so a control named "cbaffaire" still matches
' "CbAffaire".
Option Compare Text
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win

Public Class ToolTipComboMateriel
    Inherits ToolTipGridBase
#Region " Declartion "
    Private m_EnabledEditorButton As Boolean
    Private m_EnabledEditorWithText As Boolean
#End Region

    Public Sub New(ByVal Combo As UltraCombo, ByVal ToolTipManager As UltraToolTipManager)
        MyBase.New(Combo, ToolTipManager)
    End Sub
    Public Sub New(ByVal TextEditor As UltraTextEditor, ByVal ToolTipManager As UltraToolTipManager)
        MyBase.New(TextEditor, ToolTipManager)
    End Sub
    ''' <summary>
    ''' The button check runs first. An element that matches neither check returns False, so the
    ''' base class moves on to that element's parent.
    ''' </summary>
    Protected Overrides Function PrepareToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        If PrepareEditorButtonToolTip(Element, ToolTipInfo) Then Return True
        If PrepareEditorWithTextToolTip(Element, ToolTipInfo) Then Return True
        Return False
    End Function

#Region " Propertys Public "
    Public Property EnabledEditorButton() As Boolean
        Get
            Return m_EnabledEditorButton
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledEditorButton = Value
        End Set
    End Property
    Public Property EnabledEditorWithText() As Boolean
        Get
            Return m_EnabledEditorWithText
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledEditorWithText = Value
        End Set
    End Property

#End Region

#Region " Propertys Privates "
    ''' <summary>
    ''' A control name that is not listed returns False and leaves ToolTipInfo untouched. A listed
    ''' name gets a title, a hint and the Info icon.
    ''' </summary>
    Private Function PrepareEditorWithTextToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        Dim EditorWithText As EditorWithTextUIElement = Nothing
        If m_EnabledEditorWithText = False Then Return False
        If TypeOf Element Is EditorWithTextUIElement Then
            EditorWithText = DirectCast(Element, EditorWithTextUIElement)
        Else
            Return False
        End If
        Select Case EditorWithText.Control.Name
            Case "LstNoClient"
                ToolTipInfo.ToolTipTitle = "No Client"
                ToolTipInfo.ToolTipText = "Tapez le No de Client ou Choisissez dans la liste."
            Case "CbAffaire"
                ToolTipInfo.ToolTipTitle = "No Affaire"
                ToolTipInfo.ToolTipText = "Tapez le No Affaire ou Choisissez dans la liste."
            Case "ChpDwgName"
                ToolTipInfo.ToolTipTitle = "Nom du Dessin"
                ToolTipInfo.ToolTipText = "Pressez sur le bouton pour ouvrir le fichier Dessin..."
            Case "FindDwgName"
                ToolTipInfo.ToolTipTitle = "Nom du Dessin"
                ToolTipInfo.ToolTipText = "Pressez sur le bouton pour ouvrir le fichier Dessin..."
            Case Else
                Return False
        End Select
        ToolTipInfo.ToolTipImage = ToolTipImage.Info
        Return True
    End Function

    Private Function PrepareEditorButtonToolTip(ByVal Element As UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        Dim eb As EditorButtonUIElement = Nothing
        If m_EnabledEditorButton = False Then Return False
        If TypeOf Element Is Infragistics.Win.UltraWinEditors.EditorButtonUIElement Then
            eb = DirectCast(Element, EditorButtonUIElement)

        Else
            Return False
        End If
        ' CbAffaire is also listed for the text area. When the mouse is over its button this
        ' message applies, and over its text the other one applies.
        Select Case eb.Control.Name
            Case "CbAdresse"
                ToolTipInfo.ToolTipText = "Cliquez ici pour le Fichier Client"
            Case "CbAffaire"
                ToolTipInfo.ToolTipText = "Cliquez ici pour le Fichier Client / Affaire"
            Case Else
                Return False
        End Select
        ' The shared title "Action :" is set only after a name has matched, so a button in any
        ' other control changes nothing.
        ToolTipInfo.ToolTipTitle = "Action :"
        ToolTipInfo.ToolTipImage = ToolTipImage.Info
        Return True
    End Function
#End Region
End Class
