Imports Microsoft.Win32
Imports Selrevel.WPF.Preference

''' <summary>
''' The preferences program (039, SSWpfPreference). Its view model, its validation attributes and its
''' window hold WPF types (Visibility, BitmapImage), which Mono lacks, so they cannot load here; what
''' runs is the part of Apply that needs none: the update of the values under "SELREVEL NET".
''' </summary>
<Collection("SSAPPLICATION")>
Public Class WpfPreferenceTests
    Implements IDisposable

    Private Const AppKey As String = "SOFTWARE\SELRILIN\SELREVEL\SSAPPLICATION"
    Private Const NetKey As String = "SOFTWARE\SELRILIN\SELREVEL NET\SSAPPLICATION"
    Private ReadOnly AppBefore As Object = Registry.GetValue("HKEY_LOCAL_MACHINE\" & AppKey, "VersionDataBase", Nothing)

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.LocalMachine.DeleteSubKeyTree(NetKey, False)
        Using Key = Registry.LocalMachine.CreateSubKey(AppKey)
            If AppBefore Is Nothing Then Key.DeleteValue("VersionDataBase", False) Else Key.SetValue("VersionDataBase", AppBefore)
        End Using
    End Sub

    <Fact>
    Public Sub Apply_UpdatesTheDatabaseVersion_AndDropsTheOldAppVersion()
        Using Key = Registry.LocalMachine.CreateSubKey(NetKey)
            Key.SetValue("VersionDataBase", "2019.00.00")
            Key.SetValue("AppVersion", "2019.04.01")
        End Using
        Using Key = Registry.LocalMachine.CreateSubKey(AppKey)
            Key.SetValue("VersionDataBase", "2019.00.00")
        End Using

        ApplyService.SetUserRegValues()

        Assert.Equal("2025.00.00", Registry.GetValue("HKEY_LOCAL_MACHINE\" & AppKey, "VersionDataBase", Nothing))
        Assert.Null(Registry.GetValue("HKEY_LOCAL_MACHINE\" & NetKey, "AppVersion", Nothing))
    End Sub

    <Fact>
    Public Sub Apply_WithoutTheNetKey_WritesNoDatabaseVersion()
        Registry.LocalMachine.DeleteSubKeyTree(NetKey, False)
        Using Key = Registry.LocalMachine.CreateSubKey(AppKey)
            Key.DeleteValue("VersionDataBase", False)
        End Using

        ApplyService.SetUserRegValues()

        Assert.Null(Registry.GetValue("HKEY_LOCAL_MACHINE\" & AppKey, "VersionDataBase", Nothing))
    End Sub
End Class
