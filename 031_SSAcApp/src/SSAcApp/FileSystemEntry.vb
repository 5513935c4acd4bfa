' Holds a file-system entry's kind and fully qualified path, both fixed by the constructor and
' exposed read-only. Name strips the path through FileSystemUtilities.RemovePath on every read,
' and ToString returns that short name.
Imports System.IO

Namespace SSAcApp
    Public Class FileSystemEntry

        ''' <summary>
        ''' These defaults last only until the constructor overwrites both fields.
        ''' </summary>
        Private mFileSystemEntryType As FileSystemEntryType = FileSystemEntryType.File
        Private mFullyQualifiedName As String = ""

        Public Sub New(fileSystemEntryType As FileSystemEntryType,
                       fullyQualifiedName As String)

            mFileSystemEntryType = fileSystemEntryType
            mFullyQualifiedName = fullyQualifiedName

        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function

        Public ReadOnly Property EntryType() As FileSystemEntryType
            Get
                Return mFileSystemEntryType
            End Get
        End Property

        Public ReadOnly Property FullName() As String
            Get
                Return mFullyQualifiedName
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return FileSystemUtilities.RemovePath(mFullyQualifiedName)
            End Get
        End Property

    End Class
End Namespace
