''' <summary>
''' Pairs a symbol's path with its name in two public string fields.
''' </summary>
Public Class InsertReference
    Public SymbolPath As String
    Public SymbolName As String
End Class
