' Moves drawing entities onto the Z=0 plane of the world coordinate system, through AutoCAD
' commands. SSCTRLZPOS first restores the world UCS. CtrlZEntities then collects every object in
' model space, and CtrlZRefBlock collects the contents of every named block definition. Both pass
' their ids to SetEntities, which opens each entity for write and flattens it according to its
' class, inside a transaction nested in the caller's. SetEntities returns how many changes it
' counted, and the command regenerates only when the two counts add up to more than zero. Flatten
' does the shared vertical move, TranformPolyline rebuilds a 3D polyline as a lightweight one, and
' SSZPOSMLEADER applies Flatten to a picked set of texts and multileaders.
Option Compare Text

Imports System.Runtime.InteropServices

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports LorbeNia

''' <summary>
''' Has no fields and keeps no state between calls: every method fetches the active document, editor
''' or working database again, so each command acts on whichever drawing is current when it runs.
''' </summary>
Public Class CsCtrlPosition

    ''' <summary>
    ''' Flattens model space first and block definitions second, each in its own outer transaction,
    ''' and adds the two counts to decide on a regen; a licence status of 2 ends the command before
    ''' anything is read or changed.
    ''' </summary>
    <CommandMethod("SSCTRLZPOS")>
    Public Sub CmdCtrlZpos()

        ' Ramène en Z=0 les entités de l'espace objet et des définitions de blocs

        If CsAcAppTools.AcLicenceManager.LicenceStatus = 2 Then Return
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        ed.WriteMessage(vbCrLf + "Restaure le SCU Général...")
        ' CsCoords.RestoreWCS runs before any entity is touched, so the command leaves the user in
        ' the world coordinate system whose Z=0 plane the entities are moved to.
        CsCoords.RestoreWCS()

        ed.WriteMessage(vbCrLf + "Traitement des éléments...")
        ' UpdateScreen makes the progress message show before the possibly long pass over every
        ' entity starts.
        ed.UpdateScreen()

        Dim NumEntities, NumBloc As Integer
        NumEntities = CtrlZEntities()
        NumBloc = CtrlZRefBlock()
        ' Example: 4 changes counted in model space and 0 in block definitions give 4, so the
        ' display is regenerated; with 0 and 0 the regen is skipped.
        If NumEntities + NumBloc > 0 Then
            ed.Regen()
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick texts, mtexts and multileaders and lowers each one by the Z of its
    ''' reference point, all in one transaction committed at the end; unlike SetEntities it counts
    ''' nothing and prints only multileader errors.
    ''' </summary>
    <CommandMethod("SSZPOSMLEADER", CommandFlags.Modal)>
    Public Sub Test()

        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim db As Database = acDoc.Database
        Dim ed As Editor = acDoc.Editor

        Dim acSSPrompt As PromptSelectionResult
        Dim acTypValue(0) As TypedValue

        ' DxfCode.Start accepts a comma-separated list of DXF type names, so this single filter
        ' value lets all three kinds through the selection.
        acTypValue(0) = New TypedValue(DxfCode.Start, "TEXT,MTEXT,MULTILEADER")
        Dim acSelFtr As SelectionFilter = New SelectionFilter(acTypValue)

        acSSPrompt = ed.GetSelection(acSelFtr)
        If acSSPrompt.Status = PromptStatus.OK Then

            Using acTrans As Transaction = db.TransactionManager.StartTransaction()

                Dim acAllObjId() As ObjectId = acSSPrompt.Value.GetObjectIds()

                For Each acObjId As ObjectId In acAllObjId
                    Dim acEnt As Entity = acTrans.GetObject(acObjId, OpenMode.ForWrite, False)
                    ' ObjectClass.Name gives the runtime class name read from the id, such as
                    ' AcDbText, and that name chooses the cast in the cases below.
                    Dim enName = acObjId.ObjectClass.Name

                    Select Case enName
                        Case Is = "AcDbText"
                            Dim Text As DBText = acTrans.GetObject(acObjId, OpenMode.ForWrite)
                            Flatten(Text, Text.Position)
                        Case Is = "AcDbMText"
                            Dim MText As MText = acTrans.GetObject(acObjId, OpenMode.ForWrite)
                            Flatten(MText, MText.Location)
                        Case Is = "AcDbMLeader"
                            Dim MLeader As MLeader = acTrans.GetObject(acObjId, OpenMode.ForWrite)
                            ' The reference point of a multileader is the first vertex of the
                            ' first line of its first leader; a multileader with no leader lines
                            ' is left where it is by this command.
                            If MLeader.LeaderLineCount > 0 Then
                                Try
                                    Dim AllLeaderIndexes As ArrayList = MLeader.GetLeaderIndexes
                                    Dim AllLineIndexes As ArrayList = MLeader.GetLeaderLineIndexes(AllLeaderIndexes(0))
                                    Dim ptb As Point3d = MLeader.GetVertex(AllLineIndexes(0), AllLeaderIndexes(0))
                                    Flatten(MLeader, ptb)
                                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                    ed.WriteMessage(vbCrLf & "*Error* " & ex.Message)
                                End Try
                            End If

                    End Select
                Next
                ' One commit covers every selected object; an exception that is not caught inside
                ' the loop leaves the Using block without a commit, and disposing the uncommitted
                ' transaction rolls all its changes back.
                acTrans.Commit()
            End Using

        End If

    End Sub


    ''' <summary>
    ''' Returns the count SetEntities reports for model space, or 0 when an AutoCAD exception aborts
    ''' this outer transaction before that call returns.
    ''' </summary>
    Public Function CtrlZEntities() As Integer

        ' CsLayers.LockLayers is called with False before this method's transaction is started.
        CsLayers.LockLayers(False)

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim acCurDb As Database
        acCurDb = HostApplicationServices.WorkingDatabase
        ' DEBUT TRANSACTION

        Dim acTrans As Transaction
        ' This transaction stays open while SetEntities starts its own, so that one is nested: its
        ' commit only takes effect when this one commits, and an abort here discards the inner
        ' changes as well.
        acTrans = acCurDb.TransactionManager.StartTransaction
        Dim EntSelected As New ObjectIdCollection
        Dim NumEnts As Integer = 0

        Try
            Dim acBlkTbl As BlockTable
            acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForWrite)

            Dim acBlkTblRec As BlockTableRecord
            acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

            ' Step through the Symbol table
            For Each bltrId As ObjectId In acBlkTblRec
                ' Every id in model space is collected, with no filtering by type or erased state;
                ' the choice of what to do with each entity is made in SetEntities.
                EntSelected.Add(bltrId)
            Next
            ed.WriteMessage(vbCrLf + "Nombre d'entité(s): " + EntSelected.Count.ToString)
            ed.UpdateScreen()

            NumEnts = SetEntities(EntSelected)
            acTrans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("CtrlZEntities ***Error***")
            acTrans.Abort()

        Finally
            ' The Finally disposes the transaction on every path, whether it was committed or
            ' aborted.
            If Not (acTrans Is Nothing) Then
                acTrans.Dispose()
            End If

        End Try

        Return NumEnts
    End Function

    ''' <summary>
    ''' Uses the same scheme as CtrlZEntities, but takes the ids from the block definitions, so
    ''' every insert of a definition shows its flattened contents; it returns the count from
    ''' SetEntities, or 0 after an abort.
    ''' </summary>
    Public Function CtrlZRefBlock() As Integer

        CsLayers.LockLayers(False)

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim acCurDb As Database
        acCurDb = HostApplicationServices.WorkingDatabase
        ' DEBUT TRANSACTION

        Dim acTrans As Transaction
        acTrans = acCurDb.TransactionManager.StartTransaction
        Dim EntSelected As New ObjectIdCollection
        Dim NumEnts As Integer = 0
        Dim NumRefBlock As Integer

        Try
            Dim acBlkTbl As BlockTable
            ' The block table is opened before the loop, and each record is then opened for write
            ' from it.
            acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForWrite)

            ' Step through the Symbol table
            For Each BlkTblrecId As ObjectId In acBlkTbl
                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(BlkTblrecId, OpenMode.ForWrite, False)

                ' Names beginning with an asterisk are skipped, which leaves out the model and
                ' paper space records as well as anonymous blocks such as the ones holding
                ' dimension graphics.
                If acBlkTblRec.Name.StartsWith("*") = False Then
                    ' NumRefBlock counts the definitions visited, while the message below reports
                    ' the number of entity ids gathered from them.
                    NumRefBlock += 1
                    For Each bltrId As ObjectId In acBlkTblRec
                        ' Erased and invalid ids are filtered out here, so SetEntities is never
                        ' asked to open them for block contents.
                        If bltrId.IsErased = False And bltrId.IsValid = True Then
                            EntSelected.Add(bltrId)
                        End If
                    Next
                End If
            Next

            ed.WriteMessage(vbCrLf + "Nombre de référence(s) de Bloc(s): " + EntSelected.Count.ToString)

            NumEnts = SetEntities(EntSelected)
            acTrans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("CtrlZRefBlock ***Error***")
            acTrans.Abort()

        Finally
            ' Disposal happens whether the outer transaction was committed or aborted.
            If Not (acTrans Is Nothing) Then
                acTrans.Dispose()
            End If

        End Try

        Return NumEnts
    End Function


    ''' <summary>
    ''' Opens each id for write in one transaction, flattens the entity according to its class and
    ''' returns the number of changes counted. In some branches the count is per change, not per
    ''' entity: a lightweight polyline with elevation 3 and thickness 2 adds 2, and a spline adds
    ''' one for each point it moves.
    ''' </summary>
    Private Function SetEntities(ObjectIds As ObjectIdCollection) As Integer

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim acCurDb As Database
        acCurDb = HostApplicationServices.WorkingDatabase
        ' DEBUT TRANSACTION

        Dim acTrans As Transaction = acCurDb.TransactionManager.StartTransaction

        ' EntList holds the class names already reported as unhandled, so each unknown class is
        ' printed once however many entities share it.
        Dim EntList As New ArrayList
        Dim NumEnt As Integer

        Try
            For Each ObjId As ObjectId In ObjectIds
                ' Most branches assign properties, so the entity must be opened for write; if
                ' opening any id throws, the Catch aborts the whole batch and the count returns 0.
                Dim acEnt As Entity = acTrans.GetObject(ObjId, OpenMode.ForWrite, False)
                Dim enName = acEnt.GetRXClass.Name

                ' Dimensions are tested by .NET type, not by class name, so every dimension
                ' subclass reaches this branch; only the Elevation change is counted, not the
                ' resets of the definition points below.
                If TypeOf acEnt Is Dimension Then
                    Dim acDim As Dimension = acEnt

                    If acDim.Elevation <> 0 Then
                        NumEnt += 1
                        acDim.Elevation = 0
                    End If

                    ' TypeName returns the .NET class name of the object, so these cases use names
                    ' such as RotatedDimension; any other dimension class only gets its Elevation
                    ' reset.
                    Select Case TypeName(acDim)

                        Case Is = "LineAngularDimension2"
                            Dim acLineAngularDim As LineAngularDimension2 = acDim
                            With acLineAngularDim
                                ' Each definition point keeps its X and Y and takes Z=0; for
                                ' example (12, 4, 7.5) becomes (12, 4, 0).
                                .XLine1Start = New Point3d(acLineAngularDim.XLine1Start.X, acLineAngularDim.XLine1Start.Y, 0)
                                .XLine1End = New Point3d(acLineAngularDim.XLine1End.X, acLineAngularDim.XLine1End.Y, 0)
                                .XLine2Start = New Point3d(acLineAngularDim.XLine2Start.X, acLineAngularDim.XLine2Start.Y, 0)
                                .XLine2End = New Point3d(acLineAngularDim.XLine2End.X, acLineAngularDim.XLine2End.Y, 0)
                            End With

                        Case Is = "DiametricDimension"
                            Dim acDiametricDim As DiametricDimension = acDim
                            With acDiametricDim
                                .ChordPoint = New Point3d(acDiametricDim.ChordPoint.X, acDiametricDim.ChordPoint.Y, 0)
                                .FarChordPoint = New Point3d(acDiametricDim.FarChordPoint.X, acDiametricDim.FarChordPoint.Y, 0)
                            End With

                        Case Is = "RadialDimension"
                            Dim acRadialDim As RadialDimension = acDim
                            With acRadialDim
                                .Center = New Point3d(acRadialDim.Center.X, acRadialDim.Center.Y, 0)
                                .ChordPoint = New Point3d(acRadialDim.ChordPoint.X, acRadialDim.ChordPoint.Y, 0)
                            End With

                        Case Is = "RadialDimensionLarge"
                            Dim acRadialDimLarge As RadialDimensionLarge = acDim
                            With acRadialDimLarge
                                .Center = New Point3d(acRadialDimLarge.Center.X, acRadialDimLarge.Center.Y, 0)
                                .ChordPoint = New Point3d(acRadialDimLarge.ChordPoint.X, acRadialDimLarge.ChordPoint.Y, 0)
                                .JogPoint = New Point3d(acRadialDimLarge.JogPoint.X, acRadialDimLarge.JogPoint.Y, 0)
                                ' The override center is lowered too, so all four points of a
                                ' jogged radius dimension end up in the same plane.
                                .OverrideCenter = New Point3d(acRadialDimLarge.OverrideCenter.X, acRadialDimLarge.OverrideCenter.Y, 0)
                            End With

                        Case Is = "RotatedDimension"
                            Dim acRotatedDim As RotatedDimension = acDim
                            With acRotatedDim
                                .XLine1Point = New Point3d(acRotatedDim.XLine1Point.X, acRotatedDim.XLine1Point.Y, 0)
                                .XLine2Point = New Point3d(acRotatedDim.XLine2Point.X, acRotatedDim.XLine2Point.Y, 0)
                            End With

                        Case Is = "AlignedDimension"
                            Dim acAlignedDim As AlignedDimension = acDim
                            With acAlignedDim
                                .XLine1Point = New Point3d(acAlignedDim.XLine1Point.X, acAlignedDim.XLine1Point.Y, 0)
                                .XLine2Point = New Point3d(acAlignedDim.XLine2Point.X, acAlignedDim.XLine2Point.Y, 0)
                            End With

                    End Select
                Else


                    ' Under Option Compare Text these string cases match without regard to case,
                    ' so the case written AcDB3Dpolyline still matches the class name
                    ' AcDb3dPolyline.
                    Select Case enName

                        Case Is = "AcDbBlockReference"
                            Dim refBlock As BlockReference = acEnt
                            ' Only the insertion point of the reference is lowered; the entities
                            ' inside its definition are handled when CtrlZRefBlock passes them in.
                            If refBlock.Position.Z <> 0 Then
                                NumEnt += 1
                                With refBlock
                                    .Position = New Point3d(refBlock.Position.X, refBlock.Position.Y, 0)
                                End With
                            End If
                            ' Attribute references are separate objects owned by the block
                            ' reference, so each one is opened for write and lowered on its own;
                            ' these moves add nothing to the count.
                            If refBlock.AttributeCollection.Count > 0 Then
                                Dim refAttId As ObjectId
                                For Each refAttId In refBlock.AttributeCollection
                                    Dim acAttRef As AttributeReference = acTrans.GetObject(refAttId, OpenMode.ForWrite, False)
                                    If acAttRef.Position.Z <> 0 Then
                                        With acAttRef
                                            .Position = New Point3d(acAttRef.Position.X, acAttRef.Position.Y, 0)
                                        End With
                                    End If
                                Next
                            End If

                        Case Is = "AcDbLine"
                            Dim myline As Line = acEnt
                            ' A line counts once if either endpoint is off Z=0; the thickness
                            ' reset that follows is not counted.
                            If myline.StartPoint.Z <> 0 Or myline.EndPoint.Z <> 0 Then
                                NumEnt += 1
                                With myline
                                    .StartPoint = New Point3d(.StartPoint.X, .StartPoint.Y, 0)
                                    .EndPoint = New Point3d(.EndPoint.X, .EndPoint.Y, 0)
                                End With

                            End If
                            If myline.Thickness <> 0 Then
                                myline.Thickness = 0
                            End If

                        Case Is = "AcDbPolyline"
                            Dim acLWPoly As Polyline = acEnt
                            ' Elevation and thickness are counted separately, so a single polyline
                            ' can add 2 to the total.
                            If acLWPoly.Elevation <> 0 Then
                                NumEnt += 1
                                acLWPoly.Elevation = 0
                            End If
                            If acLWPoly.Thickness <> 0 Then
                                acLWPoly.Thickness = 0
                                NumEnt += 1
                            End If

                        Case Is = "AcDb2dPolyline"
                            Dim acPoly As Polyline2d = acEnt
                            If acPoly.Elevation <> 0 Then
                                NumEnt += 1
                                acPoly.Elevation = 0
                            End If
                            If acPoly.Thickness <> 0 Then
                                acPoly.Thickness = 0
                                NumEnt += 1
                            End If

                        Case Is = "AcDbCircle"
                            Dim acCircle As Circle = acEnt
                            ' Only the center is reset; the circle's thickness is left as it is.
                            If acCircle.Center.Z <> 0 Then
                                NumEnt += 1
                                With acCircle
                                    .Center = New Point3d(acCircle.Center.X, acCircle.Center.Y, 0)
                                End With
                            End If

                        Case Is = "AcDbArc"
                            Dim acArc As Arc = acEnt
                            ' Every arc loses its thickness without being counted. An arc is
                            ' erased when one of its endpoints is still off Z=0, which happens
                            ' when its plane is not parallel to XY. The check is made after the
                            ' center has been lowered, or on its own when the center was already
                            ' at 0.
                            acArc.Thickness = 0
                            If acArc.Center.Z <> 0 Then
                                NumEnt += 1
                                With acArc
                                    .Center = New Point3d(acArc.Center.X, acArc.Center.Y, 0)
                                    If acArc.StartPoint.Z <> 0 Or acArc.EndPoint.Z <> 0 Then
                                        acArc.Erase()
                                    End If
                                End With
                            Else
                                If acArc.StartPoint.Z <> 0 Or acArc.EndPoint.Z <> 0 Then
                                    NumEnt += 1
                                    acArc.Erase()
                                End If
                            End If

                        Case Is = "AcDbMText"
                            Dim MText As MText = acEnt
                            ' Only the insertion point is reset, which moves the whole text block
                            ' down to Z=0.
                            If MText.Location.Z <> 0 Then
                                NumEnt += 1
                                With MText
                                    .Location = New Point3d(MText.Location.X, MText.Location.Y, 0)
                                End With
                            End If

                        Case Is = "AcDbText"
                            Dim Text As DBText = acEnt
                            If Text.Position.Z <> 0 Then
                                NumEnt += 1
                                With Text
                                    .Position = New Point3d(Text.Position.X, Text.Position.Y, 0)
                                End With
                            End If

                        Case Is = "AcDbMLeader"
                            Dim MLeader As MLeader = acEnt
                            ' The first vertex of the first leader line is the reference point,
                            ' and Flatten moves the whole multileader, content included, down by
                            ' its Z. Without leader lines the content position is used instead,
                            ' chosen by the content type.
                            If MLeader.LeaderLineCount > 0 Then
                                Try
                                    Dim AllLeaderIndexes As ArrayList = MLeader.GetLeaderIndexes
                                    Dim AllLineIndexes As ArrayList = MLeader.GetLeaderLineIndexes(AllLeaderIndexes(0))
                                    Dim ptb As Point3d = MLeader.GetVertex(AllLineIndexes(0), AllLeaderIndexes(0))

                                    If ptb.Z <> 0 Then
                                        Flatten(MLeader, ptb)
                                        NumEnt += 1
                                    End If

                                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                                    ed.WriteMessage(vbCrLf & "*AcDbMLeader Error* " & ex.Message)
                                End Try
                            Else
                                Select Case MLeader.ContentType
                                    Case Is = ContentType.BlockContent
                                        If MLeader.BlockPosition.Z <> 0 Then
                                            Flatten(MLeader, MLeader.BlockPosition)
                                            NumEnt += 1
                                        End If
                                    Case Is = ContentType.MTextContent
                                        If MLeader.MText.Location.Z <> 0 Then
                                            Flatten(MLeader, MLeader.MText.Location)
                                            NumEnt += 1
                                        End If
                                    ' Multileaders with no content or with tolerance content are
                                    ' only reported; they are neither moved nor counted.
                                    Case Is = ContentType.NoneContent
                                        ed.WriteMessage(vbCrLf + "MLeader.ContentType = NoneContent")
                                    Case Is = ContentType.ToleranceContent
                                        ed.WriteMessage(vbCrLf + "MLeader.ContentType = ToleranceContent")

                                End Select

                            End If

                        Case Is = "AcDbLeader"
                            Dim Leader As Leader = acEnt
                            ' The whole leader is moved by the Z of vertex 0, so vertices at other
                            ' heights keep their offset from it; for example, vertices at Z 5 and
                            ' 8 end at 0 and 3.
                            If Leader.NumVertices > 0 Then
                                Dim pt As Point3d = Leader.VertexAt(0)
                                If pt.Z <> 0 Then
                                    Flatten(Leader, pt)
                                    NumEnt += 1
                                End If
                            End If

                        Case Is = "AcDbSpline"
                            ' Courbe spline
                            Dim Spline As Spline = acEnt

                            ' Fit points and control points are lowered one at a time, and each
                            ' point moved adds one to the count; a spline with 3 fit points and 5
                            ' control points all off Z=0 can add up to 8.
                            For i As Integer = 0 To Spline.NumFitPoints - 1
                                Dim pt As Point3d = Spline.GetFitPointAt(i)
                                If pt.Z <> 0 Then
                                    Spline.SetFitPointAt(i, New Point3d(pt.X, pt.Y, 0))
                                    NumEnt += 1
                                End If
                            Next

                            For i As Integer = 0 To Spline.NumControlPoints - 1
                                Dim pt As Point3d = Spline.GetControlPointAt(i)
                                If pt.Z <> 0 Then
                                    Spline.SetControlPointAt(i, New Point3d(pt.X, pt.Y, 0))
                                    NumEnt += 1
                                End If
                            Next

                        Case Is = "AcDbHatch"
                            Dim acHatch As Hatch = acEnt
                            ' Only a hatch whose normal equals +Z is kept, and it is lowered
                            ' through its Elevation; any other normal gets the hatch erased, and
                            ' that erase is not counted.
                            If acHatch.Normal.Equals(New Vector3d(0.0, 0.0, 1.0)) Then
                                If acHatch.Elevation <> 0 Then
                                    acHatch.Elevation = 0
                                    NumEnt += 1
                                End If
                            Else
                                acHatch.Erase()
                            End If

                        Case Is = "AcDbFace"
                            Dim acFace As Face = acEnt

                            ' Nbl counts the corners that were moved, so a face adds at most one
                            ' to the total however many of its four corners were lowered.
                            Dim Nbl As Integer = 0
                            For i As Short = 0 To 3
                                Dim pt As Point3d = acFace.GetVertexAt(i)
                                If pt.Z <> 0 Then
                                    acFace.SetVertexAt(i, New Point3d(pt.X, pt.Y, 0))
                                    Nbl += 1
                                End If
                            Next
                            If Nbl > 0 Then NumEnt += 1

                        Case Is = "AcDbPoint"
                            Dim acPoint As DBPoint = acEnt
                            If acPoint.Position.Z <> 0 Then
                                With acPoint
                                    .Position = New Point3d(acPoint.Position.X, acPoint.Position.Y, 0)
                                End With

                                NumEnt += 1
                            End If

                        Case Is = "AcDB3Dpolyline"
                            ' A 3D polyline is replaced. TranformPolyline builds a lightweight
                            ' polyline from its XY points, SetPropertiesFrom copies the common
                            ' entity properties such as layer and color, and the result is
                            ' appended to the same owner and registered with this transaction.
                            ' Neither the replacement nor the erase is counted.
                            Dim Polyline As Polyline3d = acEnt
                            Dim tPoly As Polyline
                            tPoly = TranformPolyline(Polyline)
                            tPoly.SetPropertiesFrom(Polyline)
                            If tPoly.NumberOfVertices > 0 Then
                                Dim acOwnerRec As BlockTableRecord = CType(acTrans.GetObject(Polyline.OwnerId, OpenMode.ForWrite), BlockTableRecord)
                                acOwnerRec.AppendEntity(tPoly)
                                acTrans.AddNewlyCreatedDBObject(tPoly, True)
                            End If
                            ' The source is erased even when the new polyline has no vertices and
                            ' so was never appended.
                            Polyline.Erase()

                        Case Is = "AcDbEllipse"
                            Dim acEllipse As Ellipse = acEnt
                            ' The center is reset on every ellipse, whatever its Z, and the change
                            ' is not counted.
                            With acEllipse
                                .Center = New Point3d(acEllipse.Center.X, acEllipse.Center.Y, 0)
                            End With

                        Case Is = "AcDbRasterImage"
                            Dim RImage As RasterImage = acEnt
                            Dim basepoint As Point3d = RImage.Position
                            If basepoint.Z <> 0 Then NumEnt += 1
                            ' The displacement runs from the insertion point to its own XY
                            ' projection, which is (0, 0, -Z); a position at Z 2.5 gives (0, 0,
                            ' -2.5). It is applied even at Z=0, where it is the zero vector.
                            Dim moveMatrix As Matrix3d = Matrix3d.Displacement(basepoint.GetVectorTo(New Point3d(RImage.Position.X, RImage.Position.Y, 0)))
                            RImage.TransformBy(moveMatrix)

                        Case Is = "AcDbWipeout"
                            Dim Wipeout As Wipeout = acEnt
                            If Wipeout.Position.Z <> 0 Then
                                Flatten(Wipeout, Wipeout.Position)
                                NumEnt += 1
                            End If

                        Case Is = "AcDbSolid"
                            Dim acSolid As Solid = acEnt
                            ' SolidMoved makes a solid add at most one to the total, however many
                            ' of its four corners were lowered.
                            Dim SolidMoved As Boolean = False
                            For cnt As Short = 0 To 3
                                If acSolid.GetPointAt(cnt).Z <> 0 Then
                                    acSolid.SetPointAt(cnt, New Point3d(acSolid.GetPointAt(cnt).X, acSolid.GetPointAt(cnt).Y, 0))
                                    SolidMoved = True
                                End If
                            Next
                            If SolidMoved Then NumEnt += 1

                        Case Else
                            ' Unhandled classes are neither changed nor counted; they only name
                            ' their class once on the command line.
                            If EntList.Contains(enName) = False Then
                                EntList.Add(enName)
                                ed.WriteMessage(vbCrLf & "Non résolu : " & enName)
                                ed.UpdateScreen()
                            End If

                    End Select
                End If

            Next

            ' Committing hands this batch over to the caller's outer transaction; the count
            ' printed here comes before the caller's own commit.
            acTrans.Commit()
            ed.WriteMessage(vbCrLf + NumEnt.ToString + " Entité(s) Modifié(s)")

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("ModEntity ***Error***")
            acTrans.Abort()
            ' After the abort nothing from this batch remains, so the count is reset to 0.
            NumEnt = 0

        Finally
            If Not (acTrans Is Nothing) Then
                acTrans.Dispose()
            End If

        End Try

        SetEntities = NumEnt

    End Function


    ''' <summary>
    ''' Moves the whole entity straight down by the Z of basePt, so that point lands on Z=0 while X,
    ''' Y and the shape stay unchanged. For example, basePt (10, 20, 12.5) gives a displacement of
    ''' (0, 0, -12.5), and nothing happens when Z is already 0. The caller must have the entity open
    ''' for write.
    ''' </summary>
    Private Sub Flatten(ent As Entity, basePt As Point3d)
        If basePt.Z <> 0 Then
            ent.TransformBy(Matrix3d.Displacement(New Vector3d(0.0, 0.0, -basePt.Z)))
        End If
    End Sub

    ''' <summary>
    ''' Moves the multileader by the vector from Position to its XY projection, inside a transaction
    ''' it starts and commits itself; the transaction does not open the multileader, so the caller
    ''' must already hold it open for write.
    ''' </summary>
    Private Sub SetPosMleader(Mleader As MLeader, Position As Point3d)

        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Try
            Dim moveMatrix As Matrix3d = Matrix3d.Displacement(Position.GetVectorTo(New Point3d(Position.X, Position.Y, 0.0)))
            Mleader.TransformBy(moveMatrix)
            tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            tr.Abort()
        Finally
            tr.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Builds a new lightweight polyline, not yet in the database, from the XY of each vertex of a
    ''' 3D polyline; the caller must append it to an owner and a transaction. The source is first
    ''' converted to a simple 3D polyline, which changes it, so it must be open for write.
    ''' </summary>
    Private Function TranformPolyline(Polyline As Polyline3d) As Polyline

        Dim NewPoly As New Polyline
        Dim acCurDoc As Document = Application.DocumentManager.MdiActiveDocument

        ' Acces à l'Editeur de Base de données
        Dim ed As Editor = acCurDoc.Editor

        ' Acces base de données courante EN COURS
        Dim acCurDb As Database
        acCurDb = HostApplicationServices.WorkingDatabase
        Dim Ptxy3dlist As New Point3dCollection
        Dim ptxy2dlist As New Point2dCollection
        Dim ptxy2d As Point2d

        ' DEBUT TRANSACTION
        ' ---------------------------------------------------------------------------------

        Dim acTrans As Transaction
        acTrans = acCurDb.TransactionManager.StartTransaction
        Try
            ' Converting to a simple polyline first means the vertex walk below sees only the real
            ' vertices, not spline-fit ones.
            Polyline.ConvertToPolyType(Poly3dType.SimplePoly)
            For Each vert As ObjectId In Polyline
                Dim acVertice As PolylineVertex3d = acTrans.GetObject(vert, OpenMode.ForRead)
                Ptxy3dlist.Add(acVertice.Position)
                ' Convert2d onto a default Plane, the XY plane through the origin, keeps X and Y
                ' and drops Z.
                ptxy2d = acVertice.Position.Convert2d(New Plane)
                If ptxy2dlist.Count > 0 Then
                    ' A 2D point already in the list is skipped wherever it appeared, not only
                    ' when it repeats the previous vertex; for example (0,0,3), (10,0,5) and
                    ' (0,0,7) give the two vertices (0,0) and (10,0).
                    If Not ptxy2dlist.Contains(ptxy2d) Then
                        ptxy2dlist.Add(ptxy2d)
                    End If
                Else
                    ptxy2dlist.Add(ptxy2d)
                End If
            Next
            For i As Integer = 0 To ptxy2dlist.Count - 1
                ' Every vertex gets bulge 0 and start and end widths of 0, so all segments are
                ' straight, and the closed flag is copied from the source.
                NewPoly.AddVertexAt(i, ptxy2dlist(i), 0, 0, 0)
            Next
            NewPoly.Closed = Polyline.Closed

            acTrans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' On an AutoCAD exception the polyline built so far, possibly with fewer vertices or
            ' none, is still returned to the caller.
            ed.WriteMessage("TranformPolyline ***Error***")
            acTrans.Abort()

        Finally
            If Not (acTrans Is Nothing) Then
                acTrans.Dispose()
            End If

        End Try

        TranformPolyline = NewPoly

    End Function


    ''' <summary>
    ''' Prompts for one entity and prints its vertices on the command line. A lightweight polyline
    ''' gives 2D points from GetPoint2dAt, while 2D and 3D polylines are walked vertex by vertex
    ''' through their vertex objects; any other entity prints nothing.
    ''' </summary>
    Public Shared Sub ListVertices()
        Dim doc As Document = Application.DocumentManager.MdiActiveDocument
        Dim ed As Editor = doc.Editor
        Dim db As Database = doc.Database
        Dim per As PromptEntityResult = ed.GetEntity("Select a polyline")
        If per.Status <> PromptStatus.OK Then
            Exit Sub
        End If
        Using tr As Transaction = db.TransactionManager.StartTransaction()
            Dim DBObj As DBObject
            DBObj = tr.GetObject(per.ObjectId,
                                 OpenMode.ForRead)
            Dim pline As Polyline
            ' TryCast returns Nothing instead of throwing, which lets the polyline kinds be tried
            ' one after another.
            pline = TryCast(DBObj,
                            Polyline)
            If pline IsNot Nothing Then
                For i As Integer = 0 To pline.NumberOfVertices - 1
                    Dim pt As Point2d
                    pt = pline.GetPoint2dAt(i)
                    ed.WriteMessage(vbLf + pt.ToString())
                Next
            Else
                Dim p2d As Polyline2d
                p2d = TryCast(DBObj,
                              Polyline2d)
                If p2d IsNot Nothing Then
                    For Each vertexId As ObjectId In p2d
                        Dim v2d As Vertex2d
                        v2d = CType(tr.GetObject(vertexId,
                                                 OpenMode.ForRead),
                                    Vertex2d)
                        ed.WriteMessage(vbLf + v2d.Position.ToString())
                    Next
                Else
                    Dim p3d As Polyline3d
                    p3d = TryCast(DBObj,
                                  Polyline3d)
                    If p3d IsNot Nothing Then
                        For Each vertexId As ObjectId In p3d
                            Dim v3d As PolylineVertex3d
                            v3d = CType(tr.GetObject(vertexId,
                                                     OpenMode.ForRead),
                                        PolylineVertex3d)
                            ed.WriteMessage(vbLf + v3d.Position.ToString())
                        Next
                    End If
                End If
            End If
            ' The transaction only reads, and it is committed before the Using block ends.
            tr.Commit()
        End Using
    End Sub
End Class
