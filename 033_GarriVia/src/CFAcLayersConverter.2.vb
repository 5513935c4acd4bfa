Partial Public Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

End Class
