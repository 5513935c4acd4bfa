Imports MelviBex
Imports Microsoft.Win32

''' <summary>
''' Install-time registry upkeep of the application: moves the settings kept under the former company
''' key (SOFTWARE\PRINOLOR) to SOFTWARE\SELRILIN and removes keys the current version no longer uses.
''' The ShowMessages arguments show what was done in message boxes (/Install /Message).
''' </summary>
Public Class CsRegistreApp

    ''' <summary>
    ''' Copies the values of HKLM OldKey and of its subkeys to the same places under NewKey. Values
    ''' already present under NewKey are kept (the set-up has just written them); names listed in
    ''' ExcludeKeys, values or subkeys, are not copied. nbRet counts the values copied, nbErr the
    ''' failures. True when nothing failed.
    ''' </summary>
    Public Shared Function MigratePrinolorToSelrilin(OldKey As String, NewKey As String, ExcludeKeys() As String,
                                                     ByRef nbRet As Integer, ByRef nbErr As Integer, ShowMessages As Boolean) As Boolean
        Using Source As RegistryKey = Registry.LocalMachine.OpenSubKey(OldKey, False)
            If Source Is Nothing Then Return False
            CopyKey(Source, NewKey, ExcludeKeys, nbRet, nbErr)
        End Using
        If ShowMessages Then
            MessageBox.Show(OldKey & vbNewLine & " --> " & NewKey & vbNewLine & vbNewLine &
                            "Valeurs copiées : " & nbRet.ToString & vbNewLine & "Erreurs : " & nbErr.ToString,
                            "Migration du registre", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return nbErr = 0
    End Function

    Private Shared Sub CopyKey(Source As RegistryKey, TargetKey As String, ExcludeKeys() As String, ByRef nbRet As Integer, ByRef nbErr As Integer)
        Try
            Using Target As RegistryKey = Registry.LocalMachine.CreateSubKey(TargetKey)
                For Each ValueName As String In Source.GetValueNames
                    If ExcludeKeys.Contains(ValueName, StringComparer.OrdinalIgnoreCase) Then Continue For
                    If Target.GetValue(ValueName) Is Nothing Then
                        Target.SetValue(ValueName, Source.GetValue(ValueName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), Source.GetValueKind(ValueName))
                        nbRet += 1
                    End If
                Next
            End Using
            For Each SubKeyName As String In Source.GetSubKeyNames
                If ExcludeKeys.Contains(SubKeyName, StringComparer.OrdinalIgnoreCase) Then Continue For
                Using SubSource As RegistryKey = Source.OpenSubKey(SubKeyName, False)
                    CopyKey(SubSource, CsRegistre.RegKeyCombine(TargetKey, SubKeyName), ExcludeKeys, nbRet, nbErr)
                End Using
            Next
        Catch ex As Exception
            nbErr += 1
        End Try
    End Sub

    ''' <summary>
    ''' Removes HKLM ParentKey\KeyName with all it holds, then ParentKey itself when nothing is left in it.
    ''' </summary>
    Public Shared Function DeleteOldRegistry(ParentKey As String, KeyName As String) As Boolean
        Return DeleteOldKey(RegRootKey.HKEY_LOCAL_MACHINE, ParentKey, KeyName)
    End Function

    ''' <summary>
    ''' Removes the former company keys (SOFTWARE\PRINOLOR: SELREVEL and Licence\SELREVEL) of the
    ''' current user, as DeleteOldRegistry does for the machine.
    ''' </summary>
    Public Shared Function DeleteOldRegistryHKCU() As Boolean
        Dim Deleted As Boolean = DeleteOldKey(RegRootKey.HKEY_CURRENT_USER, "SOFTWARE\PRINOLOR\Licence", "SELREVEL")
        Return DeleteOldKey(RegRootKey.HKEY_CURRENT_USER, "SOFTWARE\PRINOLOR", "SELREVEL") Or Deleted
    End Function

    Private Shared Function DeleteOldKey(RootKey As RegRootKey, ParentKey As String, KeyName As String) As Boolean
        If Not CsRegistre.ExistFullKey(RootKey, CsRegistre.RegKeyCombine(ParentKey, KeyName)) Then Return False
        DeleteOldKey = CsRegistre.DeleteRegSubKey(RootKey, ParentKey, KeyName)
        Dim Hive As RegistryKey = If(RootKey = RegRootKey.HKEY_LOCAL_MACHINE, Registry.LocalMachine, Registry.CurrentUser)
        Dim Parent As RegistryKey = Hive.OpenSubKey(ParentKey, False)
        If Parent IsNot Nothing Then
            Dim IsEmpty As Boolean = Parent.SubKeyCount = 0 AndAlso Parent.ValueCount = 0
            Parent.Close()
            If IsEmpty Then Hive.DeleteSubKey(ParentKey, False)
        End If
    End Function

    ''' <summary>
    ''' Removes the loader sections kept by the versions before 2018 (SSAPPLICATION\SSACLOADER and
    ''' SSAPPLOADERS under SOFTWARE\SELRILIN\SELREVEL), for the machine and for the current user.
    ''' </summary>
    Public Shared Function DeleteRegistreApp(ShowMessages As Boolean) As Boolean
        Dim Count As Integer
        For Each RootKey As RegRootKey In {RegRootKey.HKEY_LOCAL_MACHINE, RegRootKey.HKEY_CURRENT_USER}
            For Each Section As String In {CsRegistre.REG_SECTION_APPLOADER, CsRegistre.REG_SECTION_APPLOADERS}
                Dim FullKey As String = CsRegistre.RegKeyCombine(CsRegistre.REG_KEY_SELREVEL_KEYNAME, Section)
                If CsRegistre.ExistFullKey(RootKey, FullKey) Then
                    Dim Pos As Integer = FullKey.LastIndexOf("\"c)
                    If CsRegistre.DeleteRegSubKey(RootKey, FullKey.Substring(0, Pos), FullKey.Substring(Pos + 1)) Then Count += 1
                End If
            Next
        Next
        If ShowMessages Then
            MessageBox.Show("Anciennes clés supprimées : " & Count.ToString, "Install SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return Count > 0
    End Function

End Class
