''' <summary>
''' Stores one search folder as a key, a folder name and an include-subfolders flag, plain
''' properties the XML serializer can read and write through the public parameterless constructor.
''' </summary>
<Serializable()>
Public Class SearchFolderItem
    Private m_key As String

    ''' <summary>
    ''' Fields start as empty strings rather than Nothing, and the flag starts off.
    ''' </summary>
    Public Sub New()
        m_key = String.Empty
        Me.FolderName = String.Empty
        Me.IncludeSubFolder = False
    End Sub
    Public Property Key As String
        Get
            Return m_key
        End Get
        Set(value As String)
            m_key = value
        End Set
    End Property

    Private m_FolderName As String
    Public Property FolderName As String
        Get
            Return m_FolderName
        End Get
        Set(value As String)
            m_FolderName = value
        End Set
    End Property

    Private m_IncludeSubFolder As Boolean
    Public Property IncludeSubFolder As Boolean
        Get
            Return m_IncludeSubFolder
        End Get
        Set(value As Boolean)
            m_IncludeSubFolder = value
        End Set
    End Property

End Class
