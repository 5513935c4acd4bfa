''' <summary>
''' Pairs a full path with its entry kind, which is File unless the constructor is given another
''' value. The file name comes from FileSystemUtilities.RemovePath, and the folder comes from
''' Path.GetDirectoryName. ToString returns the name, so list controls that show items through
''' ToString display only the file name.
''' </summary>
Public Class FileSystemEntry
  Public Sub New  (fileSystemEntryType As FileSystemEntryType,
               fullyQualifiedName As String)
    Me.m_FileSystemEntryType = fileSystemEntryType
    Me.m_FullyQualifiedName  = fullyQualifiedName
  End Sub

  Public Overrides Function ToString() As String
    Return Name
  End Function

  Private m_FileSystemEntryType As FileSystemEntryType = FileSystemEntryType.File
  Public ReadOnly Property EntryType() As FileSystemEntryType
    Get
      Return Me.m_FileSystemEntryType
    End Get
  End Property


  Private m_FullyQualifiedName As String = ""
  Public ReadOnly Property FullName() As String
    Get
      Return m_FullyQualifiedName
    End Get
  End Property
  Public ReadOnly Property Name() As String
    Get
      Return FileSystemUtilities.RemovePath(m_FullyQualifiedName)
    End Get
  End Property
  Public ReadOnly Property Directory() As String
    Get
      Return System.IO.Path.GetDirectoryName(m_FullyQualifiedName)
    End Get
  End Property
End Class
