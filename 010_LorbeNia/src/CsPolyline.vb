' Builds lightweight polylines in the model space of the working drawing from points the user
' picks at the command line. It also turns a line into a polyline, gives an entity the SSAXE
' linetype with a remembered scale, and measures a polyline's length. Each drawing function runs
' the same prompts in order: a start point, an end point, a side point that selects one of two
' corner candidates computed from the start and end, and then the transaction that appends and
' commits the polyline. The offset variants also shift the end point by X and Y values kept in the
' current-user registry under SSPOLYLINE. Each drawing function returns the new ObjectId, or an
' empty id on cancel or AutoCAD failure, which is the id that SetPolyAxe and the ObjectId overload
' of GetLwLength accept.
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices
Imports MelviBex
''' <summary>
''' Holds no state: every member is Shared and works on HostApplicationServices.WorkingDatabase and
''' the active document's editor, so a document must be active when any of them is called.
''' </summary>
Public Class CsPolyline
    ''' <summary>
    '''     Construit une polyline rectangulaire XY ou YX avec décalage
    ''' </summary>
    Public Shared Function PolyIntXY() As ObjectId
        'Trace une Polyline à angles droit entre deux points à choix XY ou YX
        Dim ActiveDb As Database = HostApplicationServices.WorkingDatabase
        ' Draws a three-vertex right-angle path from the start through a corner to the end. Escape
        ' at any of the three point prompts returns ObjectId.Null. Enter at the start or end
        ' prompt gives neither Cancel nor OK, so the method falls out of its If blocks and ends
        ' with the default ObjectId value, drawing nothing.
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            'Picker utilisateur 1er Point
            Dim opt As New PromptPointOptions(vbCrLf & "Premier point : ")
            ' AllowNone makes Enter come back as a None status instead of re-prompting; only an OK
            ' status lets the method continue.
            opt.AllowNone = True
            Dim res As PromptPointResult = ed.GetPoint(opt)
            If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
            If res.Status = PromptStatus.OK Then
                'Point de départ
                Dim pt1Ini As Point2d = New Point2d(res.Value.X, res.Value.Y)
                'Picker utilisateur 2nd Point
                Dim optP2 As New PromptPointOptions(vbCrLf & "Second point : ")
                optP2.AllowNone = True
                res = ed.GetPoint(optP2)
                If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                If res.Status = PromptStatus.OK Then
                    Dim pt2Ini As Point2d = New Point2d(res.Value.X, res.Value.Y)
                    'Poly Intermédiaire
                    Dim pt2interXY As New Point2d(pt1Ini.X, pt2Ini.Y)
                    ' The two candidates are opposite corners of the rectangle spanned by the
                    ' picks. pt2interXY keeps the start X and the end Y, so the path goes vertical
                    ' first; pt2interYX keeps the end X and the start Y, so it goes horizontal
                    ' first. For a start of (0,0) and an end of (10,4), the corners are (0,4) and
                    ' (10,0).
                    Dim pt2interYX As New Point2d(pt2Ini.X, pt1Ini.Y)
                    Dim Pt2Inter As Point2d
                    'Picker du décalage
                    opt = New PromptPointOptions(vbCrLf & "Spécifiez le côté du décalage : ")
                    opt.AllowNone = True
                    res = ed.GetPoint(opt)
                    If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                    If res.Status = PromptStatus.OK Then
                        Dim ptOffSet As Point2d = New Point2d(res.Value.X, res.Value.Y)
                        'Choix du placement du Pt2Inter
                        Dim short1 As Double = ptOffSet.GetDistanceTo(pt2interXY)
                        Dim short2 As Double = ptOffSet.GetDistanceTo(pt2interYX)
                        If short1 < short2 Or short1 = short2 Then Pt2Inter = pt2interXY Else Pt2Inter = pt2interYX
                    Else
                        ' Enter or an error at the side prompt ends the command without drawing,
                        ' because Cancel alone was tested above.
                        Return ObjectId.Null
                    End If
                    'Tracer de la polyligne
                    Dim Trans As Transaction = ActiveDb.TransactionManager.StartTransaction
                    Dim AcBTb As BlockTable = Trans.GetObject(ActiveDb.BlockTableId, OpenMode.ForWrite)
                    Dim AcBtTbR As BlockTableRecord = Trans.GetObject(AcBTb(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    Try
                        Dim PlIntDec As New Polyline
                        ' The vertices are added in order: start, chosen corner, end. Bulge 0 and
                        ' widths 0 make each segment straight with no width.
                        PlIntDec.AddVertexAt(0, pt1Ini, 0, 0, 0)
                        PlIntDec.AddVertexAt(1, Pt2Inter, 0, 0, 0)
                        PlIntDec.AddVertexAt(2, pt2Ini, 0, 0, 0)
                        AcBtTbR.AppendEntity(PlIntDec)
                        Trans.AddNewlyCreatedDBObject(PlIntDec, True)
                        Trans.Commit()
                        Return PlIntDec.ObjectId
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        Return ObjectId.Null
                    Finally
                        ' Dispose runs on every path. A transaction disposed without Commit is
                        ' rolled back, so nothing is added when an exception occurs before Commit.
                        Trans.Dispose()
                    End Try
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' This catches only AutoCAD runtime exceptions raised by the prompts or geometry
            ' calls; exceptions of other types propagate to the caller.
            Return ObjectId.Null
        End Try
    End Function
    ''' <summary>
    '''     Construit une polyline rectangulaire XY ou YX avec décalage du second point
    ''' </summary>
    Public Shared Function PolyIntOFF() As ObjectId
        'Trace une Polyline à angles droit entre deux points à choix XY ou YX
        Dim ActiveDb As Database = HostApplicationServices.WorkingDatabase
        ' Follows the same flow as PolyIntXY, but two numeric prompts after the end pick shift the
        ' end point before the corners are computed. The shift values persist per user between
        ' runs.
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            'Picker utilisateur 1er Point
            Dim opt As New PromptPointOptions(vbCrLf & "Premier point : ")
            opt.AllowNone = True
            Dim res As PromptPointResult = ed.GetPoint(opt)
            If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
            If res.Status = PromptStatus.OK Then
                'Point de départ
                Dim pt1Ini As Point2d = New Point2d(res.Value.X, res.Value.Y)
                'Picker utilisateur 2nd Point
                Dim optP2 As New PromptPointOptions(vbCrLf & "Second point : ")
                optP2.AllowNone = True
                res = ed.GetPoint(optP2)
                If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                If res.Status = PromptStatus.OK Then
                    'Picker utilisateur : Décalage X du second point
                    Dim DXD2 As Double = CDbl(CsRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "PlIntOffX", "0", False))
                    Dim optD2 As New PromptDoubleOptions(vbCrLf & "Décalage en X <" & DXD2.ToString & "> : ")
                    optD2.AllowNegative = True
                    optD2.AllowNone = True
                    optD2.AllowZero = True
                    Dim resD2 As PromptDoubleResult = ed.GetDouble(optD2)
                    ' Escape here abandons the command before anything is drawn or saved, so the
                    ' stored offsets stay unchanged.
                    If resD2.Status = PromptStatus.Cancel Then Return ObjectId.Null
                    Select Case resD2.Status
                        Case PromptStatus.OK
                            DXD2 = resD2.Value
                    End Select
                    'Picker utilisateur : Décalage Y du second point
                    Dim DYD2 As Double = CDbl(CsRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "PlIntOffY", "0", False))
                    Dim optC2 As New PromptDoubleOptions(vbCrLf & "Décalage en Y <" & DYD2.ToString & "> : ")
                    optC2.AllowNegative = True
                    optC2.AllowNone = True
                    optC2.AllowZero = True
                    resD2 = ed.GetDouble(optC2)
                    If resD2.Status = PromptStatus.Cancel Then Return ObjectId.Null
                    Select Case resD2.Status
                        Case PromptStatus.OK
                            DYD2 = resD2.Value
                    End Select
                    'Second point décalé par rapport au second point 
                    Dim pt2Ini As Point2d = New Point2d(res.Value.X + DXD2, res.Value.Y + DYD2)
                    'Poly Intermédiaire
                    Dim pt2interXY As New Point2d(pt1Ini.X, pt2Ini.Y)
                    ' res still holds the second-point pick at this point, because the offset
                    ' prompts write to resD2, and the shifted end was built from it. Picking
                    ' (100,50) with offsets 2 and -1 gives an end of (102,49) and the corners
                    ' (x1,49) and (102,y1). The drawn end is this shifted point, not the pick.
                    Dim pt2interYX As New Point2d(pt2Ini.X, pt1Ini.Y)
                    Dim Pt2Inter As Point2d
                    'Picker du décalage
                    opt = New PromptPointOptions(vbCrLf & "Spécifiez le côté du décalage : ")
                    opt.AllowNone = True
                    res = ed.GetPoint(opt)
                    If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                    If res.Status = PromptStatus.OK Then
                        Dim ptOffSet As Point2d = New Point2d(res.Value.X, res.Value.Y)
                        'Choix du placement du Pt2Inter
                        Dim short1 As Double = ptOffSet.GetDistanceTo(pt2interXY)
                        Dim short2 As Double = ptOffSet.GetDistanceTo(pt2interYX)
                        If short1 < short2 Or short1 = short2 Then Pt2Inter = pt2interXY Else Pt2Inter = pt2interYX
                    Else
                        Return ObjectId.Null
                    End If
                    'Tracer de la polyligne
                    Dim Trans As Transaction = ActiveDb.TransactionManager.StartTransaction
                    Dim AcBTb As BlockTable = Trans.GetObject(ActiveDb.BlockTableId, OpenMode.ForWrite)
                    Dim AcBtTbR As BlockTableRecord = Trans.GetObject(AcBTb(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    Try
                        Dim PlIntDec As New Polyline
                        PlIntDec.AddVertexAt(0, pt1Ini, 0, 0, 0)
                        PlIntDec.AddVertexAt(1, Pt2Inter, 0, 0, 0)
                        PlIntDec.AddVertexAt(2, pt2Ini, 0, 0, 0)
                        AcBtTbR.AppendEntity(PlIntDec)
                        Trans.AddNewlyCreatedDBObject(PlIntDec, True)
                        ' The offsets are written only after the polyline has been appended, so a
                        ' run cancelled at any prompt keeps the previously stored values.
                        CsRegistre.SetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "PlIntOffX", DXD2.ToString, False)
                        CsRegistre.SetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "PlIntOffY", DYD2.ToString, False)
                        Trans.Commit()
                        Return PlIntDec.ObjectId
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        ' Abort discards the appended polyline, so an AutoCAD error leaves the
                        ' drawing unchanged and the method returns ObjectId.Null.
                        Trans.Abort()
                        Return ObjectId.Null
                    Finally
                        Trans.Dispose()
                    End Try
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return ObjectId.Null
        End Try
    End Function
    ''' <summary>
    '''     Construit une polyline à 45° XY ou YX avec décalage, axe ou pas
    ''' </summary>
    Public Shared Function Poly45XY(FullAxe As Boolean) As ObjectId
        'Trace une Polyline à 45°
        Dim ActiveDb As Database = HostApplicationServices.WorkingDatabase
        ' Draws a path made of one 45° leg and one leg parallel to an axis between the two picks.
        ' With FullAxe False, the polyline stops at the chosen corner and has two vertices.
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            'Picker utilisateur 1er Point
            Dim opt As New PromptPointOptions(vbCrLf & "Premier point : ")
            opt.AllowNone = True
            Dim res As PromptPointResult = ed.GetPoint(opt)
            If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
            If res.Status = PromptStatus.OK Then
                'Point de départ
                Dim pt1Ini As Point2d = New Point2d(res.Value.X, res.Value.Y)
                'Picker utilisateur 2nd Point
                Dim optP2 As New PromptPointOptions(vbCrLf & "Second point : ")
                optP2.AllowNone = True
                res = ed.GetPoint(optP2)
                If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                If res.Status = PromptStatus.OK Then
                    Dim pt2Ini As Point2d = New Point2d(res.Value.X, res.Value.Y)
                    ' DX and DY are signed deltas. Their signs choose between the two corner
                    ' formulas below, and their magnitudes choose which leg is diagonal.
                    Dim DX As Double = pt2Ini.X - pt1Ini.X
                    Dim DY As Double = pt2Ini.Y - pt1Ini.Y
                    'Poly Intermédiaire
                    Dim pt2interXY As New Point2d
                    Dim pt2interYX As New Point2d
                    ' Same-sign case, where the end lies up-right or down-left of the start, or
                    ' shares its X or Y.
                    If DX >= 0 And DY >= 0 Or DX <= 0 And DY <= 0 Then
                        'cas Negatif ou positif
                        DX = Math.Abs(DX)
                        DY = Math.Abs(DY)
                        ' The shorter delta sets the size of the 45° leg on both axes, and the
                        ' remainder runs along the longer axis. For a start of (0,0) and an end of
                        ' (10,4), the XY corner (4,4) gives diagonal then horizontal, and the YX
                        ' corner (6,0) gives horizontal then diagonal.
                        If DX > DY Then
                            ' The signed end-minus-start terms keep the same formulas valid for
                            ' ends down and to the left: from (0,0), an end of (-10,-4) gives the
                            ' corners (-4,-4) and (-6,0).
                            pt2interXY = New Point2d(pt1Ini.X + (pt2Ini.Y - pt1Ini.Y), pt2Ini.Y)
                            pt2interYX = New Point2d(pt2Ini.X - (pt2Ini.Y - pt1Ini.Y), pt1Ini.Y)
                        Else
                            ' When the Y delta is at least the X delta, for example an end of
                            ' (3,8), the XY corner (0,5) gives vertical then diagonal and the YX
                            ' corner (3,3) gives diagonal then vertical. Equal deltas such as
                            ' (5,5) put the corners on the start and end points.
                            pt2interXY = New Point2d(pt1Ini.X, pt2Ini.Y - (pt2Ini.X - pt1Ini.X))
                            pt2interYX = New Point2d(pt2Ini.X, pt1Ini.Y + (pt2Ini.X - pt1Ini.X))
                        End If
                    End If
                    ' For ends of opposite sign, the added and subtracted terms swap so the
                    ' diagonal slopes the other way. From (0,0), an end of (10,-4) gives the
                    ' corners (4,-4) and (6,0), and an end of (3,-8) gives (0,-5) and (3,-3).
                    If DX < 0 And DY > 0 Or DX > 0 And DY < 0 Then
                        'cas opposé
                        DX = Math.Abs(DX)
                        DY = Math.Abs(DY)
                        If DX > DY Then
                            pt2interXY = New Point2d(pt1Ini.X - (pt2Ini.Y - pt1Ini.Y), pt2Ini.Y)
                            pt2interYX = New Point2d(pt2Ini.X + (pt2Ini.Y - pt1Ini.Y), pt1Ini.Y)
                        Else
                            pt2interXY = New Point2d(pt1Ini.X, pt2Ini.Y + (pt2Ini.X - pt1Ini.X))
                            pt2interYX = New Point2d(pt2Ini.X, pt1Ini.Y - (pt2Ini.X - pt1Ini.X))
                        End If
                    End If
                    Dim Pt2Inter As Point2d
                    'Picker du décalage
                    opt = New PromptPointOptions(vbCrLf & "Spécifiez le côté du décalage : ")
                    opt.AllowNone = True
                    res = ed.GetPoint(opt)
                    If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                    If res.Status = PromptStatus.OK Then
                        Dim ptOffSet As Point2d = New Point2d(res.Value.X, res.Value.Y)
                        'Choix du placement du Pt2Inter
                        Dim short1 As Double = ptOffSet.GetDistanceTo(pt2interXY)
                        Dim short2 As Double = ptOffSet.GetDistanceTo(pt2interYX)
                        ' Uses the same nearest-corner rule as the right-angle functions, with a
                        ' tie keeping pt2interXY.
                        If short1 < short2 Or short1 = short2 Then Pt2Inter = pt2interXY Else Pt2Inter = pt2interYX
                    Else
                        Return ObjectId.Null
                    End If
                    'Tracer de la polyligne
                    Dim Trans As Transaction = ActiveDb.TransactionManager.StartTransaction
                    Dim AcBTb As BlockTable = Trans.GetObject(ActiveDb.BlockTableId, OpenMode.ForWrite)
                    Dim AcBtTbR As BlockTableRecord = Trans.GetObject(AcBTb(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    Try
                        Dim PlIntDec As New Polyline
                        PlIntDec.AddVertexAt(0, pt1Ini, 0, 0, 0)
                        PlIntDec.AddVertexAt(1, Pt2Inter, 0, 0, 0)
                        ' When FullAxe is False, the end point is not added and the polyline runs
                        ' only from the start to the chosen corner.
                        If FullAxe Then PlIntDec.AddVertexAt(2, pt2Ini, 0, 0, 0)
                        AcBtTbR.AppendEntity(PlIntDec)
                        Trans.AddNewlyCreatedDBObject(PlIntDec, True)
                        Trans.Commit()
                        Return PlIntDec.ObjectId
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        Trans.Abort()
                        Return ObjectId.Null
                    Finally
                        Trans.Dispose()
                    End Try
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return ObjectId.Null
        End Try
    End Function
    ''' <summary>
    '''     Construit une polyline à 45° XY ou YX avec décalage du second point, axe ou pas
    ''' </summary>
    Public Shared Function Poly45OFF(FullAxe As Boolean) As ObjectId
        'Trace une Polyline à 45° avec décalage du 2nd point
        Dim ActiveDb As Database = HostApplicationServices.WorkingDatabase
        ' Combines the offset prompts of PolyIntOFF with the 45° corners of Poly45XY. Both
        ' functions read and write the same PlIntOffX and PlIntOffY values, so an offset entered
        ' in one becomes the default in the other.
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            'Picker utilisateur 1er Point
            Dim opt As New PromptPointOptions(vbCrLf & "Premier point : ")
            opt.AllowNone = True
            Dim res As PromptPointResult = ed.GetPoint(opt)
            If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
            If res.Status = PromptStatus.OK Then
                'Point de départ
                Dim pt1Ini As Point2d = New Point2d(res.Value.X, res.Value.Y)
                'Picker utilisateur : 2nd Point
                Dim optP2 As New PromptPointOptions(vbCrLf & "Second point : ")
                optP2.AllowNone = True
                res = ed.GetPoint(optP2)
                If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                If res.Status = PromptStatus.OK Then
                    'Picker utilisateur : Décalage X du second point
                    Dim DXD2 As Double = CDbl(CsRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "PlIntOffX", "0", False))
                    Dim optD2 As New PromptDoubleOptions(vbCrLf & "Décalage en X <" & DXD2.ToString & "> : ")
                    optD2.AllowNegative = True
                    optD2.AllowNone = True
                    optD2.AllowZero = True
                    Dim resD2 As PromptDoubleResult = ed.GetDouble(optD2)
                    If resD2.Status = PromptStatus.Cancel Then Return ObjectId.Null
                    Select Case resD2.Status
                        Case PromptStatus.OK
                            DXD2 = resD2.Value
                    End Select
                    'Picker utilisateur : Décalage Y du second point
                    Dim DYD2 As Double = CDbl(CsRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "PlIntOffY", "0", False))
                    Dim optC2 As New PromptDoubleOptions(vbCrLf & "Décalage en Y <" & DYD2.ToString & "> : ")
                    optC2.AllowNegative = True
                    optC2.AllowNone = True
                    optC2.AllowZero = True
                    resD2 = ed.GetDouble(optC2)
                    If resD2.Status = PromptStatus.Cancel Then Return ObjectId.Null
                    Select Case resD2.Status
                        Case PromptStatus.OK
                            DYD2 = resD2.Value
                    End Select
                    'Second point décalé par rapport au second point 
                    Dim pt2Ini As Point2d = New Point2d(res.Value.X + DXD2, res.Value.Y + DYD2)
                    ' Calcul des points intermédiaires
                    Dim DX As Double = pt2Ini.X - pt1Ini.X
                    ' The deltas are taken from the shifted end, so the offsets change both the
                    ' corner positions and which leg becomes diagonal.
                    Dim DY As Double = pt2Ini.Y - pt1Ini.Y
                    'Poly Intermédiaire
                    Dim pt2interXY As New Point2d
                    Dim pt2interYX As New Point2d
                    If DX >= 0 And DY >= 0 Or DX <= 0 And DY <= 0 Then
                        'cas Negatif ou positif
                        DX = Math.Abs(DX)
                        DY = Math.Abs(DY)
                        If DX > DY Then
                            pt2interXY = New Point2d(pt1Ini.X + (pt2Ini.Y - pt1Ini.Y), pt2Ini.Y)
                            pt2interYX = New Point2d(pt2Ini.X - (pt2Ini.Y - pt1Ini.Y), pt1Ini.Y)
                        Else
                            pt2interXY = New Point2d(pt1Ini.X, pt2Ini.Y - (pt2Ini.X - pt1Ini.X))
                            pt2interYX = New Point2d(pt2Ini.X, pt1Ini.Y + (pt2Ini.X - pt1Ini.X))
                        End If
                    End If
                    If DX < 0 And DY > 0 Or DX > 0 And DY < 0 Then
                        'cas opposé
                        DX = Math.Abs(DX)
                        DY = Math.Abs(DY)
                        If DX > DY Then
                            pt2interXY = New Point2d(pt1Ini.X - (pt2Ini.Y - pt1Ini.Y), pt2Ini.Y)
                            pt2interYX = New Point2d(pt2Ini.X + (pt2Ini.Y - pt1Ini.Y), pt1Ini.Y)
                        Else
                            pt2interXY = New Point2d(pt1Ini.X, pt2Ini.Y + (pt2Ini.X - pt1Ini.X))
                            pt2interYX = New Point2d(pt2Ini.X, pt1Ini.Y - (pt2Ini.X - pt1Ini.X))
                        End If
                    End If
                    Dim Pt2Inter As Point2d
                    'Picker du décalage
                    opt = New PromptPointOptions(vbCrLf & "Spécifiez le côté du décalage : ")
                    opt.AllowNone = True
                    res = ed.GetPoint(opt)
                    If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                    If res.Status = PromptStatus.OK Then
                        Dim ptOffSet As Point2d = New Point2d(res.Value.X, res.Value.Y)
                        'Choix du placement du Pt2Inter
                        Dim short1 As Double = ptOffSet.GetDistanceTo(pt2interXY)
                        Dim short2 As Double = ptOffSet.GetDistanceTo(pt2interYX)
                        If short1 < short2 Or short1 = short2 Then Pt2Inter = pt2interXY Else Pt2Inter = pt2interYX
                    Else
                        Return ObjectId.Null
                    End If
                    'Tracer de la polyligne
                    Dim Trans As Transaction = ActiveDb.TransactionManager.StartTransaction
                    Dim AcBTb As BlockTable = Trans.GetObject(ActiveDb.BlockTableId, OpenMode.ForWrite)
                    Dim AcBtTbR As BlockTableRecord = Trans.GetObject(AcBTb(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    Try
                        Dim PlIntDec As New Polyline
                        PlIntDec.AddVertexAt(0, pt1Ini, 0, 0, 0)
                        PlIntDec.AddVertexAt(1, Pt2Inter, 0, 0, 0)
                        If FullAxe Then PlIntDec.AddVertexAt(2, pt2Ini, 0, 0, 0)
                        AcBtTbR.AppendEntity(PlIntDec)
                        Trans.AddNewlyCreatedDBObject(PlIntDec, True)
                        ' The offsets are saved even when FullAxe is False and the shifted end
                        ' itself is not drawn.
                        CsRegistre.SetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "PlIntOffX", DXD2.ToString, False)
                        CsRegistre.SetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "PlIntOffY", DYD2.ToString, False)
                        Trans.Commit()
                        Return PlIntDec.ObjectId
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        Trans.Abort()
                        Return ObjectId.Null
                    Finally
                        Trans.Dispose()
                    End Try
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return ObjectId.Null
        End Try
    End Function
    ''' <summary>
    '''     Affecte le type de ligne SSAXE (fichier SELREVEL) à une entité LWPOLYLINE ou POLYLINE
    ''' </summary>
    Public Shared Sub SetPolyAxe(ByVal ObjId As ObjectId)
        ' These four checks return silently for an empty, invalid, erased or effectively erased
        ' id, so the ObjectId.Null that a cancelled drawing function returns can be passed here
        ' without effect.
        If ObjId.IsNull Then Exit Sub
        If Not ObjId.IsValid Then Exit Sub
        If ObjId.IsErased Then Exit Sub
        If ObjId.IsEffectivelyErased Then Exit Sub
        Dim Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
        Try
            ' The object is handled as a general Entity, so the linetype and scale steps only need
            ' Entity members. It is opened for write because both properties are changed.
            Dim Pl As Entity = Trans.GetObject(ObjId, OpenMode.ForWrite, False)
            'Utilisation du type de ligne SSAXE par défaut
            If CsLineType.ExistLineType("SSAXE") Then
                Pl.Linetype = "SSAXE"
            Else
                ' Chargement et affectation du type de ligne
                Dim lTypeId As ObjectId = CsLineType.LoadLineType("SSAXE", "SELREVEL")
                If Not lTypeId.IsNull And lTypeId.IsValid Then Pl.LinetypeId = lTypeId
            End If
            'Affectation de l'échelle
            Dim LtAxScale As Double = CDbl(CsRegistre.GetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "LtAxScale", "1", False))
            Dim optD As New PromptDoubleOptions(vbCrLf & "Echelle du Type de ligne Axe <" & LtAxScale.ToString & "> : ")
            Dim optI As New PromptDoubleOptions(vbCrLf & "Echelle du Type de ligne Axe <" & LtAxScale.ToString & "> : ")
            optI.AllowNegative = False
            optI.AllowNone = True
            optI.AllowZero = False
            optD = optI

            ' The prompt runs while the transaction still holds the entity open for write.
            Dim resD As PromptDoubleResult = Core.Application.DocumentManager.MdiActiveDocument.Editor.GetDouble(optD)
            Select Case resD.Status
                ' Cancel, Error or Enter keep the stored scale without writing it back, and that
                ' scale is still applied and committed below, so the linetype change is kept
                ' whatever the answer.
                Case PromptStatus.Cancel, PromptStatus.Error, PromptStatus.None
                Case PromptStatus.OK
                    LtAxScale = resD.Value
                    CsRegistre.SetRegSZ(RegRootKey.CurrentUser, "SSPOLYLINE", "LtAxScale", LtAxScale.ToString, False)
            End Select
            ' Commit persists the linetype and scale together; an AutoCAD error before this point
            ' aborts and leaves the entity unchanged.
            Pl.LinetypeScale = LtAxScale
            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Trans.Abort()
        Finally
            Trans.Dispose()
        End Try
    End Sub
    ''' <summary>
    '''     Construit une polyline décroissante XY
    ''' </summary>
    Public Shared Function Poly15() As ObjectId
        'Trace une Polyline à 45°, axe ou pas XY ou YX
        Dim ActiveDb As Database = HostApplicationServices.WorkingDatabase
        ' Uses the same prompts, 45° corner candidates and nearest-corner choice as Poly45XY, and
        ' always draws three vertices: start, chosen corner and end.
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            'Picker utilisateur 1er Point
            Dim opt As New PromptPointOptions(vbCrLf & "Premier point : ")
            opt.AllowNone = True
            Dim res As PromptPointResult = ed.GetPoint(opt)
            If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
            If res.Status = PromptStatus.OK Then
                'Point de départ
                Dim pt1Ini As Point2d = New Point2d(res.Value.X, res.Value.Y)
                'Picker utilisateur 2nd Point
                Dim optP2 As New PromptPointOptions(vbCrLf & "Second point : ")
                optP2.AllowNone = True
                res = ed.GetPoint(optP2)
                If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                If res.Status = PromptStatus.OK Then
                    Dim pt2Ini As Point2d = New Point2d(res.Value.X, res.Value.Y)
                    Dim DX As Double = pt2Ini.X - pt1Ini.X
                    Dim DY As Double = pt2Ini.Y - pt1Ini.Y
                    'Poly Intermédiaire
                    Dim pt2interXY As New Point2d
                    Dim pt2interYX As New Point2d
                    ' Exactly one of the two corner blocks runs, for the same reason as in
                    ' Poly45XY, because the first block leaves DX and DY non-negative.
                    If DX >= 0 And DY >= 0 Or DX <= 0 And DY <= 0 Then
                        'cas Negatif ou positif
                        DX = Math.Abs(DX)
                        DY = Math.Abs(DY)
                        If DX > DY Then
                            pt2interXY = New Point2d(pt1Ini.X + (pt2Ini.Y - pt1Ini.Y), pt2Ini.Y)
                            pt2interYX = New Point2d(pt2Ini.X - (pt2Ini.Y - pt1Ini.Y), pt1Ini.Y)
                        Else
                            pt2interXY = New Point2d(pt1Ini.X, pt2Ini.Y - (pt2Ini.X - pt1Ini.X))
                            pt2interYX = New Point2d(pt2Ini.X, pt1Ini.Y + (pt2Ini.X - pt1Ini.X))
                        End If
                    End If
                    If DX < 0 And DY > 0 Or DX > 0 And DY < 0 Then
                        'cas opposé
                        DX = Math.Abs(DX)
                        DY = Math.Abs(DY)
                        If DX > DY Then
                            pt2interXY = New Point2d(pt1Ini.X - (pt2Ini.Y - pt1Ini.Y), pt2Ini.Y)
                            pt2interYX = New Point2d(pt2Ini.X + (pt2Ini.Y - pt1Ini.Y), pt1Ini.Y)
                        Else
                            pt2interXY = New Point2d(pt1Ini.X, pt2Ini.Y + (pt2Ini.X - pt1Ini.X))
                            pt2interYX = New Point2d(pt2Ini.X, pt1Ini.Y - (pt2Ini.X - pt1Ini.X))
                        End If
                    End If
                    Dim Pt2Inter As Point2d
                    'Picker du décalage
                    opt = New PromptPointOptions(vbCrLf & "Spécifiez le côté du décalage : ")
                    opt.AllowNone = True
                    res = ed.GetPoint(opt)
                    If res.Status = PromptStatus.Cancel Then Return ObjectId.Null
                    If res.Status = PromptStatus.OK Then
                        Dim ptOffSet As Point2d = New Point2d(res.Value.X, res.Value.Y)
                        'Choix du placement du Pt2Inter
                        Dim short1 As Double = ptOffSet.GetDistanceTo(pt2interXY)
                        Dim short2 As Double = ptOffSet.GetDistanceTo(pt2interYX)
                        If short1 < short2 Or short1 = short2 Then Pt2Inter = pt2interXY Else Pt2Inter = pt2interYX
                    Else
                        Return ObjectId.Null
                    End If
                    'Ecart alti - Courbe de dépression arrière
                    Dim DY1 As Double = Pt2Inter.X - pt1Ini.X
                    DY1 = DY1 * Math.Sin(1.5)
                    'Ecart alti - Courbe de dépression avant
                    Dim pt3Ini As New Point2d(Pt2Inter.X, Pt2Inter.Y - DY1)
                    'Tracer de la polyligne
                    Dim Trans As Transaction = ActiveDb.TransactionManager.StartTransaction
                    Dim AcBTb As BlockTable = Trans.GetObject(ActiveDb.BlockTableId, OpenMode.ForWrite)
                    Dim AcBtTbR As BlockTableRecord = Trans.GetObject(AcBTb(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                    Try
                        Dim PlDepr As New Polyline
                        ' Like the other drawing functions, the polyline is appended and committed
                        ' in one transaction, and its id is returned after Commit.
                        PlDepr.AddVertexAt(0, pt1Ini, 0, 0, 0)
                        PlDepr.AddVertexAt(1, Pt2Inter, 0, 0, 0)
                        PlDepr.AddVertexAt(2, pt2Ini, 0, 0, 0)
                        AcBtTbR.AppendEntity(PlDepr)
                        Trans.AddNewlyCreatedDBObject(PlDepr, True)
                        Trans.Commit()
                        Return PlDepr.ObjectId
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        Trans.Abort()
                        Return ObjectId.Null
                    Finally
                        Trans.Dispose()
                    End Try
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return ObjectId.Null
        End Try
    End Function
    ''' <summary>
    '''     Transforme une ligne en polyline
    ''' </summary>
    Public Shared Function LineToPolyline(ByVal ObjId As ObjectId, ByVal NoLineMessage As Boolean) As ObjectId
        ' Replaces a Line with a two-vertex polyline in model space within a single transaction.
        ' It returns the new id, or ObjectId.Null when the object is not a Line or an AutoCAD
        ' error occurs.
        Dim ActiveDb As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = ActiveDb.TransactionManager.StartTransaction
        Try
            ' The object is opened for write up front because the Line is erased in this same
            ' transaction. openErased False means erased objects are not opened.
            Dim Ent As Entity = Trans.GetObject(ObjId, OpenMode.ForWrite, False)
            If TypeOf Ent Is Line Then
                Dim AcBTb As BlockTable = Trans.GetObject(ActiveDb.BlockTableId, OpenMode.ForWrite)
                Dim AcBtTbR As BlockTableRecord = Trans.GetObject(AcBTb(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                'crée une polyline
                Dim Line1 As Line = Ent
                Dim pline As Polyline = New Polyline
                ' Only X and Y of the line's end points become vertices.
                Dim vert1 As Point2d = New Point2d(Line1.StartPoint.X, Line1.StartPoint.Y)
                Dim vert2 As Point2d = New Point2d(Line1.EndPoint.X, Line1.EndPoint.Y)
                pline.AddVertexAt(0, vert1, 0, 0, 0)
                pline.AddVertexAt(1, vert2, 0, 0, 0)
                'Copier les propriétés d'origine
                pline.Layer = Line1.Layer
                pline.Linetype = Line1.Linetype
                pline.Color = Line1.Color
                pline.Thickness = Line1.Thickness
                ' The erase and the append share the transaction, so an Abort undoes both and the
                ' original Line remains.
                Line1.Erase()
                AcBtTbR.AppendEntity(pline)
                Trans.AddNewlyCreatedDBObject(pline, True)
                Trans.Commit()
                Return pline.ObjectId
            Else
                ' When NoLineMessage is True, a non-line returns ObjectId.Null silently; otherwise
                ' a modal message box appears first. Nothing was changed, so the uncommitted
                ' transaction is simply disposed.
                If Not NoLineMessage Then
                    MessageBox.Show("Cette Objet n'est pas une ligne !.", "Sélectionnez une ligne", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                Return ObjectId.Null
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Trans.Abort()
            Return ObjectId.Null
        Finally
            Trans.Dispose()
        End Try
    End Function
    ''' <summary>
    '''     Retourne la longueur d'une Polyline
    ''' </summary>
    Public Shared Function GetLwLength(ByVal Lw As Polyline) As Double
        ' Sums the segment lengths. The result stays 0 if an AutoCAD exception is raised, because
        ' Lngth is copied to the return value only after the loop finishes.
        GetLwLength = 0
        Dim NVx As Integer = Lw.NumberOfVertices
        Dim Lngth As Double = 0
        Try
            If Lw.IsOnlyLines Then
                'cas simple
                ' calcul de base : longueurs linéaires
                For L As Integer = 0 To If(Lw.Closed, NVx - 1, NVx - 2)
                    Dim Seg As LineSegment2d = Lw.GetLineSegment2dAt(L)
                    Lngth = Lngth + Seg.Length
                Next
            Else
                'cas complet
                For Sg As Integer = 0 To If(Lw.Closed, NVx - 1, NVx - 2)
                    ' Segment types other than Line and Arc, such as zero-length point segments,
                    ' add nothing to the total.
                    Select Case Lw.GetSegmentType(Sg)
                        Case SegmentType.Line
                            Dim Seg As LineSegment2d = Lw.GetLineSegment2dAt(Sg)
                            Lngth = Lngth + Seg.Length
                        Case SegmentType.Arc
                            Dim PlArc As CircularArc2d = Lw.GetArcSegment2dAt(Sg)
                            Dim SgBulg As Double = Lw.GetBulgeAt(Sg)
                            Dim ArcRadius As Double = PlArc.Radius
                            ' The included angle comes from the bulge as 4·atan(bulge). A bulge of
                            ' 1 gives π, a half circle, so a radius of 2 adds about 6.28. Abs
                            ' makes clockwise arcs, which have a negative bulge, count positively.
                            Dim SgAngle As Double = 4 * Math.Atan(SgBulg)
                            ' Longueur de l'arc : rayon x angle
                            Lngth = Lngth + Math.Abs(SgAngle * ArcRadius)
                    End Select
                Next
            End If
            GetLwLength = Lngth
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
    End Function
    ''' <summary>
    '''     Retourne la longueur d'une Polyline
    ''' </summary>
    Public Shared Function GetLwLength(ByVal ObjId As ObjectId) As Double
        ' Opens the object read-only in its own transaction and delegates to the Polyline
        ' overload. Using disposes the transaction on every path, and an AutoCAD exception leaves
        ' the result at 0.
        GetLwLength = 0
        Dim Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
        Try
            Using Trans
                Dim Lw As Polyline = Trans.GetObject(ObjId, OpenMode.ForRead, False)
                ' The call resolves to the Polyline overload because Lw is typed Polyline. On the
                ' left, GetLwLength is the function's own return variable.
                GetLwLength = GetLwLength(Lw)
                Trans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
    End Function
End Class
