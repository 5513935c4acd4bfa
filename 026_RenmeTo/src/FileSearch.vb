Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Finds the files under a folder whose name fits one of the patterns of a "|" list (as
''' CFFilesCleaner.ListFiles builds it: "*.bak|*.tmp|acad.err|"). "*" stands for any run of
''' characters and "?" for one; a pattern fits from the start of the name and need not reach its end,
''' so "*.xl" finds test.xls and test.xlsx (CFFilesCleaner.ChpNewFilter_EditorButtonClick). Names
''' compare without regard to case. Hidden sub-folders are left out, as CFFilesCleaner.GetDirectories
''' does. Progress is raised once per folder searched, with the number of folders done so far.
''' </summary>
Public Class FileSearch

    Public Event Progress(ByVal ProgressValue As Integer, ByVal Path As String)

    Private ReadOnly m_Patterns As New List(Of Regex)
    Private ReadOnly m_IncludeSubFolders As Boolean
    Private m_FolderCount As Integer

    Public Sub New(ByVal WildCard As String, ByVal IncludeSubFolders As Boolean)
        For Each Pattern As String In WildCard.Split("|"c)
            If Pattern.Trim <> String.Empty Then
                m_Patterns.Add(New Regex("^" & Regex.Escape(Pattern.Trim).Replace("\*", ".*").Replace("\?", "."), RegexOptions.IgnoreCase))
            End If
        Next
        m_IncludeSubFolders = IncludeSubFolders
    End Sub

    ''' <summary>
    ''' Returns the files found under Folder; folders that can't be read are passed over.
    ''' </summary>
    Public Function Search(ByVal Folder As String) As FileInfo()
        Dim Found As New List(Of FileInfo)
        m_FolderCount = 0
        SearchFolder(New DirectoryInfo(Folder), Found)
        Return Found.ToArray
    End Function

    Private Sub SearchFolder(ByVal Dir As DirectoryInfo, ByVal Found As List(Of FileInfo))
        Try
            For Each File As FileInfo In Dir.GetFiles()
                If m_Patterns.Any(Function(r) r.IsMatch(File.Name)) Then Found.Add(File)
            Next
            m_FolderCount += 1
            RaiseEvent Progress(m_FolderCount, Dir.FullName)
            If m_IncludeSubFolders Then
                For Each SubDir As DirectoryInfo In Dir.GetDirectories()
                    If (SubDir.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden Then SearchFolder(SubDir, Found)
                Next
            End If
        Catch ex As UnauthorizedAccessException
        Catch ex As IOException
        End Try
    End Sub

End Class
