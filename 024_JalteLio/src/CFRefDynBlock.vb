''' <summary>
''' Declares a public class that holds no members and defines no behaviour.
''' </summary>
Public Class CFRefDynBlock

End Class
