' Shared helpers: a native status-bar function imported from acad.exe and two message-box wrappers
' that differ only in their icon.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Namespace SSAcApp
Public Class CsUtils
    ''' <summary>
    ''' Bound by its exported entry point; the empty body only declares the signature, and calls run
    ''' the native function.
    ''' </summary>
    <DllImport("acad.exe", EntryPoint:="?acedShowDrawingStatusBars@@YAHH@Z", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function ShowDrawingStatusBars(ByVal show As Boolean) As Boolean
    End Function

#Region "Méthodes Messages"
    Public Shared Sub InfoMessage(ByVal message As String, ByVal caption As String)
        MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Shared Sub ErrorMessage(ByVal message As String, ByVal caption As String)
        MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
#End Region

End Class
End Namespace
