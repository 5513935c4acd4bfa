' Checks stored drawing references against the disk, and reports progress through events. GetFiles
' collects every .dwg under a folder and its subfolders, then raises EndFilesFind with the count.
' CtrlReferencesArticleToFiles selects pIns_Reference_Article rows from the shared dataset for a
' folder relative to the library path. It deletes rows whose folder path lacks a trailing
' backslash or whose file is gone, raising Counter for each row, and then saves through the OleDb
' server. Neither method throws. Failures set m_Result to ExError and keep the exception in
' m_ExError, where ExError exposes it.
Option Compare Text
Imports MelviBex
Public Class CsCtrlOptionsInsert
    Dim m_Result As CtrlOptionsInsertResult
    Dim m_ExError As Exception
    Dim m_Files() As String
    Dim ObjPinsertOleDbServer As TelreNex.CsPinsertOleDbServer
    Public Event Counter(ByVal Value As Integer)
    Public Event UpdateDatas(ByVal Value As DataTable)
    Public Event DatasError(ByVal Value As Exception)
    Public Event EndFilesFind(ByVal FilesCount As Integer)

    Sub New()
        Me.ObjPinsertOleDbServer = New TelreNex.CsPinsertOleDbServer(True, True)
    End Sub

    Sub New(ByVal PinsertOleDbServer As TelreNex.CsPinsertOleDbServer)
        If PinsertOleDbServer Is Nothing Then
            Me.ObjPinsertOleDbServer = New TelreNex.CsPinsertOleDbServer(True, True)
        Else
            Me.ObjPinsertOleDbServer = PinsertOleDbServer
        End If
    End Sub

    Property OptionsInsertResult() As CtrlOptionsInsertResult
        Get
            Return m_Result
        End Get
        Set(ByVal Value As CtrlOptionsInsertResult)
            m_Result = Value
        End Set
    End Property

    ReadOnly Property ExError() As Exception
        Get
            Return m_ExError
        End Get
    End Property

    Function GetFiles(ByVal StartFindPath As String) As String()
        Try
            ' On failure m_Files is not reassigned, so the caller gets the array from an earlier
            ' successful call, or Nothing if there was none.
            m_Files = IO.Directory.GetFiles(StartFindPath, "*.dwg", IO.SearchOption.AllDirectories)
            RaiseEvent EndFilesFind(m_Files.Length)
        Catch PbEx As Exception
            m_Result = CtrlOptionsInsertResult.ExError
            m_ExError = PbEx
        End Try
        Return m_Files
    End Function

    Function CtrlReferencesArticleToFiles(ByVal FolderPath As String) As CtrlOptionsInsertResult
        Dim res As CtrlOptionsInsertResult = CtrlOptionsInsertResult.Succes
        Dim BiblioPath As String = CsFileFolder.GetBiblioPath()
        Dim n As Integer = 0
        Try
            ' Replace strips every occurrence of the library path, turning an absolute folder into
            ' one relative to the library before it is matched against the stored FolderPath
            ' values.
            Dim FolderPath_ArticleBiblio As String = CsFileFolder.AddDirSep(FolderPath.Replace(BiblioPath, ""))
            Dim objRows() As TelreNex.DsPinsert.pIns_Reference_ArticleRow
            ReDim objRows(-1)
            ' An empty relative path, meaning the library root itself, selects every reference row
            ' instead of filtering by folder.
            If FolderPath_ArticleBiblio = "" Then
                objRows = CType(TelreNex.CsPinsertOleDbServer.SharedDsPinsert.pIns_Reference_Article.Select(), TelreNex.DsPinsert.pIns_Reference_ArticleRow())
            Else
                ' Single quotes are doubled for the DataTable filter syntax, so a folder named
                ' O'Neil becomes 'O''Neil' in the expression.
                objRows = CType(TelreNex.CsPinsertOleDbServer.SharedDsPinsert.pIns_Reference_Article.Select("FolderPath='" & FolderPath_ArticleBiblio.Replace("'", "''") & "'"), TelreNex.DsPinsert.pIns_Reference_ArticleRow())
            End If
            If objRows.Length > 0 Then
                Dim FullPath As String
                Dim Row As TelreNex.DsPinsert.pIns_Reference_ArticleRow
                For Each Row In objRows
                    ' Rows whose stored folder does not end with a backslash are deleted without
                    ' looking at the disk.
                    If Row.FolderPath.EndsWith("\") Then
                        FullPath = CsFileFolder.AddDirSep(Row.FolderPath) & Row.DwgName
                        ' A path that begins with a backslash is relative to the library. The
                        ' library path, with its trailing separator removed, is put in front so
                        ' the two join with exactly one separator.
                        If FullPath.StartsWith("\") Then
                            FullPath = CsFileFolder.RemoveDirSep(BiblioPath) & FullPath
                        End If
                        If Not System.IO.File.Exists(FullPath) Then
                            ' Delete only marks the row. It leaves the database when
                            ' UpdatepIns_Reference_ArticleDatas runs below.
                            Row.Delete()
                        End If
                    Else
                        Row.Delete()
                    End If
                    ' The counter counts every row examined, whether or not it was deleted, so its
                    ' last value equals objRows.Length.
                    n = n + 1
                    RaiseEvent Counter(n)
                Next
                ' The save runs only when rows were selected. A reported update error gives
                ' DataError rather than ExError.
                If ObjPinsertOleDbServer.UpdatepIns_Reference_ArticleDatas().UpdateError Then
                    res = CtrlOptionsInsertResult.DataError
                End If
            End If
        Catch Ex As Exception
            res = CtrlOptionsInsertResult.ExError
            m_ExError = Ex
        End Try
        m_Result = res
        Return res
    End Function

End Class
