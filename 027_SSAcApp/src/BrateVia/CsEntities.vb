' Two model-space utilities on the working database. The LSTENT command prints the runtime type
' name of each model-space entity to the active editor. SetScaleFactor scales each model-space
' entity about the origin. Both methods do their work in one transaction: they commit on success,
' or print a message and abort on an exception.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Namespace BrateVia
Public Class CsEntities

    ''' <summary>
    ''' The attribute registers this method as the AutoCAD command LSTENT.
    ''' </summary>
    <CommandMethod("LSTENT")> _
    Public Sub ListEntities()

        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Cdb As Database = HostApplicationServices.WorkingDatabase

        Using Tr As Transaction = Cdb.TransactionManager.StartTransaction

            Try
                Dim Bt As BlockTable = Tr.GetObject(Cdb.BlockTableId, OpenMode.ForRead)
                Dim BtRec As BlockTableRecord = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForRead)

                For Each Id As ObjectId In BtRec
                    Dim Ent As Entity = Tr.GetObject(Id, OpenMode.ForRead, False)
                    Ed.WriteMessage(vbCrLf & "Entity Name : " & Ent.GetType().Name)
                Next
                Tr.Commit()
            Catch Ex As Exception
                Ed.WriteMessage("Error ListEntities")
                Tr.Abort()
            End Try

        End Using

    End Sub

    Public Shared Sub SetScaleFactor(ByVal Scale As Double)

        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Cdb As Database = HostApplicationServices.WorkingDatabase

        Using Tr As Transaction = Cdb.TransactionManager.StartTransaction

            Try
                Dim Bt As BlockTable = Tr.GetObject(Cdb.BlockTableId, OpenMode.ForWrite)
                Dim BtRec As BlockTableRecord = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                Dim MsMatrix As New Matrix3d
                Dim MsCenter As New Point3d(0, 0, 0)

                ' Uniform scaling about the origin. With Scale 2, a point at (3,4,0) moves to
                ' (6,8,0). With Scale 1, entities keep their geometry.
                MsMatrix = Matrix3d.Scaling(Scale, MsCenter)

                For Each Id As ObjectId In BtRec
                    ' Each entity is opened for write so that TransformBy can change it in place.
                    Dim Ent As Entity = Tr.GetObject(Id, OpenMode.ForWrite, False)
                    Ent.TransformBy(MsMatrix)
                Next
                Tr.Commit()
            Catch Ex As Exception
                Ed.WriteMessage("Error SetScaleFactor")
                ' The abort discards every transform already applied in this loop, so a failure
                ' partway through leaves model space unscaled.
                Tr.Abort()
            End Try

        End Using

    End Sub

End Class
End Namespace
