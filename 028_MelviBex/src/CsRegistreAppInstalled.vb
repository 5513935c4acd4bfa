Option Compare Text

Imports Microsoft.Win32

''' --
''' --    Programmes installés, lus dans les clés de désinstallation de Windows
''' --    (HKLM, HKLM WOW6432Node et HKCU ...\CurrentVersion\Uninstall).
''' --
Public Class CsRegistreAppInstalled

    ''' <summary>
    ''' The same uninstall path is read under both HKEY_LOCAL_MACHINE and HKEY_CURRENT_USER, so
    ''' per-user installs are listed too.
    ''' </summary>
    Private Const UNINSTALL_KEY As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
    ''' <summary>
    ''' On 64-bit Windows, 32-bit programs register under this WOW6432Node path, which is why it is
    ''' read as a separate source.
    ''' </summary>
    Private Const UNINSTALL_KEY_WOW As String = "SOFTWARE\WOW6432Node\Microsoft\Windows\CurrentVersion\Uninstall"

    ''' <summary>Un programme installé.</summary>
    Public Class InfoApp
        Public Property DisplayName As String = String.Empty
        Public Property DisplayVersion As String = String.Empty
        Public Property InstallLocation As String = String.Empty
        Public Property InstallDate As String = String.Empty
        Public Property Publisher As String = String.Empty
    End Class

    ''' <summary>
    ''' The registry is read again on every call, with nothing cached. Sources are read in list
    ''' order, and a program registered under several roots appears once per root.
    ''' </summary>
    Private Shared Function ReadInstalled() As List(Of InfoApp)
        Dim Result As New List(Of InfoApp)
        Dim Sources As New List(Of KeyValuePair(Of RegistryKey, String)) From {
            New KeyValuePair(Of RegistryKey, String)(Registry.LocalMachine, UNINSTALL_KEY),
            New KeyValuePair(Of RegistryKey, String)(Registry.LocalMachine, UNINSTALL_KEY_WOW),
            New KeyValuePair(Of RegistryKey, String)(Registry.CurrentUser, UNINSTALL_KEY)}
        For Each Source In Sources
            ' An exception inside a source, for example CStr on a multi-string value, drops the
            ' rest of that source but keeps the entries already added.
            Try
                ' A missing uninstall key opens as Nothing and only that source is skipped.
                Using Key As RegistryKey = Source.Key.OpenSubKey(Source.Value, False)
                    If Key Is Nothing Then Continue For
                    For Each SubName As String In Key.GetSubKeyNames()
                        ' A subkey removed between GetSubKeyNames and OpenSubKey also opens as
                        ' Nothing and is skipped.
                        Using App As RegistryKey = Key.OpenSubKey(SubName, False)
                            If App Is Nothing Then Continue For
                            Dim Name As String = CStr(App.GetValue("DisplayName", String.Empty))
                            ' Entries without a DisplayName are left out, so every InfoApp has a
                            ' non-empty name.
                            If Name = String.Empty Then Continue For
                            Result.Add(New InfoApp With {
                                .DisplayName = Name,
                                .DisplayVersion = CStr(App.GetValue("DisplayVersion", String.Empty)),
                                .InstallLocation = CStr(App.GetValue("InstallLocation", String.Empty)),
                                .InstallDate = CStr(App.GetValue("InstallDate", String.Empty)),
                                .Publisher = CStr(App.GetValue("Publisher", String.Empty))})
                        End Using
                    Next
                End Using
            Catch ex As Exception
                ' Clé illisible: ignorée
            End Try
        Next
        Return Result
    End Function

    ''' <summary>
    ''' Programmes dont le nom affiché est AppName (ExactName) ou commence par AppName.
    ''' </summary>
    Public Shared Function GetProgramInstalled(ByVal AppName As String, ByVal ExactName As Boolean) As List(Of InfoApp)
        ' With Option Compare Text the exact test ignores case, just like StartsWith. An empty
        ' AppName matches every program when ExactName is False and none when it is True.
        Return ReadInstalled().FindAll(Function(a) If(ExactName, a.DisplayName = AppName,
                                                         a.DisplayName.StartsWith(AppName, StringComparison.OrdinalIgnoreCase)))
    End Function

    ''' <summary>
    ''' Dossier d'installation du programme AppName dont la version figure dans Versions
    ''' (une version vide accepte toutes les versions), essayées dans l'ordre; vide si aucun.
    ''' </summary>
    Public Shared Function GetProgramInstalled(ByVal AppName As String, ByVal Versions As List(Of String)) As String
        Dim Apps As List(Of InfoApp) = GetProgramInstalled(AppName, True)
        ' Versions is the outer loop, so its order sets the priority: with "2.0" then "", a 2.0
        ' entry with a location wins, otherwise any entry with a location. An empty Versions list
        ' returns empty.
        For Each Version As String In Versions
            For Each App As InfoApp In Apps
                If (Version = String.Empty OrElse App.DisplayVersion = Version) AndAlso App.InstallLocation <> String.Empty Then
                    Return App.InstallLocation
                End If
            Next
        Next
        Return String.Empty
    End Function

    ''' <summary>Date d'installation (InstallDate "yyyyMMdd") du programme AppName, ou aujourd'hui si inconnue.</summary>
    Public Shared Function GetInstallDate(ByVal AppName As String) As Date
        ' Entries are tried in registry source order, and the first one whose InstallDate parses
        ' wins.
        For Each App As InfoApp In GetProgramInstalled(AppName, True)
            Dim Result As Date
            ' Only exactly eight digits in yyyyMMdd order parse. An empty or differently formatted
            ' value moves on to the next entry.
            If Date.TryParseExact(App.InstallDate, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Result) Then
                Return Result
            End If
        Next
        ' Callers cannot tell an unknown date from a program really installed today.
        Return Date.Today
    End Function

End Class
