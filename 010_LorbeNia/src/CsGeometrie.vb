Option Compare Text

Imports System.Drawing
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports MelviBex.CsAcFunctions

Public Class CsGeometrie


#Region "Conversion"

    ''' <summary>
    ''' Convertit Radians en Degrés
    ''' </summary>
    ''' <param name="dblvalue">valeur en radians</param>
    ''' <returns>Réel</returns>
    Public Shared Function RadianToDegré(dblvalue As Double) As Double
        ' No normalization is done. Example: 3π gives 540.
        Return (dblvalue / Math.PI * 180)
    End Function
    ''' <summary>
    ''' Convertit Degrés en Radians
    ''' </summary>
    ''' <param name="dblvalue">valeur en degrés</param>
    ''' <returns>réel</returns>
    Public Shared Function DegréToRadian(dblvalue As Double) As Double
        Return (dblvalue / 180 * Math.PI)
    End Function

#End Region

#Region "Polar Point"
    ''' <summary>
    ''' Déterminer les coordonnées d'un point polaire Polar
    ''' </summary>
    ''' <param name="Point">coordonnées du point de base </param>
    ''' <param name="Distance">distance relative au point de base </param>
    ''' <param name="Angle">angle relatif au point de base</param>
    ''' <returns>Newpoint Coordonnées Point3D d'un point polaire</returns>
    Public Shared Function PolarPoint(ByVal Point As Point3d, ByVal Distance As Double, ByVal Angle As Double) As Point3d
        Dim NewPoint As Point3d
        Try
            ' A zero distance returns the base point unchanged. The angle is in radians and is
            ' measured in the XY plane, and Z is kept. Example: (1,1,5), distance 2, angle π/2
            ' gives about (1,3,5).
            If Distance = 0 Then
                NewPoint = Point
                Return NewPoint
            End If

            Dim X As Double = System.Math.Cos(Angle) * Distance
            Dim Y As Double = System.Math.Sin(Angle) * Distance
            NewPoint = New Point3d(Point.X + X, Point.Y + Y, Point.Z)
        Catch ex As Exception
            ' On failure the base point is returned, so the caller always receives a point.
            NewPoint = Point
        End Try
        Return NewPoint
    End Function

#End Region

#Region "Get Angle"

    ''' 3D

    ''' <summary>
    ''' Récuperer l'angle 2D relatif a l'axe des X et la ligne formée par les deux points
    ''' </summary>
    ''' <param name="Pt1">Point de base</param>
    ''' <param name="Pt2">Point de rupture</param>
    ''' <param name="Result">degrés ou radians</param>
    ''' <returns>Angle en radian ou en degré</returns>
    Public Shared Function GetAngle(Pt1 As Point3d, Pt2 As Point3d, Result As AglResult) As Double
        GetAngle = 0
        Try

            Dim X As Double = Pt2.X - Pt1.X
            Dim Y As Double = Pt2.Y - Pt1.Y
            Dim Angle As Double = Math.Atan2(Y, X)
            Select Case Result
                Case AglResult.Radians
                    GetAngle = Angle
                Case AglResult.Degres
                    ' Atan2 gives -180 to 180 degrees, and the adjustment maps this to 0 to 360.
                    ' Example: Pt1 (0,0) and Pt2 (0,-1) give -90, returned as 270. The radian
                    ' branch is not adjusted, and coincident points give 0.
                    GetAngle = Math.Round(Angle * (180.0 / Math.PI), 4)
                    GetAngle = GetAngleAdjust(GetAngle)
            End Select


        Catch
            GetAngle = 0
        End Try

    End Function
    ''' 2D
    ''' <summary>
    ''' Récuperer l'angle 2D relatif a l'axe des X et la ligne formée par les deux points
    ''' </summary>
    ''' <param name="Pt1">Point de base</param>
    ''' <param name="Pt2">Point de rupture</param>
    ''' <param name="Result">degrés ou radians</param>
    ''' <returns>Angle en radian ou en degré</returns>
    Public Shared Function GetAngle(Pt1 As Point2d, Pt2 As Point2d, Result As AglResult) As Double
        GetAngle = 0
        Try

            Dim X As Double = Pt2.X - Pt1.X
            Dim Y As Double = Pt2.Y - Pt1.Y
            Dim Angle As Double = Math.Atan2(Y, X)
            Select Case Result
                Case AglResult.Radians
                    GetAngle = Angle
                Case AglResult.Degres
                    GetAngle = Math.Round(Angle * (180.0 / Math.PI), 4)
                    GetAngle = GetAngleAdjust(GetAngle)
            End Select


        Catch
            GetAngle = 0
        End Try

    End Function
    ''' <summary>
    ''' Récupère l'angle entre deux points ou deux droites
    ''' </summary>
    ''' <param name="PickAngleOption">Type de saisie</param>
    ''' <param name="Result">Angle en degrés ou en radians</param>
    ''' <returns></returns>
    Public Shared Function GetAngle(ByVal PickAngleOption As PickAglOptions, ByVal Result As AglResult) As PrDoubleResult
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        GetAngle = New PrDoubleResult
        Dim PrPointBase, PrPointSecond, PrPointEnd As Point3d
        Try
            Select Case PickAngleOption
                Case PickAglOptions.Poind3D
                    Dim PrPoint As PromptPointResult
                    PrPoint = GetAglPoint("Spécifier le point de Base :")
                    ' Cancel, or Enter (allowed by AllowNone), leaves the result as created,
                    ' without an OK status.
                    If PrPoint.Status <> PromptStatus.OK Then Exit Function
                    PrPointBase = PrPoint.Value

                    PrPoint = GetAglPoint("Spécifier le premier Point :")
                    If PrPoint.Status <> PromptStatus.OK Then Exit Function
                    PrPointSecond = PrPoint.Value

                    PrPoint = GetAglPoint("Spécifier le second Point :")
                    If PrPoint.Status <> PromptStatus.OK Then Exit Function
                    PrPointEnd = PrPoint.Value

                    Dim V1 = PrPointSecond - PrPointBase
                    Dim V2 = PrPointEnd - PrPointBase
                    ' GetAngleTo returns an unsigned angle from 0 to π, so swapping the two picked
                    ' points gives the same value.
                    Dim AglRed As Double = V1.GetAngleTo(V2)

                    If Result = AglResult.Radians Then
                        GetAngle.Value = AglRed
                    Else
                        GetAngle.Value = RadToDeg(AglRed)
                    End If
                    GetAngle.Status = PromptStatus.OK

                Case PickAglOptions.Lines
                    Dim Line1 As Line = GetAglLine(vbCrLf & "Sélectionnez la première Ligne :")
                    ' GetAglLine returns Nothing when the pick is cancelled or the picked entity
                    ' is not a Line, and it does not prompt again.
                    If Line1 Is Nothing Then Exit Function
                    Dim Line2 As Line = GetAglLine(vbCrLf & "Sélectionnez la seconde Ligne :")
                    If Line2 Is Nothing Then Exit Function
                    Dim V1 = Line1.EndPoint - Line1.StartPoint
                    Dim V2 = Line2.EndPoint - Line2.StartPoint
                    ' The line vectors run from start point to end point, so two lines drawn in
                    ' opposite directions give the supplement, for example 150° instead of 30°.
                    Dim AglRed As Double = V1.GetAngleTo(V2)

                    If Result = AglResult.Radians Then
                        GetAngle.Value = AglRed
                    Else
                        GetAngle.Value = RadToDeg(AglRed)
                    End If
                    GetAngle.Status = PromptStatus.OK


            End Select

        Catch ex As Exception
            GetAngle.Status = PromptStatus.Error
            GetAngle.Value = 0
        End Try
    End Function


    Private Shared Function GetAglPoint(ByVal StrPrompt As String) As PromptPointResult
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim OptPoint As New PromptPointOptions(vbCrLf & StrPrompt)
        ' With AllowNone, pressing Enter returns PromptStatus.None instead of prompting again.
        OptPoint.AllowNone = True
        Return ed.GetPoint(OptPoint)
    End Function

    Private Shared Function GetAglLine(ByVal StrPrompt As String) As Line
        Dim db As Autodesk.AutoCAD.DatabaseServices.Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim acTrans As Transaction = db.TransactionManager.StartTransaction
        Dim acLine As Line = Nothing
        Try
            Dim opLine As New PromptEntityOptions(StrPrompt)
            Dim prLine As PromptEntityResult = ed.GetEntity(opLine)
            If prLine.Status = PromptStatus.OK Then
                Dim acEnt As Entity = acTrans.GetObject(prLine.ObjectId, OpenMode.ForRead, False)

                If TypeOf acEnt Is Line Then
                    acLine = CType(acEnt.Clone(), Line)
                End If
            End If
            acTrans.Commit()
        Catch ex As System.Exception
            acTrans.Abort()
        Finally
            If acTrans IsNot Nothing Then
                acTrans.Dispose()
            End If
        End Try
        Return acLine
    End Function
    Public Shared Function GetAngleAdjust(Angle As Double) As Double
        Try
            GetAngleAdjust = Angle

            ' Only one 360 shift is applied, so inputs outside -360 to 720 are not brought into
            ' range. The result is always rounded to 2 decimals.
            If Angle >= 360 Then

                GetAngleAdjust = Angle - 360
            End If

            If Angle < 0 Then
                GetAngleAdjust = Angle + 360
            End If

        Catch
            GetAngleAdjust = Math.Round(Angle, 2)
        End Try
        GetAngleAdjust = Math.Round(GetAngleAdjust, 2)
    End Function
#End Region

#Region "Middle Point"
    Public Shared Function MiddlePoint(Pt1 As Point3d, Pt2 As Point3d) As Point3d
        Try
            Dim PSumX As Double = Pt2.X + Pt1.X
            Dim PSumY As Double = Pt2.Y + Pt1.Y
            Dim PSumZ As Double = Pt2.Z + Pt1.Z
            ' Each coordinate is averaged. Example: (0,0,0) and (4,2,6) give (2,1,3).
            MiddlePoint = New Point3d(PSumX / 2, PSumY / 2, PSumZ / 2)
        Catch
            ' On failure the origin is returned.
            MiddlePoint = New Point3d
        End Try
    End Function
    Public Shared Function MiddlePoint(Pt1 As Point2d, Pt2 As Point2d) As Point2d
        Try
            Dim PSumX As Double = Pt2.X + Pt1.X
            Dim PSumY As Double = Pt2.Y + Pt1.Y

            MiddlePoint = New Point2d(PSumX / 2, PSumY / 2)
        Catch
            MiddlePoint = New Point2d
        End Try
    End Function
#End Region


#Region "Point3DFromString"

    Public Shared Function Point3DFromString(Point As String) As Point3d
        Point3DFromString = New Point3d
        Try
            If Point = "" Then Exit Function
            Point = Point.Trim

            Point = Point.Replace("(", "")
            Point = Point.Replace(")", "")
            Dim Carac() As Char = ",".ToCharArray
            Dim Points() As String = Point.Split(Carac)
            If Points.Length <> 3 Then Exit Function
            Return New Point3d(Convert.ToDouble(Points(0)), Convert.ToDouble(Points(1)), Convert.ToDouble(Points(2)))
        Catch
            Return New Point3d
        End Try
    End Function
    Public Shared Function Point2DFromString(Point As String) As Point2d
        Point2DFromString = New Point2d
        Try
            If Point = "" Then Exit Function
            Point = Point.Trim

            Point = Point.Replace("(", "")
            Point = Point.Replace(")", "")
            Dim Carac() As Char = ",".ToCharArray
            Dim Points() As String = Point.Split(Carac)
            If Points.Length <> 2 Then Exit Function
            ' Same rules as the 3D parser, but exactly two comma-separated values are required.
            Return New Point2d(Convert.ToDouble(Points(0)), Convert.ToDouble(Points(1)))
        Catch
            Return New Point2d
        End Try
    End Function
    Public Shared Function Point3dToString(Point As Point3d, Round As Integer) As String
        ' Round must be between 0 and 15, or Math.Round throws. ToString follows the current
        ' culture, so the output parses back with Point3DFromString only where the decimal
        ' separator is not a comma.
        Dim str1 As String = System.Math.Round(Point.X, Round).ToString
        Dim str2 As String = System.Math.Round(Point.Y, Round).ToString
        Dim str3 As String = System.Math.Round(Point.Z, Round).ToString
        Return "(" & str1 & "," & str2 & "," & str3 & ")"
    End Function
#End Region

#Region "GetUcsPos"
    Public Shared Function GetUcsPosition(PtPosition As Point3d, RefBlock As BlockReference) As Point3d

        Try
            Dim PtBase As New Point3d(0, 0, 0)
            Dim RefPos As Point3d = RefBlock.Position
            Dim X As Double = PtPosition.X
            Dim Y As Double = PtPosition.Y
            Dim Z As Double = PtPosition.Z
            X *= RefBlock.ScaleFactors.X
            Y *= RefBlock.ScaleFactors.Y
            Z *= RefBlock.ScaleFactors.Z
            PtPosition = New Point3d(X, Y, 0)
            Dim Dist As Double = PtBase.DistanceTo(PtPosition)
            ' The block rotation is added in degrees, and that angle has already passed through
            ' GetAngleAdjust, so it carries only 0.01° precision before it goes back to radians.
            Dim Aglx As Double = GetAngle(PtBase, PtPosition, AglResult.Degres) + RadToDeg(RefBlock.Rotation)
            If Aglx > 360 Then Aglx -= 360
            If Aglx < 0 Then Aglx += 360

            ' The polar point starts from the scaled local Z, so the result's Z is the block's Z
            ' plus that scaled Z. Example: local (2,0,0),
            ' scale 1, rotation 90°, block at (10,10,0) gives (10,12,0).
            Dim PtAx As Point3d = PolarPoint(New Point3d(0, 0, Z), Dist, DegToRad(Aglx))
            Dim Px As Double = Math.Round(RefBlock.Position.X + PtAx.X, 4)
            Dim Py As Double = Math.Round(RefBlock.Position.Y + PtAx.Y, 4)
            Dim Pz As Double = Math.Round(RefBlock.Position.Z + PtAx.Z, 4)
            GetUcsPosition = New Point3d(Px, Py, Pz)
        Catch
            ' On failure the block's insertion point is returned unchanged.
            GetUcsPosition = RefBlock.Position
        End Try


    End Function

    ''' <summary>
    ''' Writes to the command line the positions of the block references directly inside the block
    ''' definition, without recursing. Erased definitions are opened too.
    ''' </summary>
    Public Sub GetUcsPositions(ByRef BlockRef As BlockReference, ByRef Trans As Transaction, Mtx As Matrix3d)

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ' Récuperer l'enregistrement de definition de Block
        Dim BtRecord As BlockTableRecord = Trans.GetObject(BlockRef.BlockTableRecord, OpenMode.ForRead, True)

        ' Get the block Conversion matrix
        Dim Mtx1 As Matrix3d = BlockRef.BlockTransform
        ' PreMultiplyBy gives Mtx × BlockTransform, so the block transform applies first and Mtx
        ' after it.
        Dim Mtx2 As Matrix3d = Mtx1.PreMultiplyBy(Mtx)

        ' Vérifier tous les objets dans le BlockTableRecord 
        For Each ObjId As ObjectId In BtRecord
            Dim Ent As Autodesk.AutoCAD.DatabaseServices.Entity
            Ent = Trans.GetObject(ObjId, OpenMode.ForRead)
            If TypeOf Ent Is BlockReference Then
                Dim BtPos As Point3d = CType(Ent, BlockReference).Position.TransformBy(Mtx2)
                ed.WriteMessage(" Position: {0}, {1}, {2}: ", New Object() {BtPos.X, BtPos.Y, BtPos.Z})
            End If
        Next
    End Sub

#End Region

#Region "Conversion"

    ''' <summary>
    ''' Convertir un point 2D format PointF en Point2D
    ''' </summary>
    ''' <param name="PointF">point format PointF</param>
    ''' <returns>Point de format Point2D</returns>
    Public Shared Function ConvertPointFToPoint2D(PointF As PointF) As Point2d
        ' The Single coordinates of PointF widen to Double, so the values keep only float
        ' precision.
        Return New Point2d(PointF.X, PointF.Y)
    End Function
    ''' <summary>
    ''' Convertir un point format PointF en Point3D
    ''' </summary>
    ''' <param name="PointF">point format PointF</param>
    ''' <returns>Point de format Point3D</returns>
    Public Shared Function ConvertPointFToPoint3D(PointF As PointF) As Point3d
        Return New Point3d(PointF.X, PointF.Y, 0)
    End Function
    ''' <summary>
    ''' Convertir un tableau de points de format PointF en un tableau de format Point2D
    ''' </summary>
    ''' <param name="PointF">Tableau de points de format PointF</param>
    ''' <returns>Tableau de points de format Point2D</returns>
    Public Shared Function ConvertPointsFToPoint2D(PointF() As PointF) As Point2dCollection
        Dim PtsColl As New Point2dCollection
        ' An empty array gives an empty collection.
        If PointF.Length > 0 Then
            For Each PtF In PointF
                PtsColl.Add(ConvertPointFToPoint2D(PtF))
            Next
        End If
        Return PtsColl
    End Function
    ''' <summary>
    ''' Convertir un tableau de points de format PointF en un tableau de format Point3D
    ''' </summary>
    ''' <param name="PointF">Tableau de points de format PointF</param>
    ''' <returns>Tableau de points de format Point3D</returns>
    Public Shared Function ConvertPointsFToPoint3D(PointF() As PointF) As Point3dCollection
        Dim PtsColl As New Point3dCollection
        If PointF.Length > 0 Then
            For Each PtF In PointF
                PtsColl.Add(ConvertPointFToPoint3D(PtF))
            Next
        End If
        Return PtsColl
    End Function

#End Region

End Class
