Namespace Extension
    Public Module DateConverter

        <Runtime.CompilerServices.Extension> _
        Public Function ConvertStringDate(ByVal datestring As String) As String

            ' Null input also yields an empty string, so callers never get Nothing back.
            If String.IsNullOrEmpty(datestring) Then Return String.Empty
            ' Any slash wins: "12/05/2020" becomes "12.05.2020".
            If datestring.Contains("/") Then Return datestring.Replace("/", ".")
            ' Otherwise dots become slashes, so "12.05.2020" turns back into "12/05/2020".
            Return datestring.Replace(".", "/")

        End Function
    End Module
End Namespace
