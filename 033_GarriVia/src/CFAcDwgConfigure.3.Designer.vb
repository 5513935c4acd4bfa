Partial Class CFAcDwgConfigure
    Inherits System.Windows.Forms.Form

End Class
