''' <summary>
''' Pairs a full registry key with one Paths string.
''' </summary>
Public Class ItemTrustedPaths
    Property FullRegKey As String
    Property Paths As String

End Class
