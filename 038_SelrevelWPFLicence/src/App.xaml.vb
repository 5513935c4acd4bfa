' Starts the program as a single instance and chooses its first window. A named mutex is created
' already owned, and if another process created it first, this one exits at once. An "/About"
' argument, matched case-insensitively under Option Compare Text, opens only the about window;
' otherwise the main licence window opens centred.
Option Compare Text

Imports System.Reflection
Imports System.Windows
Imports System.Windows.Media.Animation

Class App

    ' Held for the lifetime of the application so the named mutex stays open.
    Private mutex As System.Threading.Mutex

    <STAThread>
    Private Sub App_Startup(sender As Object, e As StartupEventArgs)

        Dim createNew As Boolean
        mutex = New System.Threading.Mutex(True, "504bf4e2-9c92-4ed9-bbfc-fa5733a2baf8", createNew)
        If Not createNew Then Environment.Exit(0)

        'si passage de parametres,ici ouverture about box
        Dim openAboutBox As Boolean = False
        For index = 0 To e.Args.Length - 1
            If e.Args(index) = "/About" Then openAboutBox = True
        Next

        If openAboutBox Then

            OpenAbout()

        Else

            Dim main As New MainLicence With {
                .WindowStartupLocation = WindowStartupLocation.CenterScreen,
                .ShowInTaskbar = True
            }
            main.Show()

        End If

        ' Gives up ownership only; the field keeps the handle open, so the name still exists and
        ' later launches still exit.
        mutex.ReleaseMutex()

    End Sub

    Private Sub OpenAbout()

        Dim ExecuteAssembly As Assembly = System.Reflection.Assembly.GetExecutingAssembly
        Dim AssemblyInfo As New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(ExecuteAssembly)

        Dim formInfos As New AboutApp(MelviBex.TypeAddin.None, MelviBex.TypeLicence.Demo, String.Empty, True, Nothing, False) With {
            .ApplicationTitle = "",
            .ParentAssembyInfos = AssemblyInfo,
            .EnabledBtnLicenseManager = False,
            .Topmost = True
        }
        formInfos.Show()

    End Sub

End Class
