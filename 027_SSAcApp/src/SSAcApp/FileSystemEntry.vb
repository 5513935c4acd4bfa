' Holds an entry's type and full path, fixed at construction, and derives a display name from that
' path on each read.
Namespace SSAcApp
    Public Class FileSystemEntry
        Private _fileSystemEntryType As FileSystemEntryType = FileSystemEntryType.File
        Private _fullyQualifiedName As String = ""
        Public Sub New(ByVal fileSystemEntryType As FileSystemEntryType, ByVal fullyQualifiedName As String)
            Me._fileSystemEntryType = fileSystemEntryType
            Me._fullyQualifiedName = fullyQualifiedName
        End Sub
        ''' <summary>
        ''' Anything that formats the entry as text shows Name rather than FullName.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Name
        End Function
        Public ReadOnly Property EntryType() As FileSystemEntryType
            Get
                Return Me._fileSystemEntryType
            End Get
        End Property
        Public ReadOnly Property FullName() As String
            Get
                Return Me._fullyQualifiedName
            End Get
        End Property
        Public ReadOnly Property Name() As String
            Get
                ' Recomputed from the stored path on every read; nothing is cached.
                Return JalteLio.FileSystemUtilities.RemovePath(Me._fullyQualifiedName)
            End Get
        End Property
    End Class
End Namespace
