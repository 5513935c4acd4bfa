' Supplies tooltip text for editor buttons. When the hovered element sits inside an EditorButton
' keyed ResetMRUSource or ResetMRUCible, the default tooltip gets a French prompt to clear the
' recent list. Any other element returns the default unchanged.
Option Compare Text

Imports Infragistics.Win.UltraWinEditors

Friend Class InsEditorButtonToolTipProvider
  Implements Infragistics.Win.IToolTipItem

  Private Function GetToolTipInfo( _
    ByVal mousePosition As Point, _
    ByVal element As Infragistics.Win.UIElement, _
    ByVal previousToolTipElement As Infragistics.Win.UIElement, _
    ByVal toolTipInfoDefault As Infragistics.Win.ToolTipInfo) As Infragistics.Win.ToolTipInfo _
    Implements Infragistics.Win.IToolTipItem.GetToolTipInfo

    Dim button As EditorButton = TryCast(element.GetContext(GetType(EditorButton), False), EditorButton)

    If button IsNot Nothing Then

      ' Option Compare Text makes these key matches case-insensitive, so a key such as
      ' resetmrusource also matches.
      Select Case button.Key

        Case "ResetMRUSource"
          toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour effacer la liste des recents..."

        Case "ResetMRUCible"
          toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour effacer la liste des recents..."
      End Select
    End If

    Return toolTipInfoDefault
  End Function
End Class
