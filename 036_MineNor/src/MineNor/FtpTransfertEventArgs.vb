Namespace MineNor
''' <summary>
''' Describes one file transfer: mode, source, destination, total size, bytes moved so far and file
''' index. Everything is fixed at construction except Cancel.
''' </summary>
Public Class FtpTransfertEventArgs
    Inherits System.EventArgs

    Private m_Mode As TransfertMode

    Private m_Source As String

    Private m_Destination As String

    Private m_Size As Long

    Private m_BytesTranferred As Long

    Private m_FileIndex As Integer
    Private m_Cancel As Boolean

    Public ReadOnly Property FileIndex() As Integer
        Get
            Return Me.m_FileIndex
        End Get
    End Property

    Public ReadOnly Property BytesTranferred() As Long
        Get
            Return Me.m_BytesTranferred
        End Get
    End Property

    Public ReadOnly Property Size() As Long
        Get
            Return Me.m_Size
        End Get
    End Property

    Public ReadOnly Property Destination() As String
        Get
            Return Me.m_Destination
        End Get
    End Property

    Public ReadOnly Property Source() As String
        Get
            Return Me.m_Source
        End Get
    End Property

    Public ReadOnly Property Mode() As TransfertMode
        Get
            Return Me.m_Mode
        End Get
    End Property

    ''' <summary>
    ''' The only writable member, so a handler can set it and the code that raised the event can
    ''' read the request back from the same instance.
    ''' </summary>
    Public Property Cancel() As Boolean
        Get
            Return m_Cancel
        End Get
        Set(ByVal value As Boolean)
            Me.m_Cancel = value
        End Set
    End Property

    ''' <summary>
    ''' Each argument is stored exactly as given, with no range check, so BytesTranferred is not
    ''' limited to Size and FileIndex may be any integer.
    ''' </summary>
    Public Sub New(ByVal Mode As TransfertMode, ByVal Source As String, ByVal Destination As String, ByVal Size As Long, ByVal BytesTranferred As Long, ByVal FileIndex As Integer, ByVal Cancel As Boolean)
        Me.m_Mode = Mode

        Me.m_Destination = Destination

        Me.m_Size = Size

        Me.m_Source = Source

        Me.m_BytesTranferred = BytesTranferred

        Me.m_FileIndex = FileIndex
        Me.m_Cancel = Cancel
    End Sub
End Class
End Namespace
