' Removes unused registered applications, layers and block definitions from an AutoCAD drawing
' database. Each method collects every record id of one symbol table and passes the collection to
' Database.Purge, which leaves in it only records nothing refers to. It then opens each remaining
' id for write and erases it inside one transaction that is committed at the end. The layer and
' block purges work on the active document under a document lock, report progress through the
' shared StatusBar event, and show a message box on any error.
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports acApp = Autodesk.AutoCAD.ApplicationServices
Imports acEd = Autodesk.AutoCAD.EditorInput
Imports acRtm = Autodesk.AutoCAD.Runtime
Imports acDbs = Autodesk.AutoCAD.DatabaseServices
Imports acGms = Autodesk.AutoCAD.Geometry
Imports acGra = Autodesk.AutoCAD.GraphicsInterface
Imports acWnd = Autodesk.AutoCAD.Windows
Imports MelviBex

Public Class CsAcPurge

#Region "Evenements"
    ''' <summary>
    ''' Handler signature for progress reports; in the shown raises the sender is Nothing.
    ''' </summary>
    Public Delegate Sub StatusBarEventHandler(sender As Object, e As LayerStatusBarEventArgs)

    ''' <summary>
    ''' Shared event, so subscribers get progress from every call without holding an instance; it is
    ''' raised once before the erase loop and once after each erased record.
    ''' </summary>
    Public Shared Event StatusBar As StatusBarEventHandler
#End Region

#Region "Metodes Publics"

    ''' <summary>
    ''' Returns how many registered applications were erased, e.g. a table of 5 entries with 2 still
    ''' referenced gives 3.
    ''' </summary>
    Public Shared Function PurgeDatabase(ByVal db As Database) As Integer
        Dim purgecount As Integer = 0
        Using acTrans As Transaction = db.TransactionManager.StartTransaction
            Dim FullList As ObjectIdCollection = New ObjectIdCollection 'The full complete list of items in the table
            Dim acRegAppTbl As RegAppTable
            acRegAppTbl = acTrans.GetObject(db.RegAppTableId, OpenMode.ForRead)
            For Each tblId As ObjectId In acRegAppTbl
                ' Only valid ids are gathered, so Purge and GetObject never receive an invalid
                ' one.
                If tblId.IsValid = True Then
                    FullList.Add(tblId)
                End If
            Next

            ' Purge drops still-referenced ids from FullList in place, so the loop below only
            ' erases records that are safe to remove from the table's point of view.
            db.Purge(FullList)
            Dim acCurDb As Editor
            ' Names are written to the active document's editor even when db belongs to another
            ' drawing.
            acCurDb = acApp.Core.Application.DocumentManager.MdiActiveDocument.Editor()
            acCurDb.WriteMessage(vbCrLf & "Application registrées en cours de purge...")
            For Each Id As ObjectId In FullList
                Dim pObj As DBObject = acTrans.GetObject(Id, OpenMode.ForWrite)
                Dim acRegAppTblRec As RegAppTableRecord
                acRegAppTblRec = TryCast(pObj, RegAppTableRecord)
                If Not acRegAppTblRec Is Nothing Then
                    acCurDb.WriteMessage("""{0}"" ", acRegAppTblRec.Name)
                End If
                pObj.Erase()
            Next
            ' Counted after Purge has filtered the list, so this is the number erased, not the
            ' table size.
            purgecount = FullList.Count
            acTrans.Commit()
        End Using
        Return purgecount
    End Function


    Public Shared Sub PurgeLayers()
        Dim doc = acApp.Core.Application.DocumentManager.MdiActiveDocument
        Dim db = doc.Database
        Dim ed = doc.Editor
        Dim acTrans As Transaction = db.TransactionManager.StartTransaction
        Try
            ' The lock allows writing to the active drawing when the call does not come from a
            ' command that already locks it.
            Using adoc = acApp.Core.Application.DocumentManager.MdiActiveDocument.LockDocument
                Using acTrans
                    Dim acLyrTbl As LayerTable
                    acLyrTbl = acTrans.GetObject(db.LayerTableId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForRead)

                    Dim FullList As ObjectIdCollection = New ObjectIdCollection 'The full complete list of items in the table
                    For Each tblId As ObjectId In acLyrTbl
                        FullList.Add(tblId)
                    Next
                    ' The count given here is the whole layer table, taken before Purge filters
                    ' FullList.
                    Dim myMsg As New LayerStatusBarEventArgs(0, FullList.Count, "Purge les calques...")
                    RaiseEvent StatusBar(Nothing, myMsg)
                    db.Purge(FullList)
                    For Each objId As ObjectId In FullList
                        ' FullList now holds only layers Purge allowed, so each opens as a
                        ' LayerTableRecord for the conversion below.
                        Dim pObjLayer As DBObject = acTrans.GetObject(objId, Autodesk.AutoCAD.DatabaseServices.OpenMode.ForWrite)
                        Dim pTblRec As LayerTableRecord = pObjLayer
                        pTblRec.Erase(True)
                        ' The same args object is reused, so Value carries a running count of
                        ' erased records across the raises.
                        myMsg.Start = 0
                        myMsg.Value += 1
                        RaiseEvent StatusBar(Nothing, myMsg)
                    Next
                    ' Erasures only persist on Commit; if anything throws first, the transaction
                    ' is disposed uncommitted and all of this purge is undone.
                    acTrans.Commit()
                End Using
            End Using
        Catch ex As System.Exception
            ' Any failure lands here, so the user sees one generic message and no layer is
            ' removed.
            MessageBox.Show("Erreur lors de la purge des Calques !.", "PurgeLayers", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Public Shared Sub PurgeBlocks()
        Dim doc = acApp.Core.Application.DocumentManager.MdiActiveDocument
        Dim db = doc.Database
        Dim ed = doc.Editor
        Dim acTrans As Transaction = db.TransactionManager.StartTransaction
        Try
            Using adoc = acApp.Core.Application.DocumentManager.MdiActiveDocument.LockDocument
                Using acTrans
                    Dim acBlkTbl As BlockTable
                    acBlkTbl = acTrans.GetObject(db.BlockTableId, OpenMode.ForRead)

                    Dim FullList As ObjectIdCollection = New ObjectIdCollection 'The full complete list of items in the table
                    For Each tblId As ObjectId In acBlkTbl
                        FullList.Add(tblId)
                    Next
                    ' As with layers, the count is the full block table before Purge removes
                    ' referenced definitions.
                    Dim myMsg As New LayerStatusBarEventArgs(0, FullList.Count, "Purge les blocs...")
                    RaiseEvent StatusBar(Nothing, myMsg)
                    db.Purge(FullList)
                    For Each objId As ObjectId In FullList
                        Dim pObjBlock As DBObject = acTrans.GetObject(objId, OpenMode.ForWrite)
                        Dim pTblRec As BlockTableRecord = pObjBlock
                        pTblRec.Erase(True)
                        myMsg.Start = 0
                        myMsg.Value += 1
                        RaiseEvent StatusBar(Nothing, myMsg)
                    Next
                    ' Commit keeps every erased block definition at once; an earlier exception
                    ' discards them all.
                    acTrans.Commit()
                End Using
            End Using
        Catch ex As System.Exception
            MessageBox.Show("Erreur lors de la purge des blocs !.", "PurgeBlocks", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

End Class
