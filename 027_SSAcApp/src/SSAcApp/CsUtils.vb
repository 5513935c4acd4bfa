' Shared helpers that show OK-only message boxes with an information or error icon, plus a binding
' to a native AutoCAD function.
Namespace SSAcApp
Public Class CsUtils


#Region "Méthodes Shared"
    Public Shared Sub InfoMessage(ByVal message As String, ByVal caption As String)
        System.Windows.Forms.MessageBox.Show(message, caption, MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
    End Sub

    Public Shared Sub ErrorMessage(ByVal message As String, ByVal caption As String)
        System.Windows.Forms.MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' P/Invoke binding to an acad.exe export using stdcall; calls go to the native function, so
    ''' the empty body never runs.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("acad.exe", CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall, EntryPoint:="?acedShowDrawingStatusBars@@YAHH@Z")> _
    Public Shared Function ShowDrawingStatusBars(ByVal show As Boolean) As Boolean
    End Function
#End Region

End Class
End Namespace
