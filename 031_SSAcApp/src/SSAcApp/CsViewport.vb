' Defines the LVW command, which writes the name of each viewport table record in the working
' database to the active document's command line.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Namespace SSAcApp
Public Class CsViewport

    <CommandMethod("LVW")>
    Public Sub ListViewPort()
        Dim cdb As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = cdb.TransactionManager.StartTransaction
        Try
            Dim cvpTbl As ViewportTable = trans.GetObject(cdb.ViewportTableId,
                                    OpenMode.ForRead)
            If cvpTbl IsNot Nothing Then
                For Each id As ObjectId In cvpTbl
                    Dim cvpTblRec As ViewportTableRecord = trans.GetObject(id, OpenMode.ForRead)
                    If cvpTblRec IsNot Nothing Then
                        Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & "Viewport Name : " & cvpTblRec.Name)
                    End If
                Next
            End If

            ' Nothing is modified, so Commit only ends the read; an AutoCAD runtime exception
            ' aborts instead, and Finally disposes the transaction on both paths.
            trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
    End Sub
End Class
End Namespace
