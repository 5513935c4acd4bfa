''' <summary>
''' Treats a date as valid only if it lies strictly between Date.MinValue and Date.MaxValue, and
''' optionally only if it is later than now. InvalideDateToDBNull returns DBNull.Value for an
''' invalid date and the date itself otherwise.
''' </summary>
Public Class CsDateConverter
    
    Public Shared Function DateValide(ByVal dDate As Date, ByVal UpToDateNow As Boolean) As Boolean

        DateValide = ((dDate > Date.MinValue) And (dDate < Date.MaxValue))
        If DateValide Then
            If UpToDateNow Then
                DateValide = (dDate > Date.Now)
            End If
        End If
    End Function
    Public Shared Function InvalideDateToDBNull(ByVal dDate As Date, ByVal UpToDateNow As Boolean) As Object
        InvalideDateToDBNull = System.DBNull.Value
        If DateValide(dDate, UpToDateNow) Then
            InvalideDateToDBNull = dDate
        End If
    End Function
End Class
