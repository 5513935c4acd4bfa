' Formats a 3D point as one double-quoted, comma-separated string with a space on each side, ready
' to be spliced into a larger text expression.
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports acadApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.Runtime
Namespace SSAcApp
Public Class CsEvalLisp
    Public Shared Function EvalPoint3D(Pt As Point3d) As String
        Dim RetString As String
        ' Invariant culture keeps the decimal point a dot whatever the user's locale, so the point
        ' (1.5, 2, 0) always becomes ` "1.5,2,0" `.
        RetString = " """ _
                    & Pt.X.ToString(Globalization.CultureInfo.InvariantCulture) _
                    & "," _
                    & Pt.Y.ToString(Globalization.CultureInfo.InvariantCulture) _
                    & "," _
                    & Pt.Z.ToString(Globalization.CultureInfo.InvariantCulture) _
                    & """ "
        Return RetString
    End Function
End Class
End Namespace
