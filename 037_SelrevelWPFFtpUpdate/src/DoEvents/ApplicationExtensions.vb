' Adds a DoEvents extension that pumps the WPF dispatcher until queued work of higher priority
' than Background has run, then returns.
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.Windows.Threading

Namespace DoEvents
Public Module ApplicationExtensions

    Private Delegate Sub ExitFrameHandler(frame As DispatcherFrame)

    <Extension()> _
    Public Sub DoEvents(ByVal Application As Application)
        Dim frame As New DispatcherFrame
        Dim curDispatcher As Dispatcher

        ' Capture the current dispatcher
        curDispatcher = Dispatcher.CurrentDispatcher
        ' Continue processing events until frame.Continue = False
        curDispatcher.BeginInvoke(DispatcherPriority.Background, New ExitFrameHandler(Sub(frm As DispatcherFrame)
                                                                                          ' This runs only after those higher-priority items
                                                                                          ' have been processed, which ends the nested loop.
                                                                                          frm.Continue = False
                                                                                      End Sub), frame)

        ' Runs a nested message loop that blocks here until the Background callback above clears
        ' frame.Continue.
        Dispatcher.PushFrame(frame)
    End Sub

End Module
End Namespace
