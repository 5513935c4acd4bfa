Imports System.Text.RegularExpressions

' Types that FtpClient, FtpConnect and their callers (006, 018) use and that the first commit lacks.
Namespace MineNor
Public Enum DirectoryEntryTypes
    File
    Directory
End Enum

Public Enum TransfertMode
    Download
    Upload
End Enum

Public Enum FtpProcessStatus
    BeforeStart
    Start
    Downloading
    Complete
    Canceled
    BrokenDown
    CloseApplication
End Enum

Public Enum FtpResult
    OK
    ConnectionKO
    NoDatas
    NoVersion
    VersionKO
    DwnVersionKO
    LoadVersionKO
    IdentKO
    LicenceIsOverExpired
    AlreadyUpToDate
    NoUpdateAvailable
    IsNotFirstDwnLoad
    AcadIsLaunch
    InvalidFileSetup
    DownloadSetupKO
    InstallKO
End Enum

Public Enum sTypeSetup
    All
End Enum

Public Enum sPlatForm
    x86
    x64
End Enum

''' <summary>One line of an FTP directory listing.</summary>
Public Class EntryInfo
    Public Property Filename As String = ""
    Public Property FileSize As Long
    Public Property Type As DirectoryEntryTypes = DirectoryEntryTypes.File
End Class

''' <summary>Sorts a listing: folders first, then by name.</summary>
Public Class EntryComparer
    Implements IComparer(Of EntryInfo)
    Public Function Compare(x As EntryInfo, y As EntryInfo) As Integer Implements IComparer(Of EntryInfo).Compare
        If x.Type <> y.Type Then Return If(x.Type = DirectoryEntryTypes.Directory, -1, 1)
        Return String.Compare(x.Filename, y.Filename, StringComparison.OrdinalIgnoreCase)
    End Function
End Class

Public Class FtpStatusMessageEventArgs
    Inherits EventArgs
    Public ReadOnly Property StatusMessage As String
    Public Sub New(StatusMessage As String)
        Me.StatusMessage = StatusMessage
    End Sub
End Class

Public Class FtpUriUtils
    ''' <summary>Joins a base address and a server path with one "/" between them.</summary>
    Public Shared Function CombineUri(BaseUri As String, Path As String) As String
        Return BaseUri.TrimEnd("/"c) & "/" & Path.TrimStart("/"c)
    End Function

    ' Unix listing: "drwxr-xr-x 2 0 0 4096 Jan 01 12:00 name"; DOS/IIS listing: "01-31-24 10:15AM <DIR> name".
    Private Shared ReadOnly UnixLine As New Regex("^([-dl])\S{9}\S*\s+\d+\s+\S+\s+\S+\s+(\d+)\s+\w{3}\s+\d{1,2}\s+[\d:]{4,5}\s(.+)$")
    Private Shared ReadOnly DosLine As New Regex("^\d{2}-\d{2}-\d{2,4}\s+\d{1,2}:\d{2}(?:AM|PM)?\s+(<DIR>|\d+)\s+(.+)$", RegexOptions.IgnoreCase)

    ''' <summary>Reads one listing line. A line that is no entry (blank, "total n") gives a File entry
    ''' with an empty name, which the callers drop.</summary>
    Public Shared Function ParseEntry(Line As String, Path As String) As EntryInfo
        Dim Entry As New EntryInfo
        Dim M As Match = UnixLine.Match(Line.Trim())
        If M.Success Then
            Entry.Type = If(M.Groups(1).Value = "d", DirectoryEntryTypes.Directory, DirectoryEntryTypes.File)
            Entry.FileSize = CLng(M.Groups(2).Value)
            Entry.Filename = Split(M.Groups(3).Value, " -> ")(0)
        Else
            M = DosLine.Match(Line.Trim())
            If M.Success Then
                Entry.Type = If(M.Groups(1).Value = "<DIR>", DirectoryEntryTypes.Directory, DirectoryEntryTypes.File)
                If Entry.Type = DirectoryEntryTypes.File Then Entry.FileSize = CLng(M.Groups(1).Value)
                Entry.Filename = M.Groups(2).Value
            End If
        End If
        Return Entry
    End Function
End Class
End Namespace
