''' <summary>
''' Converts angles between radians and degrees. It also formats a double with at most two decimals
''' in invariant culture, so 3.14159 gives "3.14" and 2.5 gives "2.5".
''' </summary>
Public Class CsAcFunctions

    Public Shared Function RadToDeg(ByVal dblvalue As Double) As Double
        Return dblvalue / Math.PI * 180
    End Function
    Public Shared Function DegToRad(ByVal dblvalue As Double) As Double
        Return dblvalue / 180 * Math.PI
    End Function
    Public Shared Function RealString(ByVal A As Double) As String
        Return A.ToString("0.##", System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
