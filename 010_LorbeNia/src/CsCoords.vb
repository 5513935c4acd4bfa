' Creates and activates a two-point user coordinate system and converts points and angles between
' the current UCS and world coordinates. NewUCS prompts for two points, stores an X axis derived
' from them in a named UCS record and sets that record on the active viewport, while RestoreWCS
' resets the editor UCS to world. WcsToUcs and AngleOcsToWcs read the editor's current UCS matrix.
' UcsToWcs instead builds its matrix through GetUcsMatrix from the working database's UCS
' variables, where IsPaperSpace picks the model or paper space set.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput

Public Class CsCoords

#Region "Coords"

    Public Shared Sub NewUCS()

        ' Get the current document and database
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = acDoc.Database
        Dim acVect As Matrix3d = acDoc.Editor.CurrentUserCoordinateSystem
        Dim acCoordSys3d As CoordinateSystem3d = acVect.CoordinateSystem3d
        Dim PtOk As Boolean

        ' PtOk starts True and becomes False only when both points are picked and differ, so
        ' cancelling or pressing Enter at either prompt skips the UCS change.
        PtOk = True

        Dim PromptPtOpt As PromptPointOptions
        PromptPtOpt = New PromptPointOptions(vbCrLf & "Premier point :")
        PromptPtOpt.AllowNone = True
        Dim PtOne As Point3d
        Dim PtTwo As Point3d
        Dim PtRes As PromptPointResult

        PtRes = acDoc.Editor.GetPoint(PromptPtOpt)
        If PtRes.Status = PromptStatus.OK Then

            PtOne = PtRes.Value
            PromptPtOpt = New PromptPointOptions(vbCrLf & "Second point :")
            PromptPtOpt.AllowNone = True

            PtRes = acDoc.Editor.GetPoint(PromptPtOpt)
            If PtRes.Status = PromptStatus.OK Then
                PtTwo = PtRes.Value
                ' PtOk now records whether the two points coincide, and only differing points let
                ' the transaction block run.
                PtOk = PtOne.Equals(PtTwo)
                If PtOne.Equals(PtTwo) Then
                    acDoc.Editor.WriteMessage("*Erreur* : Points identiquent !.")
                End If

            End If

        End If

        If Not PtOk Then


            ' Start a transaction
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction

                Dim acUcsTbl As UcsTable

                ' Open the UCS table for read
                acUcsTbl = acTrans.GetObject(acCurDb.UcsTableId, OpenMode.ForRead)

                ' List the names of the existing UCS records
                Dim UCSeId As Autodesk.AutoCAD.DatabaseServices.ObjectId
                ' Writes each existing UCS name to the command line, with no separator between
                ' names.
                For Each UCSeId In acUcsTbl
                    Dim acUcsTblRecTest As UcsTableRecord
                    acUcsTblRecTest = acTrans.GetObject(UCSeId, OpenMode.ForWrite)
                    acDoc.Editor.WriteMessage("Usc Name : " & acUcsTblRecTest.Name)
                Next

                Dim acUcsTblRec As UcsTableRecord
                ' The record named SSNEW_UCS is created on the first run and reused afterwards, so
                ' repeated runs overwrite its axes instead of adding records.
                If Not acUcsTbl.Has("SSNEW_UCS") Then
                    Dim SSUcsTblRec As New UcsTableRecord
                    SSUcsTblRec.Name = "SSNEW_UCS"
                    ' Get the new table record


                    acUcsTblRec = SSUcsTblRec
                    ' The table was opened for read, so it must be upgraded to write before Add;
                    ' AddNewlyCreatedDBObject then hands the new record to the transaction.
                    acUcsTbl.UpgradeOpen()

                    acUcsTbl.Add(acUcsTblRec)


                    acTrans.AddNewlyCreatedDBObject(acUcsTblRec, True)
                Else
                    acUcsTblRec = acTrans.GetObject(acUcsTbl.Item("SSNEW_UCS"), OpenMode.ForWrite)
                End If

                Dim V1 As Vector3d
                Dim V2 As Vector3d

                ' Calculate the Vector

                V1 = (PtTwo - PtOne).TransformBy(acVect)
                V1 = V1.GetNormal
                ' The Y axis is whichever perpendicular GetPerpendicularVector returns, not a
                ' direction the user picks.
                V2 = V1.GetPerpendicularVector

                ' Place origin and axes

                acUcsTblRec.Origin = New Point3d(0, 0, 0)
                acUcsTblRec.XAxis = V1
                acUcsTblRec.YAxis = V2

                Dim VportId As ObjectId
                Dim acViewportTableRecord As ViewportTableRecord
                VportId = acDoc.Editor.ActiveViewportId
                acViewportTableRecord = acTrans.GetObject(VportId, OpenMode.ForWrite)

                ' Turns the UCS icon on and places it at the UCS origin.
                acViewportTableRecord.IconAtOrigin = True
                acViewportTableRecord.IconEnabled = True

                'set a UCS
                acViewportTableRecord.SetUcs(acUcsTblRec.ObjectId)

                ' Refresh the tiled viewports
                acDoc.Editor.UpdateTiledViewportsFromDatabase()

                ' get the UCS from viewport table record
                Dim usctblrec As UcsTableRecord
                usctblrec = acTrans.GetObject(acViewportTableRecord.UcsName, OpenMode.ForRead)

                ' Committing is cheaper than aborting
                acTrans.Commit()

            End Using

        End If
    End Sub

    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub RestoreWCS()
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim mtx As Matrix3d

        ' The identity matrix makes the UCS coincide with world, undoing NewUCS for the editor.
        mtx = Matrix3d.Identity
        acDoc.Editor.CurrentUserCoordinateSystem = mtx

    End Sub
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////

    Public Shared Function AngleOcsToWcs() As Double
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim Vect As Matrix3d = acDoc.Editor.CurrentUserCoordinateSystem
        Dim acucs As CoordinateSystem3d = Vect.CoordinateSystem3d
        ' Projects onto the plane through the origin normal to the UCS Z axis, so the result is
        ' the UCS X axis measured from world X about Z; a UCS rotated 90 degrees about world Z
        ' returns π/2.
        Dim m As Matrix3d = Matrix3d.WorldToPlane(New Plane(Point3d.Origin, acucs.Zaxis))

        AngleOcsToWcs = Vector3d.XAxis.GetAngleTo(acucs.Xaxis.TransformBy(m), Vector3d.ZAxis)
    End Function
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function WcsToUcs(ByRef UcsPoint As Point3d) As Point3d
        ' Applies the inverse of the editor's current UCS matrix, which maps UCS coordinates to
        ' world. UcsPoint is not modified despite being ByRef.
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim ucsMtx As Matrix3d
        ucsMtx = acDoc.Editor.CurrentUserCoordinateSystem
        Return UcsPoint.TransformBy(ucsMtx.Inverse())
    End Function
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function UcsToWcs(ByVal pt As Point3d) As Point3d
        ' Takes its matrix from the database UCS variables via GetUcsMatrix, not from the editor
        ' matrix that WcsToUcs uses.
        Return pt.TransformBy(GetUcsMatrix(HostApplicationServices.WorkingDatabase))
    End Function
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function IsPaperSpace(ByVal db As Database) As Boolean
        ' TileMode True means the Model tab is current. On a layout, only the paper space viewport
        ' itself counts as paper space, not a floating viewport entered from it.
        If db.TileMode = True Then Return False
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = acDoc.Editor
        If db.PaperSpaceVportId = ed.CurrentViewportObjectId Then Return True
        Return False
    End Function
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function GetUcsMatrix(ByVal db As Database) As Matrix3d
        Dim origin As Point3d
        Dim xAxis As Vector3d
        Dim yAxis As Vector3d

        If IsPaperSpace(db) Then
            origin = db.Pucsorg
            xAxis = db.Pucsxdir
            yAxis = db.Pucsydir
        Else
            origin = db.Ucsorg
            xAxis = db.Ucsxdir
            yAxis = db.Ucsydir
        End If

        ' Z is derived as X × Y so the frame is right-handed.
        Dim zAxis As Vector3d = xAxis.CrossProduct(yAxis)

        ' Maps the world axes onto the UCS frame, turning UCS coordinates into world; an origin of
        ' (10,0,0) with world-aligned axes sends (1,2,0) to (11,2,0).
        Return Matrix3d.AlignCoordinateSystem(Point3d.Origin, Vector3d.XAxis, Vector3d.YAxis, Vector3d.ZAxis, origin, xAxis, yAxis, zAxis)
    End Function
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
#End Region

End Class
