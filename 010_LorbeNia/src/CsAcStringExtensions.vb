Option Compare Text

Module CsAcStringExtensions
    ''' <summary>
    ''' routine qui ajoute l'extention de schema Dwg si il n'est pas present
    ''' </summary>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    <System.Runtime.CompilerServices.Extension()>
    Public Function AddDwgExtention(ByVal Value As String) As String
        ' Nothing compares equal to an empty string in VB, so both come back unchanged instead of
        ' becoming ".dwg".
        If Value <> String.Empty Then
            ' The check ignores case, so "plan.DWG" is kept as is and "plan" becomes "plan.dwg".
            If Not Value.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then
                Value += ".dwg"
            End If
        End If
        Return Value
    End Function
    ''' <summary>
    ''' routine qui supprime l'extention de schema Dwg si il y en a un
    ''' </summary>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    <System.Runtime.CompilerServices.Extension()>
    Public Function RemoveDwgExtention(ByVal Value As String) As String
        If Value <> String.Empty AndAlso Value.Length >= 4 Then
            ' "plan.dwg" gives "plan", and ".dwg" alone gives an empty string.
            If Value.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then
                Value = Value.Substring(0, Value.Length - 4)
            End If
        End If
        Return Value
    End Function
End Module
