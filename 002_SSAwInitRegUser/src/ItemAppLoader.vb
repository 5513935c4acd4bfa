''' <summary>
''' One registry key, its loader setting, and whether it is supported.
''' </summary>
Public Class ItemAppLoader
    Property FullRegKey As String
    Property LoaderCtrls As Integer
    Property Supported As Boolean
End Class
