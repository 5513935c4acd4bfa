' Allows only one running instance: startup creates a named system mutex, and only the process
' that created it opens the main window.
Imports System.Threading
Imports System.Windows

''' <summary>
''' Logique d'interaction pour Application.xaml
''' </summary>
Partial Public Class App

    Private m_Mutex As Mutex

    <STAThread>
    Private Sub App_Startup(sender As Object, e As StartupEventArgs)

        Dim hasHandle As Boolean = False

        m_Mutex = New Mutex(True, "62546352-ae38-4484-a9aa-365f4307f9d6", hasHandle)

        ' False means another process already created the mutex, so this process exits at once.
        If hasHandle = False Then
            Environment.Exit(0)
        Else

            Dim fen As New MainWindow()
            fen.Show()

        End If

        m_Mutex.ReleaseMutex()


    End Sub
End Class
