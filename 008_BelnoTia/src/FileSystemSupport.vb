''' <summary>
''' Icons of file types for the file list (the shell helper next to the IconSize enum of
''' shell_imagelist.vb). Without the Windows shell the icon is the system's application icon,
''' made once per extension and size.
''' </summary>
Public Class FileSystemSupport
    Private Shared ReadOnly Icons As New Dictionary(Of String, Bitmap)

    Public Shared Function IconFromFileExtension(ByVal FileExtension As String, ByVal Size As IconSize) As Bitmap
        Dim Key As String = FileExtension.ToLowerInvariant() & "|" & CInt(Size).ToString()
        If Not Icons.ContainsKey(Key) Then
            Dim Side As Integer = If(Size = IconSize.SHGFI_SMALLICON, 16, 32)
            Icons(Key) = New Bitmap(SystemIcons.Application.ToBitmap(), Side, Side)
        End If
        Return Icons(Key)
    End Function
End Class
