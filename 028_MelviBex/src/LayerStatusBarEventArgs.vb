' Event data carrying a message, a Min to Max range, a current Value and a Start flag.
Imports System

''' --
''' --    Définition de la class d'Evenement Layer
''' --
Public Class LayerStatusBarEventArgs
    Inherits EventArgs

    Private m_Message As String
    Private m_Value As Integer
    Private m_Min As Integer
    Private m_Max As Integer
    Private m_Start As Boolean

    ''' <summary>
    ''' The constructor sets the range and message and marks Start True. Value is left at 0 until
    ''' set.
    ''' </summary>
    Public Sub New(ByVal MinValue As Integer, ByVal MaxValue As Integer, ByVal Message As String)
        m_Message = Message
        m_Min = MinValue
        m_Max = MaxValue
        m_Start = True
    End Sub

    Public Property Message() As String
        Get
            Return Me.m_Message
        End Get
        Set(ByVal Value As String)
            Me.m_Message = Value
        End Set
    End Property

    Public Property Max() As Integer
        Get
            Return Me.m_Max
        End Get
        Set(ByVal Value As Integer)
            Me.m_Max = Value
        End Set
    End Property

    Public Property Min() As Integer
        Get
            Return Me.m_Min
        End Get
        Set(ByVal Value As Integer)
            Me.m_Min = Value
        End Set
    End Property

    ''' <summary>
    ''' Value is not clamped to Min or Max; any integer is stored as given.
    ''' </summary>
    Public Property Value() As Integer
        Get
            Return Me.m_Value
        End Get
        Set(ByVal Value As Integer)
            Me.m_Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Start is True after construction and changes only when the setter is called.
    ''' </summary>
    Public Property Start() As Boolean
        Get
            Return Me.m_Start
        End Get
        Set(ByVal Value As Boolean)
            Me.m_Start = Value
        End Set
    End Property

End Class
