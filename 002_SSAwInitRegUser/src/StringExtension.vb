' Splits a string into an array or a list. An empty or Nothing input, or any exception, yields an
' empty result.
Option Compare Text

Module StringExtension

    Public Function StringToArray(ByVal Value As String, ByVal Delimiter As String) As String()

        Dim Ret() As String = New String() {}
        Try
            If (Value = String.Empty) Then
                Return Ret
            End If
            ' Each character of Delimiter is a separator, so ";," turns "a;b,c" into three items.
            Ret = Value.Split(Delimiter.ToCharArray)
            Return Ret
        Catch
        End Try
        Return Ret
    End Function

    Public Function StringToList(ByVal Value As String, ByVal Delimiter As String) As List(Of String)

        Dim Ret As New List(Of String)
        Dim Tableau() As String = New String() {}
        Try
            If (Value = String.Empty) Then
                Return Ret
            End If
            Tableau = Value.Split(Delimiter.ToCharArray)

            For j As Integer = 0 To Tableau.Length - 1
                Ret.Add(Tableau(j))
            Next
            Return Ret
        Catch
        End Try
        Return Ret
    End Function

End Module
