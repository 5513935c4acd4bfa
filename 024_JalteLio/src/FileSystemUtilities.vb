' Shared helpers for a file-browsing list view: drive-type lookup, size and name formatting, color
' darkening, and deleting or renaming the folder or file held in a list item's Tag. Delete and
' rename both gate on VerifyFileSystemObject, which refuses anything that is not a DirectoryInfo
' or FileInfo, plus some system paths and executable-style extensions. After a rename the item's
' Key is set to the new path first, because RefreshFileSystemObject finds the renamed entry by
' comparing sibling paths with that Key and then swaps it into the Tag. Option Compare Text makes
' those = string comparisons case-insensitive.
Option Compare Text

Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Imports Infragistics.Win
Imports MelviBex.GeneralRoutines
Imports Infragistics.Win.UltraWinListView

Public Class FileSystemUtilities
#Region "Member Variables"
    ''' <summary>
    ''' Return codes of the GetDriveType call, passed back unchanged by GetDriveTypeApi.
    ''' </summary>
    Friend Const DRIVE_UNKNOWN As Integer = 0
    Friend Const DRIVE_NO_ROOT_DIR As Integer = 1
    Friend Const DRIVE_REMOVABLE As Integer = 2
    Friend Const DRIVE_FIXED As Integer = 3
    Friend Const DRIVE_REMOTE As Integer = 4
    Friend Const DRIVE_CDROM As Integer = 5
    Friend Const DRIVE_RAMDISK As Integer = 6
#End Region ' Member Variables

#Region "Constructor/Destructor"
#End Region ' Constructor/Destructor

#Region "Configuration Properties"
    <DllImport("KERNEL32.DLL")> _
    Private Shared Function GetDriveType(ByVal lpString As IntPtr) As Integer
    End Function
    'GetDriveType
    Friend Shared Function GetDriveTypeApi(ByVal path As String) As Integer
        ' The import takes a raw pointer, so the path is copied into unmanaged ANSI memory and
        ' freed straight after the call; a root such as C:\ on a fixed disk yields DRIVE_FIXED
        ' (3).
        Dim ptrPath As IntPtr = Marshal.StringToCoTaskMemAnsi(path)
        Dim retVal As Integer = GetDriveType(ptrPath)
        Marshal.FreeCoTaskMem(ptrPath)
        Return retVal
    End Function 'GetDriveTypeApi
#End Region ' Configuration Properties

#Region "Methods"

#Region "FileSizeFromFileInfo"
    ''' <summary>
    ''' Formats a length as whole kilobytes of 1000 bytes: 1,234,567 bytes gives 1234.567, rounds to
    ''' 1235 and prints as "1,235 KB" with the current culture's group separator. 300 bytes rounds
    ''' to 0 and is lifted to 1, so a non-empty file never shows "0 KB" while an empty one does.
    ''' Math.Round on a Decimal rounds halves to even, so 2,500 bytes shows "2 KB".
    ''' </summary>
    Friend Shared Function FileSizeFromFileInfo(ByVal fileInfo As FileInfo) As String
        Dim fileSizeInKb As Decimal = 0
        If fileInfo.Length > 0 Then
            fileSizeInKb = fileInfo.Length / 1000
            fileSizeInKb = Math.Round(fileSizeInKb)
            fileSizeInKb = Math.Max(1, fileSizeInKb)
        End If
        Return CInt(fileSizeInKb).ToString("###,###,##0") + " KB"
    End Function 'FileSizeFromFileInfo
#End Region ' FileSizeFromFileInfo

#Region "DarkenColor"
    ''' <summary>
    ''' Subtracts amount from each color channel, clamping at 0 and keeping alpha: (200, 100, 30)
    ''' with amount 50 becomes (150, 50, 0). A negative amount brightens instead, and FromArgb
    ''' throws if a channel then exceeds 255.
    ''' </summary>
    Friend Shared Function DarkenColor(ByVal color As System.Drawing.Color, ByVal amount As Integer) As System.Drawing.Color
        Return System.Drawing.Color.FromArgb(color.A, _
                                             Math.Max(color.R - amount, 0), _
                                             Math.Max(color.G - amount, 0), _
                                             Math.Max(color.B - amount, 0))
    End Function 'DarkenColor
#End Region ' DarkenColor

#Region "RemovePath"
    ''' <summary>
    ''' Returns the text after the last backslash: "C:\Docs\a.txt" gives "a.txt", a name with no
    ''' backslash comes back unchanged, and a trailing backslash gives an empty string.
    ''' </summary>
    Public Shared Function RemovePath(ByVal fullyQualifedName As String) As String
        'ITS BEST TO USE STANDARD STRING CLASS IF THERE IS NOT A SPECIAL
        'REGEX EXPRESSION AVAIALBLE..IN THIS CASE THE FOLLOWING CODE
        'EMULATES THE REGEX EXPRESSION: \\[^\\]*$
        Dim indx As Integer = fullyQualifedName.LastIndexOf("\")
        If indx = -1 Then
            Return fullyQualifedName
        Else
            Return fullyQualifedName.Substring(indx + 1)
        End If
    End Function

    Public Shared Function RemovePathEx(ByVal fullyQualifedName As String) As String
        ' A drive root such as D:\ becomes "Local Disk (D:)" whatever its drive type; the Length
        ' test short-circuits first, so Substring never runs on shorter strings.
        If fullyQualifedName.Length = 3 AndAlso fullyQualifedName.Substring(1, 1) = ":" AndAlso fullyQualifedName.Substring(2, 1) = "\" Then
            Return "Local Disk (" & fullyQualifedName.Substring(0, 2) & ")"
        Else
            'ITS BEST TO USE STANDARD STRING CLASS IF THERE IS NOT A SPECIAL
            'REGEX EXPRESSION AVAIALBLE..IN THIS CASE THE FOLLOWING CODE
            'EMULATES THE REGEX EXPRESSION: \\[^\\]*$
            Dim indx As Integer = fullyQualifedName.LastIndexOf("\")
            If indx = -1 Then
                Return fullyQualifedName
            Else
                Return fullyQualifedName.Substring(indx + 1)
            End If
        End If
    End Function
#End Region 'RemovePath

#Region "ListViewEventHandlers"
    ''' <summary>
    ''' Deletes the item's folder (recursively, with all contents) or file, and reports success by
    ''' checking that the path no longer exists; a refused Tag or any exception gives False.
    ''' </summary>
    Public Shared Function DeleteFileSystemObject(ByVal item As UltraListViewItem) As Boolean
        If Not VerifyFileSystemObject(item.Tag) Then Return False
        Try
            Dim fsoDir As DirectoryInfo = Nothing
            Dim fsoFile As FileInfo = Nothing
            If TypeOf item.Tag Is DirectoryInfo Then
                fsoDir = CType(item.Tag, DirectoryInfo)
            End If
            If TypeOf item.Tag Is FileInfo Then
                fsoFile = CType(item.Tag, FileInfo)
            End If
            If fsoDir IsNot Nothing Then
                Directory.Delete(fsoDir.FullName, True)
                Return Not Directory.Exists(fsoDir.FullName)
            ElseIf fsoFile IsNot Nothing Then
                File.Delete(fsoFile.FullName)
                Return Not File.Exists(fsoFile.FullName)
            End If
            Return False
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Renames within the same parent folder, so newName is only the new leaf name. The Key must
    ''' change before RefreshFileSystemObject, which looks up the renamed entry by Key; any
    ''' exception from the move or the refresh returns False.
    ''' </summary>
    Public Shared Function RenameFileSystemObject(ByVal item As UltraListViewItem, ByVal newName As String) As Boolean
        If Not VerifyFileSystemObject(item.Tag) Then Return False
        Try
            Dim fsoDir As DirectoryInfo = Nothing
            Dim fsoFile As FileInfo = Nothing
            If TypeOf item.Tag Is DirectoryInfo Then
                fsoDir = CType(item.Tag, DirectoryInfo)
            End If
            If TypeOf item.Tag Is FileInfo Then
                fsoFile = CType(item.Tag, FileInfo)
            End If
            Dim destFileName As String = String.Empty
            If fsoDir IsNot Nothing Then
                destFileName = String.Format("{0}\{1}", fsoDir.Parent.FullName, newName)
                Directory.Move(fsoDir.FullName, destFileName)
                item.Key = destFileName
                RefreshFileSystemObject(item)
            ElseIf fsoFile IsNot Nothing Then
                destFileName = String.Format("{0}\{1}", fsoFile.DirectoryName, newName)
                Directory.Move(fsoFile.FullName, destFileName)
                item.Key = destFileName
                RefreshFileSystemObject(item)
            End If
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The Tag must be a DirectoryInfo or FileInfo. The C: root and any folder whose path contains
    ''' c:\windows anywhere are refused. Files are refused when the extension merely contains exe,
    ''' dll or sys, so .sys and also .sysx fail. ToLower makes these checks ignore case.
    ''' </summary>
    Private Shared Function VerifyFileSystemObject(ByVal fileSystemObject As Object) As Boolean
        Dim directory As DirectoryInfo = Nothing
        Dim file As FileInfo = Nothing

        If TypeOf fileSystemObject Is DirectoryInfo Then
            directory = CType(fileSystemObject, DirectoryInfo)
        End If
        If TypeOf fileSystemObject Is FileInfo Then
            file = CType(fileSystemObject, FileInfo)
        End If

        If directory Is Nothing AndAlso file Is Nothing Then
            Return False
        ElseIf directory IsNot Nothing AndAlso _
               ((directory.FullName.ToLower() = "c:\") _
               Or (directory.FullName.ToLower().IndexOf("c:\windows") >= 0)) Then
            Return False
        ElseIf file IsNot Nothing AndAlso _
               ((file.Extension.ToLower().IndexOf("exe") >= 0) _
               Or (file.Extension.ToLower().IndexOf("dll") >= 0) _
               Or (file.Extension.ToLower().IndexOf("sys") >= 0)) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Replaces the Tag with a fresh DirectoryInfo or FileInfo, taken from the parent folder, whose
    ''' FullName equals item.Key; the parent comes from the old Tag, which is the same folder after
    ''' a rename. If no sibling matches, the old Tag is left in place.
    ''' </summary>
    Private Shared Sub RefreshFileSystemObject(ByVal item As UltraListViewItem)
        Dim directory As DirectoryInfo = Nothing
        Dim file As FileInfo = Nothing

        If TypeOf item.Tag Is DirectoryInfo Then
            directory = CType(item.Tag, DirectoryInfo)
        End If
        If TypeOf item.Tag Is FileInfo Then
            file = CType(item.Tag, FileInfo)
        End If

        If directory IsNot Nothing OrElse file IsNot Nothing Then
            Dim folder As DirectoryInfo = Nothing
            If directory IsNot Nothing Then
                folder = directory.Parent
            Else
                folder = file.Directory
            End If

            If directory IsNot Nothing Then
                Dim directories As DirectoryInfo() = folder.GetDirectories()
                Dim i As Integer
                For i = 0 To directories.Length - 1
                    If directories(i).FullName = item.Key Then
                        item.Tag = directories(i)
                        Exit Sub
                    End If
                Next i
            ElseIf file IsNot Nothing Then
                Dim files As FileInfo() = folder.GetFiles()
                Dim i As Integer
                For i = 0 To files.Length - 1
                    If files(i).FullName = item.Key Then
                        item.Tag = files(i)
                        Exit Sub
                    End If
                Next i
            End If
        End If
    End Sub

#End Region 'ListViewEventHandlers

#End Region 'Methods

#Region "Delegates and Events"
#End Region ' Delegates and Events
End Class 'FileSystemUtilities
