' Lets one copy of the application run: later copies find the named mutex existing and exit; the
' first sets its UI culture and shows the main window.
Imports System.Globalization
Imports System.Threading
Imports MelviBex
Imports System.Windows

Partial Public Class App

    Private Shared iMutex As Mutex

    <STAThread()> _
    Private Sub App_Startup(ByVal sender As Object, ByVal e As Windows.StartupEventArgs)
        Dim InstanceIsFirst As Boolean
        iMutex = New Mutex(True, "f93baf51-ecfd-4f28-83fc-ffa2e817b80c", InstanceIsFirst)

        If Not InstanceIsFirst Then
            Environment.Exit(0)
        Else
            Dim adi As String = CsFileFolder.GetAddInVersion()
            Dim Language As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSAPPLICATION", "Language", "", False)
            Thread.CurrentThread.CurrentUICulture = CultureInfo.GetCultureInfo(Language)

            Dim fenetre As New MainWindow()
            fenetre.Show()
        End If

        ' Only the first instance gets here; the shared field keeps the named mutex open after
        ' release.
        iMutex.ReleaseMutex()
    End Sub
End Class
