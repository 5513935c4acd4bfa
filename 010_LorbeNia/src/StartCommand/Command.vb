' Defines the StartCommand1 command, which runs LAYER through the unmanaged acedCmd export while
' LAYERDLGMODE is temporarily 0, then restores the saved value and reports completion.
' acedInitDialog(True) is called just before acedCmd so that the command's dialog is requested.
Imports System.Runtime.InteropServices

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Namespace StartCommand
Public Class Command

    <DllImport("acad.exe", EntryPoint:="?acedInitDialog@@YAHH@Z", _
    CharSet:=CharSet.Unicode, CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function acedInitDialog(ByVal useDialog As Boolean) As Boolean

    End Function

    <DllImport("acad.exe", EntryPoint:="acedCmd", _
    CharSet:=CharSet.Unicode, CallingConvention:=CallingConvention.Cdecl)> _
    Public Shared Function acedCmd(ByVal resBuf As IntPtr) As Integer

    End Function

    <CommandMethod("StartCommand1")>
    Public Sub StartCommand1()
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ed.WriteMessage(vbLf & "Command Started ..." & vbLf)

        Dim InitParam As Short

        ' The previous value is saved so it can be restored once the LAYER call returns.
        InitParam = CType(Application.GetSystemVariable("LAYERDLGMODE"), Short)
        Application.SetSystemVariable("LAYERDLGMODE", 0)

        Using rb As New ResultBuffer
            ' The leading underscore selects the English command name whatever the language of the
            ' host.
            rb.Add(New TypedValue(CInt(Global.Autodesk.AutoCAD.Runtime.LispDataType.Text), "_LAYER"))
            acedInitDialog(True)
            acedCmd(rb.UnmanagedObject)
        End Using

        Application.SetSystemVariable("LAYERDLGMODE", InitParam)
        ed.WriteMessage(vbLf & "Command Continued ..." & vbLf)
    End Sub

End Class
End Namespace
