' Formats a Point3d as a double-quoted x,y,z string padded with one space on each side.
Imports System.Runtime.InteropServices.Marshal
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Namespace SSAcApp
    Public Class CsEvalLisp
        Public Shared Function EvalPoint3D(Pt As Point3d) As String
            ' InvariantCulture keeps a dot as the decimal separator, so commas only separate
            ' coordinates: (1.5, 2, 0) gives "1.5,2,0".
            Return " """ + Pt.X.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + Pt.Y.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + Pt.Z.ToString(System.Globalization.CultureInfo.InvariantCulture) + """ "
        End Function
    End Class
End Namespace
