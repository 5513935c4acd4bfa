' Turns highlighting on or off for a set of drawing entities, given either as a collection of
' handle values or as an ObjectIdCollection. Both overloads open each entity for write in one
' transaction and call Highlight or Unhighlight on it, then commit and refresh the screen. A
' Nothing collection does nothing beyond starting and disposing the transaction.
Imports Autodesk.AutoCAD.EditorInput

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices

Public Class CsSelectionSet
    Public Shared Sub SetHighlight(HandleColl As Collection, Unhighlight As Boolean)
        Dim e_Ed As Autodesk.AutoCAD.EditorInput.Editor = _
            Application.DocumentManager.MdiActiveDocument.Editor
        Dim oDb As Autodesk.AutoCAD.DatabaseServices.Database = _
            Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim oTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = _
            oDb.TransactionManager.StartTransaction()
        Try
            If Not (HandleColl Is Nothing) Then
                ' Only this overload calls Regen before the loop; the ObjectId overload goes
                ' straight to highlighting.
                e_Ed.Regen()
                Dim i_Im As Object
                For Each i_Im In HandleColl
                    Dim h_Hd As Autodesk.AutoCAD.DatabaseServices.Handle = _
                        New Autodesk.AutoCAD.DatabaseServices.Handle(i_Im)
                    ' Each handle value is turned into a Handle and resolved to an ObjectId in the
                    ' working database, passing False so that no object is created for it.
                    Dim io_Obj As Autodesk.AutoCAD.DatabaseServices.Entity = _
                     oTrans.GetObject(oDb.GetObjectId(False, h_Hd, 0), _
                                       OpenMode.ForWrite, False)
                    If Unhighlight Then
                        io_Obj.Unhighlight()
                    Else
                        io_Obj.Highlight()
                    End If
                Next
                ' If any entity fails, the empty Catch swallows the AutoCAD exception and Commit
                ' and UpdateScreen are skipped. The Finally block then disposes the uncommitted
                ' transaction.
                oTrans.Commit()
                e_Ed.UpdateScreen()
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        Finally
            If Not (oTrans Is Nothing) Then oTrans.Dispose()
        End Try
    End Sub

    Public Shared Sub SetHighlight(ObjectIds As ObjectIdCollection, Unhighlight As Boolean)
        Dim e_Ed As Autodesk.AutoCAD.EditorInput.Editor = _
            Application.DocumentManager.MdiActiveDocument.Editor
        Dim oTrans As Autodesk.AutoCAD.DatabaseServices.Transaction = _
            HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Try
            If Not (ObjectIds Is Nothing) Then
                Dim o_id As ObjectId
                For Each o_id In ObjectIds
                    Dim io_Obj As Autodesk.AutoCAD.DatabaseServices.Entity = _
                     oTrans.GetObject(o_id, _
                                       OpenMode.ForWrite, False)
                    If Unhighlight Then
                        io_Obj.Unhighlight()
                    Else
                        io_Obj.Highlight()
                    End If
                Next
                ' As in the handle overload, an AutoCAD exception in the loop skips this commit
                ' and the screen update.
                oTrans.Commit()
                e_Ed.UpdateScreen()
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        Finally
            If Not (oTrans Is Nothing) Then oTrans.Dispose()
        End Try
    End Sub
End Class
