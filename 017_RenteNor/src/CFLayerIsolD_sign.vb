Partial Class CFLayerIsol
    Inherits System.Windows.Forms.Form

End Class
