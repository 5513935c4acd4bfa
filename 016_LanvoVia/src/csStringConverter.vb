''' <summary>
''' Each converter returns EmptyValue for Nothing or "", NoNumericValue when IsNumeric rejects the
''' text (or, for the integer types, when it does not parse into the target type), and the converted
''' number otherwise.
''' </summary>
Public Class CsStringConverter
    Public Shared Function ConvertToSingle(ByVal Value As String, ByVal EmptyValue As Single, ByVal NoNumericValue As Single) As Single
        ' Whitespace does not count as empty here, so "  " fails IsNumeric and yields
        ' NoNumericValue.
        If String.IsNullOrEmpty(Value) Then
            Return EmptyValue
        Else
            If IsNumeric(Value) Then
                Return Convert.ToSingle(Value)
            Else
                Return NoNumericValue
            End If
        End If
    End Function
    Public Shared Function ConvertToDouble(ByVal Value As String, ByVal EmptyValue As Double, ByVal NoNumericValue As Double) As Double
        If String.IsNullOrEmpty(Value) Then
            Return EmptyValue
        Else
            If IsNumeric(Value) Then
                Return Convert.ToDouble(Value)
            Else
                Return NoNumericValue
            End If
        End If
    End Function
    Public Shared Function ConvertToInteger(ByVal Value As String, ByVal EmptyValue As Integer, ByVal NoNumericValue As Integer) As Integer
        If String.IsNullOrEmpty(Value) Then
            Return EmptyValue
        Else
            ' IsNumeric does not check the target range, so "3000000000" passes it and
            ' Integer.TryParse then rejects it, giving NoNumericValue. The Long and Short versions work the
            ' same way for their own ranges.
            Dim Result As Integer
            If IsNumeric(Value) AndAlso Integer.TryParse(Value, Result) Then
                Return Result
            Else
                Return NoNumericValue
            End If
        End If
    End Function
    Public Shared Function ConvertToLong(ByVal Value As String, ByVal EmptyValue As Long, ByVal NoNumericValue As Long) As Long
        If String.IsNullOrEmpty(Value) Then
            Return EmptyValue
        Else
            Dim Result As Long
            If IsNumeric(Value) AndAlso Long.TryParse(Value, Result) Then
                Return Result
            Else
                Return NoNumericValue
            End If
        End If
    End Function
    Public Shared Function ConvertToShort(ByVal Value As String, ByVal EmptyValue As Short, ByVal NoNumericValue As Short) As Short
        If String.IsNullOrEmpty(Value) Then
            Return EmptyValue
        Else
            Dim Result As Short
            If IsNumeric(Value) AndAlso Short.TryParse(Value, Result) Then
                Return Result
            Else
                Return NoNumericValue
            End If
        End If
    End Function
End Class
