' Attaches and detaches external references by editing drawing databases. XrefInsertion and the
' SSAttachXref command read a host drawing into a side database, attach an xref to it, place a
' reference at the origin and save the host back over its own file. The SSDetachXref command
' passes the active drawing's database and a fixed xref name to a private overload, which detaches
' the matching nodes of the xref graph. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Autodesk.AutoCAD.DatabaseServices
Imports System.IO
Imports Autodesk.AutoCAD.Runtime

Public Class CsAcXrefs

    ''' <summary>
    ''' Attaches FromFile as an xref named xrefName to the drawing at ToFile. If either file is
    ''' missing, a message box reports it and the call ends without changes.
    ''' </summary>
    Public Sub XrefInsertion(ByVal FromFile As String, ByVal ToFile As String, ByVal xrefName As String)
        If File.Exists(FromFile) Then
            If Not File.Exists(ToFile) Then
                MessageBox.Show(ToFile & " does not exist", "Missing File", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                Dim OtherDb As New Database(False, True)
                ' The host drawing is read with no sharing, so it cannot be open elsewhere while
                ' it is edited and saved.
                OtherDb.ReadDwgFile(ToFile, FileOpenMode.OpenForReadAndWriteNoShare, True, "")
                Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
                Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
                Dim Trans As Transaction = Db.TransactionManager.StartTransaction
                Try
                    ' AttachXref creates the xref's block definition. The new BlockReference then
                    ' makes it visible in that drawing's current space.
                    Dim xrefId As ObjectId = OtherDb.AttachXref(FromFile, xrefName)
                    Dim otherBt As BlockTable = CType(Trans.GetObject(OtherDb.BlockTableId, OpenMode.ForRead, False), BlockTable)
                    Dim acBlkTblRec As BlockTableRecord = CType(Trans.GetObject(xrefId, OpenMode.ForWrite), BlockTableRecord)

                    ' Open the current space for write
                    Dim othercurDb As BlockTableRecord = CType(Trans.GetObject(OtherDb.CurrentSpaceId, OpenMode.ForWrite), BlockTableRecord)
                    Dim acBRef As New BlockReference(New Autodesk.AutoCAD.Geometry.Point3d(0, 0, 0), xrefId)
                    othercurDb.AppendEntity(acBRef)
                    Trans.AddNewlyCreatedDBObject(acBRef, True)
                    ' Commit the changes
                    Trans.Commit()
                    ' CloseInput loads the whole drawing into memory and releases the file, which
                    ' SaveAs needs in order to overwrite the same path it was read from.
                    OtherDb.CloseInput(True)
                    OtherDb.SaveAs(ToFile, DwgVersion.Current)
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    Ed.WriteMessage(vbLf & ex.Message)
                Finally
                    Trans.Dispose()
                    ' The side database is always closed and disposed, so the file is released
                    ' even when saving fails.
                    OtherDb.CloseInput(True)
                    OtherDb.Dispose()
                    OtherDb = Nothing
                End Try
            End If

        Else
            MessageBox.Show(FromFile & " does not exist", "Missing File", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Runs the same attach-and-save sequence as XrefInsertion on fixed paths. The reference is
    ''' placed in model space, and both the database and the transaction sit in Using blocks.
    ''' </summary>
    <CommandMethod("SSAttachXref")>
    Public Sub AttachXref()

        Dim xrefPath As String = "D:\XrefTest\XrefTest.dwg"
        Dim hostPath As String = "D:\XrefTest\HostTest.dwg"

        ' The xref takes the xref file's name without its extension.
        Dim xrefName As String = System.Io.Path.GetFileNameWithoutExtension(xrefPath)
        Using oDb As New Database(False, True)
        oDb.ReadDwgFile(hostPath, FileOpenMode.OpenForReadAndWriteNoShare, True, DBNull.Value.ToString)
        Using oTr As Transaction = oDb.TransactionManager.StartTransaction
            Try
                Dim oBt As BlockTable = oDb.BlockTableId.GetObject(OpenMode.ForRead)
                Dim oBTR As BlockTableRecord = oBt.Item(oBTR.ModelSpace).GetObject(OpenMode.ForWrite)

                ' Attach the Xref to the Model Space of the host
                Dim xrefId As ObjectId = oDb.AttachXref(xrefPath, xrefName)

                ' Insert the block.
                Dim br As New BlockReference(Autodesk.AutoCAD.Geometry.Point3d.Origin, xrefId)
                ' These are required now
                oBTR.AppendEntity(br)
                oTr.AddNewlyCreatedDBObject(br, True)
                oDb.CloseInput(True)
                oTr.Commit()
                oDb.SaveAs(hostPath, DwgVersion.Current)
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbLf & ex.Message)
            Finally
                oTr.Dispose()
            End Try
        End Using
        End Using

    End Sub

    ''' <summary>
    ''' Detaches the xref named XrefTest from the active drawing's database.
    ''' </summary>
    <CommandMethod("SSDetachXref")>
    Sub DetachXref()
        Dim db As Database
        db = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Database
        Dim xrefName As String = "XrefTest"
        DetachXref(db, xrefName)
    End Sub

    ''' <summary>
    ''' Detaches every xref whose name matches xrefName regardless of case. A node with an invalid
    ''' or erased record is skipped. A failed detach is printed without stopping the loop over the
    ''' remaining nodes.
    ''' </summary>
    Private Sub DetachXref(ByVal db As Database, ByVal xrefName As String)
        Using tr As Transaction = db.TransactionManager.StartOpenCloseTransaction()
            Try
                ' Passing True includes ghost nodes in the graph as well.
                Dim xg As XrefGraph = db.GetHostDwgXrefGraph(True)
                Dim cnt As Integer = xg.NumNodes
                For i As Integer = 0 To cnt - 1
                    Dim xNode As XrefGraphNode = xg.GetXrefNode(i)
                    If xNode.Name.ToLower = xrefName.ToLower Then
                        Dim nodeId As ObjectId = xNode.BlockTableRecordId
                        If (nodeId.IsValid) AndAlso Not (nodeId.IsErased) Then
                            Try
                                db.DetachXref(nodeId)
                            Catch detachEx As Autodesk.AutoCAD.Runtime.Exception
                                Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbLf & detachEx.Message)
                            End Try
                        End If
                    End If
                Next
                tr.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbLf & ex.Message)
                tr.Dispose()
            End Try
        End Using
    End Sub

End Class
