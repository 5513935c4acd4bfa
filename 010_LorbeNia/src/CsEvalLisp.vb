''' <summary>
''' Lisp
''' </summary>
''' <remarks></remarks>
Public Class CsEvalLisp
    ''' <summary>
    ''' Punt omzetten naar string (Variant ) voor lisp expressie
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Shared Function EvalPoint3D(ByVal Pt As Autodesk.AutoCAD.Geometry.Point3d) As String
        ' Point (1.5,2,0) gives  "1.5,2,0"  with a space on each side. ToString uses the invariant
        ' culture's decimal separator.
        EvalPoint3D = " """ & Pt.X.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Pt.Y.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Pt.Z.ToString(System.Globalization.CultureInfo.InvariantCulture) & """ "
    End Function
End Class
