' Adds an LVW command that reads the working database's viewport table inside one transaction and
' writes each record's name to the active document's command line.
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Namespace SSAcApp
Public Class CsViewport
    <CommandMethod("LVW")>
    Public Sub ListViewPort()
        Dim acDb As Database = HostApplicationServices.WorkingDatabase
        Using acTr As Transaction = acDb.TransactionManager.StartTransaction
            Try
                Dim vptab As ViewportTable = acTr.GetObject(acDb.ViewportTableId, OpenMode.ForRead)
                If Not vptab Is Nothing Then
                    ' Every record is opened read-only, so the loop never changes the table.
                    For Each ObjID As ObjectId In vptab
                        Dim acObj As DBObject = acTr.GetObject(ObjID, OpenMode.ForRead)
                        Dim vpr As ViewportTableRecord = DirectCast(acObj, ViewportTableRecord)
                        If Not vpr Is Nothing Then
                            Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = Application.DocumentManager.MdiActiveDocument.Editor
                            ' The leading line break puts each name on its own line.
                            Ed.WriteMessage(vbCrLf & "Viewport Name : " & vpr.Name)
                        End If

                    Next

                End If
                ' Committing ends the read-only transaction; on an AutoCAD runtime exception it is
                ' aborted instead, and no message is written.
                acTr.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                acTr.Abort()
            End Try
        End Using

    End Sub
End Class
End Namespace
