' Turns a handle, given as text, a Long or a Handle, into an ObjectId of the current working
' database. Every overload looks it up without creating a missing entry, and returns ObjectId.Null
' when the input is empty or an exception is thrown.
Option Compare Text

Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports MelviBex

Public Class CsObjectId

    Public Shared Function HandleToObjectId(ByVal sHandle As String) As ObjectId
        Dim iDb As Database = HostApplicationServices.WorkingDatabase
        Try
            ' Trimming first means text of only spaces counts as empty and returns Null without
            ' any lookup.
            sHandle = sHandle.Trim
            If sHandle = "" Then Return ObjectId.Null
            ' The text is read as a hexadecimal number, so "1A2F" gives handle &H1A2F. Text that
            ' is not hexadecimal throws here and ends as Null.
            Dim objId As Handle = New Handle(Convert.ToInt64(sHandle, 16))
            Return iDb.GetObjectId(False, objId, 0)
        Catch ex As Exception
            Return ObjectId.Null
        End Try
    End Function
    Public Shared Function HandleToObjectId(ByVal Handle As Long) As ObjectId
        Dim iDb As Database = HostApplicationServices.WorkingDatabase
        Try
            ' A zero handle is treated as no handle and skips the lookup.
            If Handle = 0 Then Return ObjectId.Null
            Dim objId As Handle = New Handle(Handle)
            Return iDb.GetObjectId(False, objId, 0)
        Catch ex As Exception
            Return ObjectId.Null
        End Try
    End Function

    Public Shared Function HandleToObjectId(ByVal Handle As Handle) As ObjectId

        Dim iDb As Database = HostApplicationServices.WorkingDatabase

        Try

            ' This overload has no zero check, so any failure in the lookup itself ends as Null.
            Return iDb.GetObjectId(False, Handle, 0)

        Catch ex As Exception

            Return ObjectId.Null

        End Try

    End Function

End Class
