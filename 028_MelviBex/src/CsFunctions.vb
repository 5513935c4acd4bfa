Imports System

' --- Class qui englobe les outils toolset articles, layer, ... (mdt)
Public Class CsFunctions

#Region "private méthode"

    ''' <summary>
    ''' True as soon as one digit appears anywhere, so "a1" passes and "" fails. Nothing throws.
    ''' </summary>
    Public Function IsNumeric(ByVal Value As String) As Boolean
        Return Not (Value.IndexOfAny("0123456789".ToCharArray()) = -1)
    End Function

#End Region

End Class
