' Provides two model-space utilities: the LSTENT command writes the type name of every model-space
' entity to the command line, and SetScaleFactor scales every model-space entity about the origin.
' Both open the working database's block table and walk the model-space record inside one
' transaction. They commit on success, abort on an AutoCAD exception, and dispose the transaction
' in Finally.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Namespace SSAcApp
    Public Class CsEntities
        <CommandMethod("LSTENT")>
        Public Sub ListEntities()
            Dim pEdAc As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim pDbAc As Database = HostApplicationServices.WorkingDatabase
            Dim pDbTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = pDbAc.TransactionManager.StartTransaction()

            Try
                Dim pDbTabBlock As Autodesk.AutoCAD.DatabaseServices.BlockTable = pDbTrans.GetObject(pDbAc.BlockTableId, OpenMode.ForRead)
                Dim pDbTabBlockTblRec As BlockTableRecord = pDbTrans.GetObject(pDbTabBlock(BlockTableRecord.ModelSpace), OpenMode.ForRead)

                For Each lDbObjet As ObjectId In pDbTabBlockTblRec
                    ' Each id is opened read-only and cast to Entity. GetType().Name gives the
                    ' .NET class name, for example Line or Circle.
                    Dim lDbEntite As Entity = pDbTrans.GetObject(lDbObjet, OpenMode.ForRead, False)
                    pEdAc.WriteMessage(vbCrLf + "Entity Name : " + lDbEntite.GetType().Name)
                Next

                pDbTrans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                pEdAc.WriteMessage("Error ListEntities")
                pDbTrans.Abort()
            Finally
                ' Finally disposes the transaction after either Commit or Abort.
                pDbTrans.Dispose()
            End Try
        End Sub
        Public Shared Sub SetScaleFactor(Scale As Double)
            Dim pEdAc As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim pDbAc As Database = HostApplicationServices.WorkingDatabase
            Dim pDbTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = pDbAc.TransactionManager.StartTransaction()

            Try
                Dim pDbTabBlock As Autodesk.AutoCAD.DatabaseServices.BlockTable = pDbTrans.GetObject(pDbAc.BlockTableId, OpenMode.ForWrite)
                Dim pDbTabBlockTblRec As BlockTableRecord = pDbTrans.GetObject(pDbTabBlock(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                Dim tranMatrix As New Matrix3d
                Dim ptCen As New Point3d(0.0, 0.0, 0.0)
                ' This is uniform scaling about (0,0,0): with Scale 2, a point at (10,5,0) moves
                ' to (20,10,0) and every length doubles.
                tranMatrix = Matrix3d.Scaling(Scale, ptCen)

                For Each lDbObjet As ObjectId In pDbTabBlockTblRec
                    ' Each entity is transformed in place. An AutoCAD exception on any of them
                    ' aborts the transaction, so none stay scaled.
                    DirectCast(pDbTrans.GetObject(lDbObjet, OpenMode.ForWrite, False), Entity).TransformBy(tranMatrix)
                Next

                pDbTrans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                pEdAc.WriteMessage("Error SetScaleFactor")
                pDbTrans.Abort()
            Finally
                pDbTrans.Dispose()
            End Try
        End Sub
    End Class
End Namespace
