' Registers the SSRECTANGLE command, which draws an axis-aligned rectangle in model space from
' sizes and an anchor gathered through the CFAcRectangle dialog. SSRectangle reopens the dialog in
' a loop, and each Retry result runs an editor prompt for a distance, a base point or a window
' whose values are written back onto the same form before it shows again. Once the dialog returns
' OK, GetPointBase may prompt for the anchor point. SetRectangle then turns the anchor and its
' chosen position into a lower-left corner and adds either four lines or one closed polyline in a
' single transaction. The new ids are passed with the anchor to LorbeNia.CsAcCmd.AcRotate.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports SSAcShared.CsAcCmd
Imports System.Math
Public Class CsAcRectangle

    <CommandMethod("SSRECTANGLE")>
    Public Sub SSRectangle()

        ' Leaves before any dialog is created when the licence manager reports the Envalid status.
        If CsAcAppTools.AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Envalid Then Exit Sub

        Dim frm As New CFAcRectangle
        Dim pt As Point3d
        ' Stays empty unless SetRectangle runs, so the rotation step below is skipped when the
        ' anchor prompt is cancelled.
        Dim rectangles As New ObjectIdCollection
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try

            With frm

                ' One form instance is reused on every pass, so values written by the pick
                ' branches appear when the dialog reopens; the loop ends only on OK or Cancel.
                Do

                    Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(frm)

                    ' Only Retry needs work here; any other result goes straight to the Loop Until
                    ' test.
                    Select Case .DialogResult
                        Case Windows.Forms.DialogResult.Retry
                            Select Case .BtnResult
                                Case rBtnResult.PickLongueur, rBtnResult.PickLargueur
                                    Dim distOptions As New PromptDistanceOptions("Distance, Spécifiez le premier Point")

                                    Dim res As PromptDoubleResult = ed.GetDistance(distOptions)

                                    ' Continue Do jumps to the Loop Until test, where DialogResult
                                    ' is still Retry, so a cancelled prompt just reopens the
                                    ' dialog with the field unchanged.
                                    If res.Status <> PromptStatus.OK Then Continue Do

                                    Select Case .BtnResult

                                        Case rBtnResult.PickLongueur

                                            .Longueur = res.Value

                                        Case rBtnResult.PickLargueur

                                            .Largeur = res.Value

                                    End Select

                                Case rBtnResult.PickPointBase

                                    Dim ptBaseOptions As New PromptPointOptions("Spécifiez un Point de base")

                                    Dim res As PromptPointResult = ed.GetPoint(ptBaseOptions)

                                    If res.Status <> PromptStatus.OK Then Continue Do

                                    .PtBaseX = res.Value.X
                                    .PtBaseY = res.Value.Y
                                    .PtBaseZ = res.Value.Z

                                Case rBtnResult.PickFenêtre

                                    Dim ptCornerOptions As New PromptPointOptions("Spécifiez le premier Coin")

                                    Dim res1 As PromptPointResult = ed.GetPoint(ptCornerOptions)

                                    If res1.Status <> PromptStatus.OK Then Continue Do

                                    Dim optionPoint2 As New PromptCornerOptions(vbCrLf & "Spécifiez le deuxième Coin", res1.Value)

                                    Dim res2 As PromptPointResult = ed.GetCorner(optionPoint2)

                                    If res2.Status <> PromptStatus.OK Then Continue Do

                                    ' The two corners give the sizes whatever the drag direction:
                                    ' corners (10,5) and (2,8) yield Longueur 8 and Largeur 3. The
                                    ' window's position is not stored as the base point.
                                    .Longueur = Abs(res2.Value.X - res1.Value.X)
                                    .Largeur = Abs(res2.Value.Y - res1.Value.Y)

                                    ' Setting OK here ends the loop without reopening the dialog,
                                    ' so the window sizes are used at once.
                                    If .OptionFenêtre = True Then .DialogResult = Windows.Forms.DialogResult.OK

                            End Select

                    End Select

                Loop Until .DialogResult = Windows.Forms.DialogResult.OK Or .DialogResult = Windows.Forms.DialogResult.Cancel

                If .DialogResult = Windows.Forms.DialogResult.OK Then

                    If .OptionInsBase = True Then

                        ' The prompt text depends on which anchor position was chosen on the form.
                        Dim ptRes As PromptPointResult = GetPointBase(.InsertPoint)

                        If ptRes.Status = PromptStatus.OK Then

                            pt = ptRes.Value

                            ' If this prompt is not OK, nothing is drawn and rectangles stays
                            ' empty.
                            rectangles = SetRectangle(.Longueur, .Largeur, pt, .InsertPoint, .OptionLigne)

                        End If

                    Else

                        ' Without the prompt option, the base point comes from the coordinates
                        ' stored on the form, which were typed in or set by PickPointBase.
                        pt = New Point3d(.PtBaseX, .PtBaseY, .PtBaseZ)

                        rectangles = SetRectangle(.Longueur, .Largeur, pt, .InsertPoint, .OptionLigne)

                    End If

                    If rectangles IsNot Nothing AndAlso rectangles.Count > 0 Then
                        If rectangles.Count > 1 Then
                            ' The collection is copied into an array because
                            ' SelectionSet.FromObjectIds takes an ObjectId array; this path runs
                            ' for the four separate lines.
                            Dim ids(rectangles.Count - 1) As ObjectId
                            For i As Integer = 0 To rectangles.Count - 1
                                ids.SetValue(rectangles(i), i)
                            Next
                            LorbeNia.CsAcCmd.AcRotate(SelectionSet.FromObjectIds(ids), pt, 0, "Rotation", False, 1)
                        Else
                            ' The single-id path is taken for the closed polyline.
                            LorbeNia.CsAcCmd.AcRotate(rectangles(0), pt, 0, "Rotation", False, 1)
                        End If
                    End If

                End If
            End With

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are reported here; the Finally block disposes the
            ' form on every exit path.
            MessageBox.Show("Erreur lors de la création d'un rectangle" & vbCrLf & ex.Message, "Création d'un rectangle", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            frm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the raw prompt result, so the caller decides what a cancelled or failed pick means.
    ''' An anchor value outside the listed cases keeps the generic message.
    ''' </summary>
    Private Function GetPointBase(ByVal InsertPoint As rInsertPoint) As PromptPointResult

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim options As New PromptPointOptions("Spécifiez un Point" & vbCrLf)

        Select Case InsertPoint

            Case rInsertPoint.PtHautGauche : options.Message = "Spécifiez le point Haut Gauche du rectangle "
            Case rInsertPoint.PtMilieuHaut : options.Message = "Spécifiez le point Haut Milieu du rectangle "
            Case rInsertPoint.PtHautDroite : options.Message = "Spécifiez le point Haut Droite du rectangle "
            Case rInsertPoint.PtMillieuGauche : options.Message = "Spécifiez le point Milieu Gauche du rectangle "
            Case rInsertPoint.PtCentre : options.Message = "Spécifiez le point Centre du rectangle "
            Case rInsertPoint.PtMillieuDroite : options.Message = "Spécifiez le point Milieu Droite du rectangle "
            Case rInsertPoint.PtBasGauche : options.Message = "Spécifiez le point Bas Gauche du rectangle "
            Case rInsertPoint.PtMilieuBas : options.Message = "Spécifiez le point Bas Milieu du rectangle "
            Case rInsertPoint.PtBasDroite : options.Message = "Spécifiez le point Bas Droite du rectangle "

        End Select

        Return ed.GetPoint(options)

    End Function

    ''' <summary>
    ''' Converts the anchor into the lower-left corner and builds the rectangle with Longueur along
    ''' X and Largeur along Y. It returns the new ids, or an empty collection on failure.
    ''' </summary>
    Private Function SetRectangle(ByVal Longueur As Double, ByVal Largeur As Double,
                               ByVal InsPoint As Point3d, ByVal InsertPoint As rInsertPoint, ByVal OptionLigne As rTypeLine) As ObjectIdCollection

        Dim ptIns As Point3d
        Dim rectangles As New ObjectIdCollection

        ' Example: PtCentre with Longueur 10, Largeur 4 and anchor (50,20,0) gives ptIns
        ' (45,18,0). An unlisted anchor value leaves ptIns at its default Point3d value.
        Select Case InsertPoint

            Case rInsertPoint.PtHautGauche : ptIns = New Point3d(InsPoint.X, InsPoint.Y - Largeur, InsPoint.Z)
            Case rInsertPoint.PtMilieuHaut : ptIns = New Point3d(InsPoint.X - Longueur / 2, InsPoint.Y - Largeur, InsPoint.Z)
            Case rInsertPoint.PtHautDroite : ptIns = New Point3d(InsPoint.X - Longueur, InsPoint.Y - Largeur, InsPoint.Z)
            Case rInsertPoint.PtMillieuGauche : ptIns = New Point3d(InsPoint.X, InsPoint.Y - Largeur / 2, InsPoint.Z)
            Case rInsertPoint.PtCentre : ptIns = New Point3d(InsPoint.X - Longueur / 2, InsPoint.Y - Largeur / 2, InsPoint.Z)
            Case rInsertPoint.PtMillieuDroite : ptIns = New Point3d(InsPoint.X - Longueur, InsPoint.Y - Largeur / 2, InsPoint.Z)
            Case rInsertPoint.PtBasGauche : ptIns = InsPoint
            Case rInsertPoint.PtMilieuBas : ptIns = New Point3d(InsPoint.X - Longueur / 2, InsPoint.Y, InsPoint.Z)
            Case rInsertPoint.PtBasDroite : ptIns = New Point3d(InsPoint.X - Longueur, InsPoint.Y, InsPoint.Z)

        End Select

        Dim oLine As Line
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()

        Dim bt As BlockTable = tr.GetObject(db.BlockTableId, OpenMode.ForWrite)
        Dim modelSpace As BlockTableRecord = CType(tr.GetObject(CType(bt(BlockTableRecord.ModelSpace), ObjectId), OpenMode.ForWrite), BlockTableRecord)
        Try
            ' The corners run counter-clockwise from ptIns. With ptIns (45,18) this gives pX
            ' (55,18), pXY (55,22) and pY (45,22).
            Dim pX As New Point3d(ptIns.X + Longueur, ptIns.Y, ptIns.Z)
            Dim pXY As New Point3d(ptIns.X + Longueur, ptIns.Y + Largeur, ptIns.Z)
            Dim pY As New Point3d(ptIns.X, ptIns.Y + Largeur, ptIns.Z)
            Dim newEnts As New DBObjectCollection
            Select Case OptionLigne

                Case rTypeLine.Ligne

                    oLine = New Autodesk.AutoCAD.DatabaseServices.Line(ptIns, pX)
                    ' Each line is appended and also kept in newEnts, so it can be registered with
                    ' the transaction once all entities exist.
                    rectangles.Add(modelSpace.AppendEntity(oLine)) : newEnts.Add(oLine)
                    oLine = New Autodesk.AutoCAD.DatabaseServices.Line(pX, pXY)
                    rectangles.Add(modelSpace.AppendEntity(oLine)) : newEnts.Add(oLine)
                    oLine = New Autodesk.AutoCAD.DatabaseServices.Line(pXY, pY)
                    rectangles.Add(modelSpace.AppendEntity(oLine)) : newEnts.Add(oLine)
                    oLine = New Autodesk.AutoCAD.DatabaseServices.Line(pY, ptIns)
                    rectangles.Add(modelSpace.AppendEntity(oLine)) : newEnts.Add(oLine)

                Case rTypeLine.Polyline

                    Dim plRect As New Polyline
                    ' Each vertex is inserted at index 0, so the final order is pY, pXY, pX,
                    ' ptIns. Closed adds the segment back to the first vertex.
                    plRect.AddVertexAt(0, ptIns.Convert2d(New Plane), 0, 0, 0)
                    plRect.AddVertexAt(0, pX.Convert2d(New Plane), 0, 0, 0)
                    plRect.AddVertexAt(0, pXY.Convert2d(New Plane), 0, 0, 0)
                    plRect.AddVertexAt(0, pY.Convert2d(New Plane), 0, 0, 0)
                    plRect.Closed = True
                    rectangles.Add(modelSpace.AppendEntity(plRect)) : newEnts.Add(plRect)

            End Select

            ' Registering every appended entity before Commit is what makes them persist in the
            ' drawing.
            For Each Xent As Entity In newEnts
                tr.AddNewlyCreatedDBObject(Xent, True)
            Next

            tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Clearing the ids makes the caller skip the rotation. Disposing the uncommitted
            ' transaction in Finally discards the appended entities.
            rectangles.Clear()
            MessageBox.Show("Erreur lors de la création d'un rectangle" & vbCrLf & ex.Message, "Création d'un rectangle", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            tr.Dispose()
        End Try

        Return rectangles

    End Function

End Class
