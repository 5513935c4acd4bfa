' Replaces a block reference interactively: a clone of the given reference is dragged to a new
' place, then optionally rotated and mirrored, and the final position, rotation and scale are
' written back onto the original, which stays the object kept in the drawing. ReplaceBlock reads
' its settings from a CsReplaceOptions object, hides the original and loops around a
' CsReplaceBlockJig whose ReplaceProcess step moves through Replace, Rotate, Mirror and Ended.
' Cancelling a step restores the original and erases the clone and any temporary mirror copy. The
' base point keyword resets the drag offset and starts again from the Replace step.
Option Compare Text
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices

Imports System.Windows.Forms
Public Class CsBlockReplace


    ''' <summary>
    ''' Returns Nothing when either argument is Nothing; otherwise returns the jig's entity, which
    ''' every path that ends the loop has erased. Because the original's Visible, Position, Rotation
    ''' and ScaleFactors are assigned, BlkReplace has to be open for write when passed in.
    ''' </summary>
    Public Shared Function ReplaceBlock(ReplaceOptions As CsReplaceOptions, BlkReplace As BlockReference) As BlockReference
        Dim TrueName As String
        Dim InsertLayer As String
        Dim PtOrigin As Point3d
        Dim PtOfInsertion As Point3d
        Dim ScaleFactors As Scale3d
        Dim ScaleValue As Double
        Dim RotationAngle As Double
        Dim OldRot As Double
        Dim BlkMirror As BlockReference = Nothing
        Dim BlockAdded As BlockReference = Nothing
        Dim BlockExploser As Boolean = False
        Dim DynDefValColl As DynBlockPropertyColl
        Dim OldPos As Point3d
        Dim LastPos As Point3d
        Dim IsRotation As Boolean
        Dim IsMirror As Boolean
        Dim replaceEnded As Boolean
        If ReplaceOptions Is Nothing = False Then
            'Options
            With ReplaceOptions
                TrueName = .DwgName
                InsertLayer = .BlockName
                TrueName = .ReplaceMessage
                PtOfInsertion = .StartPosition
                PtOrigin = .PointBase
                ScaleValue = .ScaleFactor
                RotationAngle = .Rotation
                InsertLayer = .LayerName
                DynDefValColl = .DynBlockPropertyColl
                IsRotation = .Rotate
                IsMirror = .Mirror
                BlockExploser = .Explode
            End With

            Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor()
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim btSym As BlockTable
            Dim recSym As BlockTableRecord
            Dim curSpace As BlockTableRecord
            ' Model space is opened for write because the clone and mirror copies are appended to
            ' it.
            Using ReplaceTran As Transaction = db.TransactionManager.StartTransaction
                Try
                    btSym = DirectCast(ReplaceTran.GetObject(db.BlockTableId, OpenMode.ForWrite, True, True), BlockTable)
                    curSpace = DirectCast(ReplaceTran.GetObject(btSym(BlockTableRecord.ModelSpace), OpenMode.ForWrite, True, True), BlockTableRecord)
                    Dim Rep As PromptResult
                    If BlkReplace Is Nothing = False Then

                        ' The clone carries the original's definition, position, rotation and
                        ' scale; hiding and redrawing the original leaves only the clone visible
                        ' while dragging.
                        BlockAdded = DirectCast(BlkReplace.Clone, BlockReference)
                        curSpace.AppendEntity(BlockAdded)
                        ReplaceTran.AddNewlyCreatedDBObject(BlockAdded, True)
                        BlkReplace.Visible = False
                        BlkReplace.Draw()

                        ' Captured before any drag so cancel paths can restore them; ScaleFactors
                        ' is what a cancelled mirror step writes back.
                        OldRot = BlockAdded.Rotation
                        OldPos = BlockAdded.Position
                        ScaleFactors = BlockAdded.ScaleFactors
                        Dim VtOffset As Vector3d
                        ' The offset runs from StartPosition to PointBase, e.g. (0,0,0) and
                        ' (5,2,0) give (5,2,0); equal points give a zero vector.
                        If PtOfInsertion = PtOrigin Then
                            VtOffset = New Vector3d(0, 0, 0)
                        Else
                            VtOffset = PtOfInsertion.GetVectorTo(PtOrigin)
                        End If

                        Dim jigBlkDef As CsReplaceBlockJig = New CsReplaceBlockJig(BlockAdded, VtOffset)
                        jigBlkDef.ReplaceProcess = ReplaceProcess.Replace
                        Do
                            Rep = ed.Drag(jigBlkDef)
                            ' After a base point keyword Refresh is set: the clone is shown again
                            ' and the status of this Drag is not examined, so the next pass drags
                            ' afresh.
                            If jigBlkDef.Refresh = True Then
                                BlockAdded = jigBlkDef.GetEntity()
                                BlockAdded.Visible = True
                                jigBlkDef.Refresh = False
                                Continue Do
                            End If
                            BlockAdded = jigBlkDef.GetEntity()
                            Select Case Rep.Status
                                Case PromptStatus.Cancel
                                    Select Case jigBlkDef.ReplaceProcess
                                        Case ReplaceProcess.Replace
                                            ' Cancelling the first drag leaves the original
                                            ' untouched and only shows it again.
                                            BlkReplace.Visible = True
                                            BlockAdded.Erase()
                                            replaceEnded = True
                                            Continue Do
                                        Case ReplaceProcess.Rotate
                                            ' Cancelling the rotation puts the clone back at the
                                            ' point accepted in the Replace step with its starting
                                            ' rotation; with mirroring enabled the process moves
                                            ' on to the mirror step instead of ending.
                                            BlockAdded.Position = LastPos
                                            BlockAdded.Rotation = OldRot
                                            If IsMirror = True Then
                                                OldRot = BlockAdded.Rotation
                                                ' BlkMirror is a highlighted copy at the current
                                                ' pose handed to the jig as BlkTemp; OldRot keeps
                                                ' the rotation from before mirroring.
                                                BlkMirror = DirectCast(BlockAdded.Clone, BlockReference)
                                                curSpace.AppendEntity(BlkMirror)
                                                ReplaceTran.AddNewlyCreatedDBObject(BlkMirror, True)
                                                BlkMirror.Draw()
                                                BlkMirror.Highlight()
                                                jigBlkDef.BlkTemp = BlkMirror
                                                jigBlkDef.ReplaceProcess = ReplaceProcess.Mirror
                                                Continue Do
                                            End If
                                            ' Position equals LastPos here, so the original takes
                                            ' the Replace point and the starting rotation.
                                            BlkReplace.Visible = True
                                            BlkReplace.Position = BlockAdded.Position
                                            BlkReplace.Rotation = BlockAdded.Rotation
                                            BlockAdded.Erase()
                                            replaceEnded = True
                                            Continue Do
                                        Case ReplaceProcess.Mirror
                                            ' Cancelling the mirror keeps the new position but
                                            ' takes the rotation saved before mirroring and the
                                            ' scale factors captured from the clone at the start.
                                            BlkReplace.Visible = True
                                            BlkReplace.Position = BlockAdded.Position
                                            BlkReplace.Rotation = OldRot
                                            BlkReplace.ScaleFactors = ScaleFactors
                                            BlockAdded.Erase()
                                            BlkMirror.Erase()
                                            replaceEnded = True
                                            Continue Do
                                        Case Else
                                            BlkReplace.Visible = True
                                            BlockAdded.Erase()

                                            replaceEnded = True
                                            Continue Do
                                    End Select
                                Case PromptStatus.None, PromptStatus.OK
                                    Select Case jigBlkDef.ReplaceProcess
                                        Case ReplaceProcess.Replace
                                            ' Enter without a point keeps the block where it was:
                                            ' both the clone and the jig's point go back to the
                                            ' original position.
                                            If Rep.Status = PromptStatus.None Then
                                                BlockAdded.Position = OldPos
                                                jigBlkDef.ActualPoint = OldPos
                                            End If
                                            ' LastPos is where a cancelled rotation returns the
                                            ' clone.
                                            LastPos = BlockAdded.Position
                                            If IsRotation = True Then
                                                jigBlkDef.ReplaceProcess = ReplaceProcess.Rotate
                                            ElseIf IsMirror = True Then
                                                ' Same mirror copy setup as after a cancelled
                                                ' rotation.
                                                OldRot = BlockAdded.Rotation
                                                BlkMirror = DirectCast(BlockAdded.Clone, BlockReference)
                                                curSpace.AppendEntity(BlkMirror)
                                                ReplaceTran.AddNewlyCreatedDBObject(BlkMirror, True)
                                                BlkMirror.Draw()
                                                BlkMirror.Highlight()
                                                jigBlkDef.BlkTemp = BlkMirror
                                                jigBlkDef.ReplaceProcess = ReplaceProcess.Mirror
                                            Else
                                                jigBlkDef.ReplaceProcess = ReplaceProcess.Ended
                                            End If
                                        Case ReplaceProcess.Rotate
                                            If IsMirror = True Then
                                                OldRot = BlockAdded.Rotation
                                                BlkMirror = DirectCast(BlockAdded.Clone, BlockReference)
                                                curSpace.AppendEntity(BlkMirror)
                                                ReplaceTran.AddNewlyCreatedDBObject(BlkMirror, True)
                                                BlkMirror.Draw()
                                                BlkMirror.Highlight()
                                                jigBlkDef.BlkTemp = BlkMirror
                                                jigBlkDef.ReplaceProcess = ReplaceProcess.Mirror
                                            Else
                                                jigBlkDef.ReplaceProcess = ReplaceProcess.Ended
                                            End If
                                        Case ReplaceProcess.Mirror
                                            ' Accepting the mirror drops the temporary copy; the
                                            ' clone carries the accepted result.
                                            BlkMirror.Erase()
                                            jigBlkDef.ReplaceProcess = ReplaceProcess.Ended
                                    End Select
                                    ' At Ended the original takes the clone's position, rotation
                                    ' and scale factors, so whatever the jig did to the clone is
                                    ' kept on the original.
                                    If jigBlkDef.ReplaceProcess = ReplaceProcess.Ended Then
                                        BlkReplace.Visible = True
                                        BlkReplace.Position = BlockAdded.Position
                                        BlkReplace.Rotation = BlockAdded.Rotation
                                        BlkReplace.ScaleFactors = BlockAdded.ScaleFactors
                                        BlockAdded.Erase()
                                        replaceEnded = True
                                    End If
                                    Continue Do
                                Case PromptStatus.Keyword
                                    BlockAdded.Highlight()
                                    BlockAdded.Draw()
                                    ' Option Compare Text makes this keyword match
                                    ' case-insensitive.
                                    If Rep.StringResult = "Pointdebase" Then
                                        Dim PtBOptions As New PromptPointOptions(vbCrLf & "Spécifiez le point de Base : ") With {.AllowNone = True}
                                        Dim InPtB As PromptPointResult = ed.GetPoint(PtBOptions)
                                        ' Enter or cancel leaves the offset unchanged; a picked
                                        ' point makes the offset run from the clone's position to
                                        ' that point.
                                        Select Case InPtB.Status
                                            Case PromptStatus.None
                                            Case PromptStatus.OK
                                                jigBlkDef.OffsetVector = CType(jigBlkDef.GetEntity(), BlockReference).Position.GetVectorTo(InPtB.Value)
                                            Case Else

                                        End Select
                                    End If
                                    ' Whatever step was active, the keyword restarts from Replace:
                                    ' the clone is hidden, any mirror copy erased, and Refresh
                                    ' makes the next pass show the clone.
                                    BlockAdded.Visible = False
                                    BlockAdded.Draw()
                                    If jigBlkDef.ReplaceProcess = ReplaceProcess.Mirror Then BlkMirror.Erase()
                                    jigBlkDef.ReplaceProcess = ReplaceProcess.Replace
                                    jigBlkDef.Refresh = True
                                ' Other statuses repeat the drag in the same step.
                                Case Else

                                    Continue Do
                            End Select


                        Loop While replaceEnded = False

                    End If

                    ReplaceTran.Commit()
                Catch ex As System.Exception
                    MessageBox.Show("ReplaceBlock Erreur" & vbCrLf & ex.Message, "ReplaceBlock Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End Using

        End If
        Return BlockAdded
    End Function

End Class
