' Supplies tooltip titles and texts for the inner parts of a masked edit or text editor control by
' overriding PrepareToolTip from ToolTipGridBase. Two private helpers each handle one kind of UI
' element, an editor button or the editor's text area, and each is switched on by its own public
' flag. The helpers pick strings by the hosting control's Name. Option Compare Text makes those
' name and key comparisons case-insensitive.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinEditors

Public Class ToolTipEditorButton
    Inherits ToolTipGridBase

    ''' <summary>
    ''' Both flags start False, so no tooltip is prepared until a caller sets at least one of them.
    ''' </summary>
    Private m_EnabledEditorButton As Boolean
    Private m_EnabledEditorWithText As Boolean

    ' MaskedEdit 
    Public Sub New(ByVal MaskedEdit As UltraMaskedEdit, ByVal ToolTipManager As UltraToolTipManager)
        MyBase.New(MaskedEdit, ToolTipManager)
    End Sub

    ' TextEditor
    Public Sub New(ByVal TextEditor As UltraTextEditor, ByVal ToolTipManager As UltraToolTipManager)
        MyBase.New(TextEditor, ToolTipManager)
    End Sub

    ''' <summary>
    ''' The button check runs first, so an enabled button element never falls through to the text
    ''' check. Returns False only when neither helper claims the element.
    ''' </summary>
    Protected Overrides Function PrepareToolTip(ByVal Element As Infragistics.Win.UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean
        If PrepareEditorButtonToolTip(Element, ToolTipInfo) Then
            Return True
        ElseIf PrepareEditorWithTextToolTip(Element, ToolTipInfo) Then
            Return True
        End If

        Return False
    End Function

    Public Property EnabledEditorButton() As Boolean
        Get
            Return m_EnabledEditorButton
        End Get
        Set(ByVal value As Boolean)
            m_EnabledEditorButton = value
        End Set
    End Property

    Public Property EnabledEditorWithText() As Boolean
        Get
            Return m_EnabledEditorWithText
        End Get
        Set(ByVal value As Boolean)
            m_EnabledEditorWithText = value
        End Set
    End Property

    ''' <summary>
    ''' Claims the element only when the flag is on and the element is an EditorWithTextUIElement.
    ''' Otherwise it returns False so PrepareToolTip can report no match.
    ''' </summary>
    Private Function PrepareEditorWithTextToolTip(ByVal Element As Infragistics.Win.UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean

        If Not m_EnabledEditorWithText Then
            Return False
        Else

            Dim EditorWithText As EditorWithTextUIElement = Nothing
            If TypeOf Element Is EditorWithTextUIElement Then
                EditorWithText = CType(Element, EditorWithTextUIElement)
            Else
                Return False
            End If

            ' The hosting control's name chooses the strings. A name outside these lists leaves
            ' the title and text as they were.
            Select Case EditorWithText.Control.Name
                Case "ChpKey_1", "ChpKey_2", "ChpKey_3", "ChpKey_4", "ChpKey_5"
                    ' The title is built from the control name, so for control ChpKey_3 the title
                    ' becomes "CodeChpKey_3".
                    ToolTipInfo.ToolTipTitle = "Code" & EditorWithText.Control.Name
                    ToolTipInfo.ToolTipText = "Clé de 12 charactères alpanumériques"
                Case "ChpSendFrom", "ChpEmailRequestCode"
                    ToolTipInfo.ToolTipTitle = "Adresse Email"
                    ToolTipInfo.ToolTipText = "Entrez une adresse Email valide..."
                Case "ChpNom", "ChpAdresse", "ChpCodePostal", "ChpVille"
                    ToolTipInfo.ToolTipTitle = "Informations"
                    ToolTipInfo.ToolTipText = "Entrez du texte..."
            End Select
            ' The image is set whichever case matched, including when no case matched.
            ToolTipInfo.ToolTipImage = CType(3, ToolTipImage)

        End If

        ' True is also returned when the name matched no case, so the tooltip still counts as
        ' prepared.
        Return True

    End Function

    ''' <summary>
    ''' Mirrors the text helper but claims EditorButtonUIElement instead. The button's Key further
    ''' splits the email fields.
    ''' </summary>
    Private Function PrepareEditorButtonToolTip(ByVal Element As Infragistics.Win.UIElement, ByVal ToolTipInfo As UltraToolTipInfo) As Boolean

        If Not m_EnabledEditorButton Then
            Return False
        Else

            Dim EditorButton As UltraWinEditors.EditorButtonUIElement = Nothing
            If TypeOf Element Is UltraWinEditors.EditorButtonUIElement Then
                EditorButton = CType(Element, UltraWinEditors.EditorButtonUIElement)
            Else
                Return False
            End If

            Select Case EditorButton.Control.Name
                Case "ChpKey_1", "ChpKey_2", "ChpKey_3", "ChpKey_4", "ChpKey_5"
                    ToolTipInfo.ToolTipTitle = "Action :"
                    ToolTipInfo.ToolTipText = "Cliquez ici pour effacer le code"
                Case "ChpSendFrom", "ChpEmailRequestCode"
                    ToolTipInfo.ToolTipTitle = "Adresse Email"
                    ' Because of Option Compare Text, a key of "support" in any letter case takes
                    ' this branch.
                    If EditorButton.Button.Key = "Support" Then
                        ToolTipInfo.ToolTipText = "Cliquez ici pour l'adresse Email original..."
                    Else
                        ToolTipInfo.ToolTipText = "Champ obligatoire pour une demande de Codes envoyé par Email"
                    End If
                Case "ChpNom", "ChpAdresse", "ChpCodePostal", "ChpVille"
                    ToolTipInfo.ToolTipTitle = "Informations"
                    ToolTipInfo.ToolTipText = "Champ obligatoire pour une demande de Codes envoyé par Email"
            End Select
            ' As in the text helper, the image is set even when no name matched.
            ToolTipInfo.ToolTipImage = CType(3, ToolTipImage)

        End If

        Return True
    End Function

End Class
