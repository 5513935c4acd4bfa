' Builds splines from points the user picks, measures their length, and drags a new spline
' interactively. CreateSpline gathers the fit points in one of two modes and adds a spline to the
' current space in a single transaction. SetSplineJig works with CsSplineJig: the jig always keeps
' one last fit point that follows the cursor, each click adds a new trailing point, and Enter
' removes the trailing point before the spline is added to model space. The two GetSplineLength
' overloads share one measurement, and the ObjectId overload opens the spline in its own
' transaction.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports MelviBex

Public Class CsSpline
    ''' <summary>
    ''' Registry section under CurrentUser where the last number of divisions is kept.
    ''' </summary>
    Public Const REG_SECTION_TBSOUPLE As String = "TBSOUPLE"
    ''' <summary>
    ''' Adds a fit-point spline to the current space, or adds nothing if the user cancels or picks
    ''' fewer than two points.
    ''' </summary>
    Public Shared Sub CreateSpline()
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim aedDoc As Autodesk.AutoCAD.ApplicationServices.Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim aedEditor As Editor = aedDoc.Editor

        Using aedTrans As Transaction = db.TransactionManager.StartTransaction()
            ' The current space is opened for write when the transaction starts, before any point
            ' is picked, so the new spline can be appended at the end.
            Dim aedCurSpaceR As BlockTableRecord = aedTrans.GetObject(db.CurrentSpaceId, OpenMode.ForWrite)
            Dim Points3d As New Point3dCollection
            Dim Cmd_Cancel As Boolean = False
            Dim Subdivide As Boolean = False

            Try
                'CREE UNE CURVE A PARTIR DE PLUSIEUR POINT
                Dim pp_Options As New PromptPointOptions(vbCrLf + "Spécifiez le point de départ")
                pp_Options.AllowNone = False
                Dim Ptr As PromptPointResult = aedEditor.GetPoint(pp_Options)
                Select Case Ptr.Status
                    Case PromptStatus.OK
                        Points3d.Add(Ptr.Value)
                    Case Else
                        Cmd_Cancel = True
                End Select
                If Cmd_Cancel = False Then
                    Do
                        ' The status of this second prompt picks the branch below: Enter (None)
                        ' switches to subdivide mode, and a picked point goes on to free point
                        ' collection.
                        pp_Options = New PromptPointOptions(vbCrLf + "Spécifiez le point suivant / ou <return> pour subdivisé la Spline")
                        pp_Options.AllowNone = True
                        Ptr = aedEditor.GetPoint(pp_Options)
                        Select Case Ptr.Status
                            Case PromptStatus.OK
                                Points3d.Add(Ptr.Value)
                            Case PromptStatus.Cancel
                                Cmd_Cancel = True
                            Case PromptStatus.None
                                Subdivide = True
                        End Select
                    Loop Until Not Ptr.Status = PromptStatus.OK Or Not Ptr.Status = PromptStatus.None
                    If Cmd_Cancel = False Then
                        ' Subdivide mode: the collection holds only the start point, and the user
                        ' picks an end point and a number of divisions to place evenly between
                        ' them.
                        If Subdivide Then
                            pp_Options = New PromptPointOptions(vbCrLf + "Spécifiez le point final")
                            pp_Options.AllowNone = True
                            Ptr = aedEditor.GetPoint(pp_Options)
                            Select Case Ptr.Status
                                Case PromptStatus.OK
                                    Dim P0 As Point3d = Points3d(0)
                                    Dim P1 As Point3d = Ptr.Value
                                    'insertion de sous points
                                    Dim PioOptions As New PromptIntegerOptions(vbCrLf + "Spécifiez le Nombre de divisions de la Spline")
                                    PioOptions.AllowZero = False
                                    PioOptions.AllowNegative = False
                                    PioOptions.AllowNone = True
                                    PioOptions.DefaultValue = CsRegistre.GetRegDWORD(RegRootKey.CurrentUser, REG_SECTION_TBSOUPLE, "NbDivide", 4, False)
                                    PioOptions.LowerLimit = 1
                                    PioOptions.UseDefaultValue = True
                                    Dim RES As PromptIntegerResult = aedEditor.GetInteger(PioOptions)
                                    Select Case RES.Status
                                        Case PromptStatus.OK
                                            CsRegistre.SetRegDWORD(RegRootKey.CurrentUser, REG_SECTION_TBSOUPLE, "NbDivide", RES.Value, False)
                                            Dim NbDivide As Integer = RES.Value
                                            ' With P0 at (0,0), P1 at (10,0) and 4 divisions,
                                            ' Distance is 10/5 = 2, giving points at x = 2, 4, 6,
                                            ' 8 and then P1, so six fit points in all.
                                            Dim Distance As Double = P0.DistanceTo(P1) / (NbDivide + 1)
                                            Dim Angle As Double = CsGeometrie.GetAngle(P0, P1, AglResult.Radian)
                                            ' When start and end coincide, Distance is 0, and the
                                            ' command is treated as cancelled, so no spline is
                                            ' created.
                                            If Distance > 0 Then
                                                For ii As Integer = 0 To NbDivide - 1
                                                    ' Each new point steps Distance from the previous
                                                    ' one, which works because index ii is always the
                                                    ' last point added when only the start point was in
                                                    ' the collection.
                                                    Points3d.Add(CsGeometrie.PolarPoint(Points3d.Item(ii), Distance, Angle))
                                                Next
                                                Points3d.Add(P1)
                                            Else
                                                Cmd_Cancel = True
                                            End If
                                        Case Else
                                            Cmd_Cancel = True
                                    End Select
                                Case Else
                                    Cmd_Cancel = True
                            End Select
                        Else
                            ' Free mode: points are added until Enter ends the input, and Esc
                            ' cancels the whole command.
                            Do
                                pp_Options = New PromptPointOptions(vbCrLf + "Spécifiez le point suivant")
                                pp_Options.AllowNone = True
                                Ptr = aedEditor.GetPoint(pp_Options)
                                Select Case Ptr.Status
                                    Case PromptStatus.OK
                                        Points3d.Add(Ptr.Value)
                                    Case PromptStatus.Cancel
                                        Cmd_Cancel = True
                                    Case PromptStatus.None
                                        Exit Do
                                End Select
                            Loop While Ptr.Status = PromptStatus.OK
                        End If
                    End If
                    If Cmd_Cancel = False Then
                        If Points3d.Count > 1 Then
                            ' Order 4 makes the curve cubic, and a fit tolerance of 0 makes it
                            ' pass through every collected point.
                            Dim curSpline As New Spline(Points3d, 4, 0.0)
                            curSpline.SetDatabaseDefaults()
                            aedCurSpaceR.AppendEntity(curSpline)
                            aedTrans.AddNewlyCreatedDBObject(curSpline, True)
                        End If
                    End If
                End If
                ' The commit also runs when the command was cancelled; in that case nothing was
                ' appended. An AutoCAD exception skips the commit, and the transaction is
                ' discarded when the Using block ends.
                aedTrans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                aedEditor.WriteMessage(vbCrLf + "*CreateSpline Error*")
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Get the length of a spline in units
    ''' </summary>
    ''' <param name="Spline">Le Spline</param>
    ''' <returns>return the spline's length</returns>
    ''' <remarks></remarks>
    Public Shared Function GetSplineLength(Spline As Spline) As Double
        ' The length is the distance at EndParam minus the distance at StartParam; if an AutoCAD
        ' exception is thrown, the function ends without a Return and gives the Double default of
        ' 0.
        Try
            Dim StartParam As Double = Spline.StartParam
            Dim EndParam As Double = Spline.EndParam
            Return Spline.GetDistanceAtParameter(EndParam) - Spline.GetDistanceAtParameter(StartParam)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception

        End Try
    End Function
    ''' <summary>
    ''' Get the length of a spline in units
    ''' </summary>
    ''' <param name="ObjId">Objid du Spline</param>
    ''' <returns>return the spline's length</returns>
    ''' <remarks></remarks>
    Public Shared Function GetSplineLength(ObjId As ObjectId) As Double
        Dim SplineLength As Double = 0
        Try
            ' The object is opened for read and passed to the Spline overload; 0 is returned if an
            ' AutoCAD exception is thrown.
            Using aTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
                SplineLength = GetSplineLength(aTrans.GetObject(ObjId, OpenMode.ForRead))
                aTrans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
        Return SplineLength
    End Function
    ''' <summary>
    ''' Lets the user drag out a spline point by point. It returns the spline after adding it to
    ''' model space when input ends with Enter, and returns Nothing if the first point is not given
    ''' or the drag is cancelled.
    ''' </summary>
    Public Shared Function SetSplineJig() As Spline
        Dim aedDoc As Autodesk.AutoCAD.ApplicationServices.Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim aedEditor As Editor = aedDoc.Editor
        Dim NewSpline As Spline = Nothing
        'Prise premier point
        Dim Points3d As New Point3dCollection
        Dim pp_Options As New PromptPointOptions("Spécifiez le premier Point")
        Dim pt_Res As PromptPointResult = aedEditor.GetPoint(pp_Options)
        If pt_Res.Status = PromptStatus.OK Then
            Dim FRstP As Point3d = pt_Res.Value
            Points3d.Add(pt_Res.Value)
            ' A spline needs at least two fit points, so a placeholder one unit along X is added;
            ' the jig then moves it to follow the cursor.
            Points3d.Add(New Point3d(FRstP.X + 1, FRstP.Y, FRstP.Z))
            'Créer le Jig
            Dim Jig As CsSplineJig = New CsSplineJig(Points3d)
            Dim KeepLooping As Boolean = True
            Dim ExtendLine As Boolean = False
            Do
                ' Each accepted click fixes the dragged point and appends a new trailing point to
                ' drag; Enter removes the trailing point that was still being dragged and ends the
                ' loop; any other status ends it as cancelled.
                Dim Res As PromptResult = aedEditor.Drag(Jig)
                KeepLooping = (Res.Status = PromptStatus.OK)
                If KeepLooping Then
                    Jig.InsertFitPoint()
                End If
                ExtendLine = (Res.Status = PromptStatus.None)
                If ExtendLine Then Jig.RemoveFitPoint()

            Loop While KeepLooping AndAlso Not ExtendLine
            ' Only an Enter finish keeps the spline, and it always goes to model space, not the
            ' current space.
            If ExtendLine Then 'la touche enter a été utilisée
                Dim db As Database = HostApplicationServices.WorkingDatabase
                Using acTrans As Transaction = db.TransactionManager.StartTransaction
                    NewSpline = Jig.GetEntity()
                    Dim TabLe As BlockTable = TryCast(acTrans.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)
                    Dim ModelSpace As BlockTableRecord = TryCast(acTrans.GetObject(TabLe(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)
                    ModelSpace.AppendEntity(Jig.GetEntity())
                    acTrans.AddNewlyCreatedDBObject(NewSpline, True)
                    acTrans.Commit()
                End Using
            Else
                ' The spline was never added to the database, so it is disposed here.
                Jig.GetEntity().Dispose()
            End If
        End If
        Return NewSpline
    End Function

End Class
''' <summary>
''' Drag jig for a fit-point spline whose last fit point follows the cursor.
''' </summary>
Public Class CsSplineJig
    Inherits EntityJig
    ''' <summary>
    ''' Last cursor point accepted by Sampler, written into the spline by Update and used as the
    ''' base for the next trailing point.
    ''' </summary>
    Dim m_TempPoint As Point3d
    Public Sub New(Pts As Point3dCollection)
        MyBase.New(New Spline(Pts, 4, 0))
        TryCast(Entity, Spline).SetDatabaseDefaults()
    End Sub
    Public ReadOnly Property LastPoint As Point3d
        Get
            Return m_TempPoint
        End Get
    End Property
    ''' <summary>
    ''' Reads the cursor point with Enter allowed, so the caller sees a None status when the user
    ''' finishes.
    ''' </summary>
    Protected Overrides Function Sampler(prompts As JigPrompts) As SamplerStatus
        Dim jppo As New JigPromptPointOptions
        jppo.UserInputControls = (UserInputControls.Accept3dCoordinates Or UserInputControls.NoNegativeResponseAccepted Or UserInputControls.NullResponseAccepted)
        jppo.Message = vbLf & "Point Suivant : "
        Dim res As PromptPointResult = prompts.AcquirePoint(jppo)
        'Vérif si le point acquis = dernier point
        If m_TempPoint = res.Value Then
            Return SamplerStatus.NoChange

        ElseIf res.Status = PromptStatus.OK Then
            m_TempPoint = res.Value
            Return SamplerStatus.OK
        Else
            Return SamplerStatus.Cancel
        End If
    End Function
    ''' <summary>
    ''' Moves the last fit point to the cursor unless that point is already one of the fit points,
    ''' so this step never places two fit points at the same location; AutoCAD exceptions are
    ''' ignored and True is always returned so the jig redraws.
    ''' </summary>
    Protected Overrides Function Update() As Boolean
        Dim Spline As Spline = TryCast(Entity, Spline)
        Try
            If Not Spline.FitData.GetFitPoints.Contains(m_TempPoint) Then
                Spline.SetFitPointAt(Spline.NumFitPoints - 1, m_TempPoint)
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
        Return True
    End Function
    Public Function GetEntity() As Entity
        Return Entity
    End Function
    ''' <summary>
    ''' Appends a new trailing fit point one unit along X from the point just placed, so it does not
    ''' sit on top of it; the next Update moves it to the cursor.
    ''' </summary>
    Public Sub InsertFitPoint()
        Dim FitPoint As New Point3d(m_TempPoint.X + 1, m_TempPoint.Y, m_TempPoint.Z)
        Dim Spline As Spline = TryCast(Entity, Spline)
        Spline.InsertFitPointAt(Spline.NumFitPoints, FitPoint)
    End Sub
    ''' <summary>
    ''' Removes the trailing fit point, which is the one still following the cursor.
    ''' </summary>
    Public Sub RemoveFitPoint()
        Dim Spline As Spline = TryCast(Entity, Spline)
        Spline.RemoveFitPointAt(Spline.NumFitPoints - 1)
    End Sub
End Class
