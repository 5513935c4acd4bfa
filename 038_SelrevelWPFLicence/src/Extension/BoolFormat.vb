' Converts between Boolean and Integer using Visual Basic's CInt and CBool rules, without any
' custom mapping.
Namespace Extension
    Public Class BoolFormat

        Public Shared Function BooleanToInteger(ByVal bValue As Boolean) As Integer
            ' CInt(True) yields -1, not 1; CInt(False) yields 0.
            Return CInt(bValue)
        End Function

        Public Shared Function IntegerToBoolean(ByVal iValue As Integer) As Boolean
            ' Any nonzero value, such as 1 or -1, gives True; only 0 gives False.
            Return CBool(iValue)
        End Function
    End Class
End Namespace
