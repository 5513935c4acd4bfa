Partial Class CFClient
    Inherits System.Windows.Forms.Form

End Class
