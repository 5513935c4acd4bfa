''' <summary>
''' Classe Controle Valide
''' </summary>
Public Class ControleItem

    ''' <summary>
    ''' The value ControleColl.Key searches on. The constructor does not set it, so it stays Nothing
    ''' until assigned, and uniqueness is not checked.
    ''' </summary>
    Private mvarKey As String
    'local copy
    Private mvarControleName As String 'local copy
    Private mvarControleDésignation As String 'local copy
    ''' <summary>
    ''' Defaults to False; this class attaches no behaviour to it.
    ''' </summary>
    Private mvarControleFlag As Boolean 'local copy
    ''' <summary>
    ''' The three message texts are only stored here; nothing in this class displays them.
    ''' </summary>
    Private mvarMsgTitle As String 'local copy
    Private mvarMsgItem As String 'local copy
    Private mvarMsgSubItem As String 'local copy

    ''' <summary>
    ''' ControleColl compares this case-insensitively, so keys that differ only in case collide
    ''' there.
    ''' </summary>
    Public Property Key() As String
        Get
            Key = mvarKey
        End Get
        Set(Value As String)
            mvarKey = Value
        End Set
    End Property

    Public Property ControleName() As String
        Get
            ControleName = mvarControleName
        End Get
        Set(Value As String)
            mvarControleName = Value
        End Set
    End Property


    ''' <summary>
    ''' The property name contains an accented letter, and callers must spell it exactly that way.
    ''' </summary>
    Public Property ControleDésignation() As String
        Get
            ControleDésignation = mvarControleDésignation
        End Get
        Set(Value As String)
            mvarControleDésignation = Value
        End Set
    End Property


    Public Property ControleFlag() As Boolean
        Get
            ControleFlag = mvarControleFlag
        End Get
        Set(Value As Boolean)
            mvarControleFlag = Value
        End Set
    End Property


    Public Property MsgTitle() As String
        Get
            MsgTitle = mvarMsgTitle
        End Get
        Set(Value As String)
            mvarMsgTitle = Value
        End Set
    End Property


    Public Property MsgItem() As String
        Get
            MsgItem = mvarMsgItem
        End Get
        Set(Value As String)
            mvarMsgItem = Value
        End Set
    End Property


    Public Property MsgSubItem() As String
        Get
            MsgSubItem = mvarMsgSubItem
        End Get
        Set(Value As String)
            mvarMsgSubItem = Value
        End Set
    End Property



    ''' <summary>
    ''' Leaves every string as Nothing and ControleFlag as False. Callers fill the properties after
    ''' construction.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class
