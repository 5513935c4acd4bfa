Imports Microsoft.Win32

''' <summary>
''' The file types registered on the machine (HKEY_CLASSES_ROOT) and their icons, for the pattern list
''' of CFFilesCleaner.
''' </summary>
Public Class RegisteredFileType

    ''' <summary>
    ''' Extension (".dwg") → icon location of its type ("C:\...\acad.exe,0"), taken from the
    ''' DefaultIcon key of the class the extension names.
    ''' </summary>
    Public Shared Function GetFileTypeAndIcon() As Hashtable
        Dim IconsInfo As New Hashtable(StringComparer.OrdinalIgnoreCase)
        Dim Root As RegistryKey = Registry.ClassesRoot
        For Each KeyName As String In Root.GetSubKeyNames()
            If Not KeyName.StartsWith(".") Then Continue For
            Try
                Dim ClassName As String = Nothing
                Using Ext As RegistryKey = Root.OpenSubKey(KeyName)
                    If Ext IsNot Nothing Then ClassName = TryCast(Ext.GetValue(""), String)
                End Using
                If String.IsNullOrEmpty(ClassName) Then Continue For
                Using DefaultIcon As RegistryKey = Root.OpenSubKey(ClassName & "\DefaultIcon")
                    If DefaultIcon IsNot Nothing Then
                        Dim IconPath As String = TryCast(DefaultIcon.GetValue(""), String)
                        If Not String.IsNullOrEmpty(IconPath) Then IconsInfo(KeyName) = IconPath
                    End If
                End Using
            Catch ex As Exception
            End Try
        Next
        Return IconsInfo
    End Function

    ''' <summary>
    ''' Loads the icon of an icon location "file[,index]": a .ico file itself, else the icon the file
    ''' carries; 32x32 when IsLarge, else 16x16. Nothing when it can't be had.
    ''' </summary>
    Public Shared Function ExtractIconFromFile(ByVal FileAndParam As String, ByVal IsLarge As Boolean) As Icon
        Try
            Dim FileName As String = FileAndParam
            Dim Comma As Integer = FileName.LastIndexOf(","c)
            If Comma > 0 Then FileName = FileName.Substring(0, Comma)
            FileName = Environment.ExpandEnvironmentVariables(FileName.Trim.Trim(""""c))
            If Not IO.File.Exists(FileName) Then Return Nothing
            Dim Size As Integer = If(IsLarge, 32, 16)
            If IO.Path.GetExtension(FileName).ToLower = ".ico" Then Return New Icon(FileName, Size, Size)
            Dim Associated As Icon = Icon.ExtractAssociatedIcon(FileName)
            If Associated Is Nothing Then Return Nothing
            Return New Icon(Associated, Size, Size)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
