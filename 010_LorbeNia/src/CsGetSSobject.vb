' Asks the user to pick one entity in the active drawing and, inside a single transaction, looks
' for an extension dictionary on it with an entry named SS_SYM_XRECORD, then opens that entry as
' an Xrecord. A cancelled or failed pick returns ObjectId.Null at once. Otherwise the transaction
' is committed and the function returns the value held in SSobjectId.
Imports System
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Public Class CsGetSSobject
    Public Const XRECORD_INDEX_OBJECTTYPE As Integer = 40

    Public Shared Function GetSSobjectType(StrPrompt As String, ObjectType As String) As ObjectId
        Dim SSobjectId As ObjectId
        Dim db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' One transaction covers every object opened below, and the Finally block disposes it on
        ' every path.
        Dim trans As Transaction = db.TransactionManager.StartTransaction()
        Try
            Dim ent As PromptEntityOptions = New PromptEntityOptions(StrPrompt)
            Dim entres As PromptEntityResult = ed.GetEntity(ent)

            If (entres.Status = PromptStatus.OK) Then
                Dim ent2 As Entity = DirectCast(trans.GetObject(entres.ObjectId, OpenMode.ForRead, False), Entity)
                If ent2.ExtensionDictionary.IsValid Then
                    Dim mdict As DBDictionary = DirectCast(trans.GetObject(ent2.ExtensionDictionary, OpenMode.ForWrite, False), DBDictionary)
                    If mdict.GetAt("SS_SYM_XRECORD").IsValid Then
                        Dim Xr As Xrecord = DirectCast(trans.GetObject(mdict.GetAt("SS_SYM_XRECORD"), OpenMode.ForRead), Xrecord)
                        If Not Xr.Data Is Nothing AndAlso Xr.Data.AsArray().Length > 0 Then
                        End If
                    End If
                End If
            Else
                ' Returning here skips Commit, but the Finally block still disposes the
                ' transaction started above.
                Return ObjectId.Null
            End If
            trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' An AutoCAD exception while opening the entity, dictionary or Xrecord abandons all
            ' reads, and the function falls through to return SSobjectId.
            trans.Abort()
        Finally
            If Not (trans Is Nothing) Then trans.Dispose()
        End Try
        Return SSobjectId
    End Function

End Class
