' Frees the designer components only on an explicit dispose, then always disposes the base form;
' also holds the form's scale, status and drawing fields.
Imports LorbeNia

Partial Public Class CFAcPercement
    Inherits System.Windows.Forms.Form


    'Form remplace la méthode Dispose pour nettoyer la liste de composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' False during finalization, when the component container is skipped.
        If disposing Then
            If Not (components Is Nothing) Then
               components.Dispose()
            End If
      End If
      MyBase.Dispose(disposing)
   End Sub

   Private m_ScaleFactor As Double = 1
   Private m_ShowStatus As PshowStatus = PshowStatus.Normal
   Private m_DwgLayerColl As MelviBex.LayerColl = New MelviBex.LayerColl
   Private Gd As BellaRel.CsDwgThumbnail = New BellaRel.CsDwgThumbnail
End Class
