Option Compare Text

Public Class CsMain
    <STAThread()>
    Shared Sub Main()
        Console.WriteLine()
        Dim args() As String = Environment.GetCommandLineArgs()
        Console.WriteLine("GetCommandLineArgs: {0}", String.Join(", ", args))

        ' Contains below is the LINQ extension with ordinal equality, so Option Compare Text does
        ' not apply and the switch must match /Pinsert exactly, case included.
        Dim cmdArgs() As String = GetCommandLineArgs()

        Dim strFilePath As String = GetXmlDatasPath()
        If strFilePath <> String.Empty AndAlso cmdArgs.Contains("/Pinsert") AndAlso IO.File.Exists(IO.Path.Combine(strFilePath, "Pinsert.xml")) Then
            With New CFImportXmlDatas
                .XmlDataPath = strFilePath
                .ShowDialog()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Tries four UserDataCache folders in turn: under the installed program location, under the
    ''' application path, next to the executing assembly, then under a path read from the registry.
    ''' The first that exists wins. If none exists, the last candidate is still returned, so callers
    ''' check for the file themselves.
    ''' </summary>
    Public Shared Function GetXmlDatasPath() As String
        Dim ListeDeVersionCvsPinsert As New List(Of String)(New String() {"2025.00.00", ""})
        'AppPath : ..\SELREVEL\2024.00.00\UserDataCache
        Dim strResult As String = IO.Path.Combine(MelviBex.CsRegistreAppInstalled.GetProgramInstalled("SELREVEL", ListeDeVersionCvsPinsert), "UserDataCache")
        Dim bPathNameOk As Boolean = IO.Directory.Exists(strResult)
        If Not bPathNameOk Then
            ' appPath : ..\UserDataCache
            strResult = IO.Path.Combine(MelviBex.CsFileFolder.GetAppPath(), "UserDataCache")
            bPathNameOk = IO.Directory.Exists(strResult)
        End If

        If Not bPathNameOk Then
            ' appPath : ..\UserDataCache
            strResult = IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "UserDataCache")
            bPathNameOk = IO.Directory.Exists(strResult)
        End If

        If Not bPathNameOk Then
            Dim AppPathLocal As String = MelviBex.CsRegistre.GetRegSZ(MelviBex.CsRegistre.GetRootKeyApplication("AppSupportLocal"), "SSAPPLICATION", "AppSupportLocal", String.Empty, False)
            ' appPath : ..\UserDataCache
            strResult = IO.Path.Combine(AppPathLocal, "UserDataCache")
            bPathNameOk = IO.Directory.Exists(strResult)
        End If

        Return strResult
    End Function

    ''' <summary>
    ''' Splits the raw argument text on single spaces. Two spaces in a row yield an empty entry, a
    ''' quoted argument containing spaces is broken apart, and an empty command line gives one empty
    ''' string.
    ''' </summary>
    Public Shared Function GetCommandLineArgs() As String()
        Const sCommandLineChar As String = " "
        Return Command.Split(sCommandLineChar.ToCharArray)
    End Function


End Class
