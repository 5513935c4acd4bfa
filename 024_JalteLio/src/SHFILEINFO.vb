Imports System.Runtime.InteropServices

''' <summary>
''' Fields marshal in declared order; reordering them changes the unmanaged layout.
''' </summary>
Friend Structure SHFILEINFO
    Public hIcon As IntPtr
    Public iIcon As IntPtr
    Public dwAttributes As Integer
    <MarshalAs(UnmanagedType.LPTStr)> Public szDisplayName As String
    <MarshalAs(UnmanagedType.LPTStr)> Public szTypeName As String
End Structure
