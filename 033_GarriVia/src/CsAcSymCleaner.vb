' Defines AutoCAD commands that normalise a drawing's symbols by running shared cleanup steps in a
' fixed order: variables, purge, layers, linetypes, a block step, then a pass over all entities
' and a regen. The block step is either the generic one or a source-specific rewrite of model
' space that erases, relayers or replaces entities by their layer name, all inside one transaction
' that is rolled back on an AutoCAD exception. A dialog command repeats its dialog until OK or
' Cancel, letting the user pick objects in between. Another command swaps a pipe block for plain
' geometry. With Option Compare Text, every layer and block name match below ignores case.
Option Compare Text

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports LorbeNia
Imports SSAcAppInterop
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Class CsAcSymCleaner

    ''' <summary>
    ''' Whole-drawing cleanup with all four entity options fixed to True; it returns at once when
    ''' the licence manager reports no licence. The entity pass runs last, after layers, linetypes
    ''' and blocks, and the regen makes the display reflect the changes.
    ''' </summary>
    <CommandMethod("SSPURGESYM")> Public Shared Sub PurgeSym()

        If CsAcAppTools.AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicenceFound Then Exit Sub

        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Call CsLayers.SetCurLayerName("0", 7)

        Dim ModEntity As Boolean = True
        Dim ModRefBlocks As Boolean = True
        Dim ModLineWidth As Boolean = True
        Dim ModPolyLignes As Boolean = True

        CsSymCommun.SetComVariables()
        SSAcInterop.CsAcApplication.SetComPurgeAll(True)
        CsSymCommun.SetComLayers()
        CsSymCommun.SetComLineType()
        CsSymCommun.SetComBlocks()
        CsSymCommun.SetComAllEntity(ModEntity, ModRefBlocks, ModLineWidth, ModPolyLignes)

        ed.Regen()

    End Sub

    ''' <summary>
    ''' Same sequence as PurgeSym, except that the generic block step is replaced by SetComTeam's
    ''' rewrite of TEAM-* layers, which runs before the entity pass.
    ''' </summary>
    <CommandMethod("SSPURGESYMTEAM")> Public Shared Sub PurgeSymTeam()

        If CsAcAppTools.AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicenceFound Then Exit Sub

        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Call CsLayers.SetCurLayerName("0", 7)

        Dim ModEntity As Boolean = True
        Dim ModRefBlocks As Boolean = True
        Dim ModLineWidth As Boolean = True
        Dim ModPolyLignes As Boolean = True

        CsSymCommun.SetComVariables()
        SSAcInterop.CsAcApplication.SetComPurgeAll(True)
        CsSymCommun.SetComLayers()
        CsSymCommun.SetComLineType()
        Call SetComTeam()

        CsSymCommun.SetComAllEntity(ModEntity, ModRefBlocks, ModLineWidth, ModPolyLignes)

        ed.Regen()

    End Sub
    ''' <summary>
    ''' Opens model space for write and visits each entity once, dispatching on its layer name.
    ''' Entities on TEAM-AXE move to SSYM_AXES with the SSAXE linetype at scale 0.2, and entities on
    ''' TEAM-INSP and TEAM-MAS are erased. Nothing is committed unless the whole loop finishes.
    ''' </summary>
    Private Shared Sub SetComTeam()
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Try
                Dim acBlkTbl As BlockTable
                acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForWrite)
                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                Dim acObjId As ObjectId
                Dim acEnt As Entity
                For Each acObjId In acBlkTblRec
                    acEnt = acTrans.GetObject(acObjId, OpenMode.ForWrite, False)
                    Select Case acEnt.Layer
                        Case "TEAM-AXE"
                            acEnt.Layer = "SSYM_AXES"
                            acEnt.Linetype = "SSAXE"
                            acEnt.LinetypeScale = 0.2
                        ' VB cases do not fall through, so TEAM-BODY, TEAM-DET1 and TEAM-TXT match
                        ' here and leave the entity untouched, as does any layer that is not
                        ' listed.
                        Case "TEAM-BODY"
                        Case "TEAM-DET1"
                        Case "TEAM-INSP"
                            acEnt.Erase()
                        Case "TEAM-MAS"
                            acEnt.Erase()
                        Case "TEAM-TXT"

                    End Select
                Next
                acTrans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ' An AutoCAD exception anywhere in the loop discards every change made so far, and
                ' its message is written to the command line rather than rethrown.
                acTrans.Abort()
                Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbLf & ex.Message)
            End Try
        End Using
    End Sub


    ''' <summary>
    ''' Same sequence as PurgeSymTeam, with SetComGeberit handling the Geberit layers in place of
    ''' the TEAM-* rewrite.
    ''' </summary>
    <CommandMethod("SSPURGESYMGEBERIT")> Public Shared Sub PurgeSymGeberit()

        If CsAcAppTools.AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicenceFound Then Exit Sub

        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Call CsLayers.SetCurLayerName("0", 7)

        Dim ModEntity As Boolean = True
        Dim ModRefBlocks As Boolean = True
        Dim ModLineWidth As Boolean = True
        Dim ModPolyLignes As Boolean = True

        CsSymCommun.SetComVariables()
        SSAcInterop.CsAcApplication.SetComPurgeAll(True)
        CsSymCommun.SetComLayers()
        CsSymCommun.SetComLineType()
        Call SetComGeberit()

        CsSymCommun.SetComAllEntity(ModEntity, ModRefBlocks, ModLineWidth, ModPolyLignes)

        ed.Regen()

    End Sub
    ''' <summary>
    ''' Rewrites model space in one transaction. Entities on six listed layers are erased, GEB-AXE
    ''' goes to SSYM_AXES with SSAXE at scale 0.2, and GEB-KONTUR-A goes to layer 0. Surviving
    ''' insertion-point block references are then swapped for plain points.
    ''' </summary>
    Private Shared Sub SetComGeberit()
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Try
                Dim acBlkTbl As BlockTable
                acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForWrite)
                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                Dim acObjId As ObjectId
                Dim acEnt As Entity
                For Each acObjId In acBlkTblRec
                    acEnt = acTrans.GetObject(acObjId, OpenMode.ForWrite, False)
                    Select Case acEnt.Layer
                        Case "Arbeitspunkt(DIN)"
                            acEnt.Erase()
                        Case "GEB-VERDECKT"
                            acEnt.Erase()
                        Case "GEB-AXE"
                            acEnt.Layer = "SSYM_AXES"
                            acEnt.Linetype = "SSAXE"
                            acEnt.LinetypeScale = 0.2
                        Case "GEB-SYMMETRIE"
                            acEnt.Erase()
                        Case "GEB-KONTUR-A"
                            acEnt.Layer = "0"
                        Case "GEB-ART-NR"
                            acEnt.Erase()
                        Case "GEB-BEZUG"
                            acEnt.Erase()
                        Case "GEB-TEXT"
                            acEnt.Erase()
                    End Select
                    ' The IsErased test skips block references that the layer rules above have
                    ' just erased. For example, an Einfügepunkt reference on GEB-TEXT is erased
                    ' and gets no marker, while the same reference on GEB-KONTUR-A is moved to
                    ' layer 0 and then replaced.
                    If TypeOf (acEnt) Is BlockReference AndAlso Not acEnt.IsErased Then
                        Dim B As BlockReference = acTrans.GetObject(acEnt.ObjectId, OpenMode.ForWrite, False)
                        ' Matching uses the dynamic-block name from CsDynBlocks.GetDynBlocName
                        ' rather than the reference's own Name.
                        Select Case CsDynBlocks.GetDynBlocName(B)
                            Case "Einfügepunkt"
                                Dim DbPt As DBPoint = Nothing
                                ' A point at the reference's insertion position is placed on
                                ' SSYM_MARQUES, added to model space and registered with the
                                ' transaction before the reference is erased. On rollback, neither
                                ' change survives.
                                Dim NewDbPt As DBPoint = New DBPoint(B.Position)
                                NewDbPt.Layer = "SSYM_MARQUES"
                                DbPt = NewDbPt
                                acBlkTblRec.AppendEntity(DbPt)
                                acTrans.AddNewlyCreatedDBObject(DbPt, True)
                                B.Erase()
                        End Select
                    End If
                Next
                acTrans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                acTrans.Abort()
                Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbLf & ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Shows the cleaner dialog in a loop. Retry lets the user pick objects and then reopens the
    ''' dialog. OK runs the cleanup and ends the loop, Cancel ends it with no change, and any other
    ''' result reopens the dialog.
    ''' </summary>
    <CommandMethod("SSYMCLEANER")> Public Shared Sub PurgeSymDlg()
        If CsAcAppTools.AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicenceFound Then Exit Sub

        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Dim CdlSymCleaner As New CFAcSymCleaner
        With CdlSymCleaner

            Do

                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(CdlSymCleaner)
                Select Case .DialogResult


                    Case DialogResult.OK

                        ' REGENMODE is saved and set to 0 while the cleanup runs, then restored
                        ' after the single explicit Regen at the end.
                        Dim OldRegenModeVal As Integer = CInt(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("REGENMODE"))
                        Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("REGENMODE", 0)
                        ' With AllDrawing, the whole-drawing sequence runs, purging only if
                        ' PurgeAll is set, and before the layers. Otherwise only the entities in
                        ' ObjectIdColl go through SetSymCleaner, and the optional purge runs last.
                        ' In both paths the four entity flags come from the dialog instead of
                        ' being fixed to True.
                        If .AllDrawing Then
                            Call CsLayers.SetCurLayerName("0", 7)
                            CsSymCommun.SetComVariables()
                            If .PurgeAll Then SSAcInterop.CsAcApplication.SetComPurgeAll(False)
                            CsSymCommun.SetComLayers()
                            CsSymCommun.SetComLineType()
                            CsSymCommun.SetComBlocks()
                            CsSymCommun.SetComAllEntity(.ModEntity, .ModRefBlocks, .ModLineWidth, .ModPolylignes)
                        Else
                            CsSymCommun.SetComLayers()
                            CsSymCommun.SetComLineType()
                            CsSymCommun.SetComBlocks()
                            CsSymCommun.SetSymCleaner(.ObjectIdColl, .ModEntity, .ModRefBlocks, .ModLineWidth, .ModPolylignes)
                            If .PurgeAll Then SSAcInterop.CsAcApplication.SetComPurgeAll(False)
                        End If
                        ed.Regen()
                        Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("REGENMODE", OldRegenModeVal)


                    Case DialogResult.Retry

                        ' The picked ids are stored on the dialog so that a later OK can use them,
                        ' and SelResult is set to eCancel before the dialog is shown again.
                        .ObjectIdColl = CsGetEntity.GetSelection("Choix des objets :")
                        .SelResult = AcSelResult.eCancel

                End Select
            Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel
        End With
    End Sub
    ''' <summary>
    ''' Replaces each SSTuyauK block reference in model space with a closed rectangle and a centre
    ''' line that take their size and rotation from it, then erases the reference. All changes share
    ''' one transaction and are rolled back together on an AutoCAD exception.
    ''' </summary>
    <CommandMethod("SSREPLACETUYAUK")> Public Shared Sub SetReplaceTuyauK()
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
            Try
                ' Called once before the loop; its Boolean result decides whether every new centre
                ' line gets the SSAXE linetype.
                Dim TypLigPresence As Boolean = CsSymCommun.SetSSAxeLineType()
                Dim acBlkTbl As BlockTable
                acBlkTbl = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForWrite)
                Dim acBlkTblRec As BlockTableRecord
                acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                Dim acObjId As ObjectId
                Dim acEnt As Entity
                For Each acObjId In acBlkTblRec
                    acEnt = acTrans.GetObject(acObjId, OpenMode.ForWrite, False)

                    If TypeOf (acEnt) Is BlockReference Then

                        Dim B As BlockReference = acEnt
                        Select Case B.Name
                            Case "SSTuyauK"

                                Dim Angle As Double = B.Rotation
                                ' The four calls step Y/2 at rotation+90°, X at rotation, Y at
                                ' rotation−90° and X at rotation−180°, using the X scale as length
                                ' and the Y scale as width. With rotation 0, X=10 and Y=2 the
                                ' steps are 1 up, 10 along, 2 down and 10 back, tracing a 10 by 2
                                ' rectangle centred on the axis from the insertion point.
                                Dim Pt1 As Point3d = CsGeometrie.PolarPoint(B.Position, B.ScaleFactors.Y / 2, Angle + Math.PI / 2)
                                Dim Pt2 As Point3d = CsGeometrie.PolarPoint(Pt1, B.ScaleFactors.X, Angle)
                                Dim Pt3 As Point3d = CsGeometrie.PolarPoint(Pt2, B.ScaleFactors.Y, Angle - Math.PI / 2)
                                Dim Pt4 As Point3d = CsGeometrie.PolarPoint(Pt3, B.ScaleFactors.X, Angle - Math.PI)

                                Dim AcPol As New Polyline
                                ' Each vertex is inserted at index 0, so the stored order is Pt4,
                                ' Pt3, Pt2, Pt1, which closes into the same rectangle. Convert2d
                                ' with a default Plane projects onto the world XY plane and drops
                                ' Z.
                                AcPol.AddVertexAt(0, Pt1.Convert2d(New Plane), 0, 0, 0)
                                AcPol.AddVertexAt(0, Pt2.Convert2d(New Plane), 0, 0, 0)
                                AcPol.AddVertexAt(0, Pt3.Convert2d(New Plane), 0, 0, 0)
                                AcPol.AddVertexAt(0, Pt4.Convert2d(New Plane), 0, 0, 0)
                                AcPol.Closed = True
                                ' Colour index 0 is ByBlock.
                                AcPol.ColorIndex = 0
                                acBlkTblRec.AppendEntity(AcPol)
                                acTrans.AddNewlyCreatedDBObject(AcPol, True)

                                Dim AcLine As Line
                                ' The centre line starts at the insertion point and runs a
                                ' distance X along the rotation, the rectangle's long axis. In the
                                ' example above it is 10 long at angle 0.
                                Dim Pt5 As Point3d = CsGeometrie.PolarPoint(B.Position, B.ScaleFactors.X, Angle)
                                AcLine = New Line(B.Position, Pt5)
                                If TypLigPresence Then
                                    AcLine.Linetype = "SSAXE"
                                    AcLine.LinetypeScale = 0.1
                                End If
                                AcLine.ColorIndex = 0
                                acBlkTblRec.AppendEntity(AcLine)
                                acTrans.AddNewlyCreatedDBObject(AcLine, True)

                                ' The reference is erased only after both replacement entities
                                ' have been added to the transaction.
                                B.Erase()

                        End Select
                    End If
                Next
                acTrans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                acTrans.Abort()
                Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbLf & ex.Message)
            End Try
        End Using
    End Sub
End Class
