' Extension helpers that add or strip a ".dwg" suffix on a name string, matched without regard to
' case; an empty string or Nothing, which VB treats as equal to an empty string, comes back
' unchanged.
Option Compare Text

Friend Module CsAcStringExtensions
    <System.Runtime.CompilerServices.Extension()>
    Public Function AddDwgExtention(Value As String) As String
        If Value <> String.Empty Then
            ' Example: "plan" becomes "plan.dwg", while "plan.DWG" stays as is.
            If Not Value.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then Value += ".dwg"
        End If
        Return Value
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function RemoveDwgExtention(Value As String) As String
        If Value <> String.Empty Then
            ' Example: "plan.DWG" loses its last four characters and becomes "plan".
            If Value.Length >= 4 AndAlso Value.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then Value = Value.Substring(0, Value.Length - 4)
        End If
        Return Value
    End Function
End Module
