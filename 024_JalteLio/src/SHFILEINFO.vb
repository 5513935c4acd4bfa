' Mirrors the Win32 SHFILEINFO structure so shell interop calls can marshal icon, attribute and
' name data.
Imports System.Runtime.InteropServices

Friend Structure SHFILEINFO
    Public hIcon As IntPtr
    Public iIcon As Integer
    Public dwAttributes As Integer
    ''' <summary>
    ''' The 260- and 80-character inline buffers must keep these sizes, or the native field offsets
    ''' shift.
    ''' </summary>
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public szDisplayName As String
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
End Structure
