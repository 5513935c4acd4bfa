' Defines ClearDatasItem, a plain property bag describing one clear step (name, label, flag and
' three message texts), and ClearDatasColl, a CollectionBase list of such items reachable by
' position or by Key. Option Compare Text makes the key search case-insensitive. Items are created
' empty, filled through their properties and then added, and the collection does not reject
' duplicate keys.
Option Compare Text

''' <summary>
''' Item d'Initialisation
''' </summary>
Public Class ClearDatasItem

    ''' <summary>
    ''' The only field the collection's key search reads; it stays Nothing until set.
    ''' </summary>
    Private mvarKey As String
    'local copy
    Private mvarClearName As String 'local copy
    Private mvarClearDésignation As String 'local copy
    ''' <summary>
    ''' Defaults to False; nothing in this file reads it.
    ''' </summary>
    Private mvarClearFlag As Boolean 'local copy
    Private mvarMsgTitle As String 'local copy
    Private mvarMsgItem As String 'local copy
    Private mvarMsgSubItem As String 'local copy

    Public Property Key() As String
        Get
            Key = mvarKey
        End Get
        Set(Value As String)
            mvarKey = Value
        End Set
    End Property

    Public Property ClearName() As String
        Get
            ClearName = mvarClearName
        End Get
        Set(Value As String)
            mvarClearName = Value
        End Set
    End Property


    Public Property ClearDésignation() As String
        Get
            ClearDésignation = mvarClearDésignation
        End Get
        Set(Value As String)
            mvarClearDésignation = Value
        End Set
    End Property


    Public Property ClearFlag() As Boolean
        Get
            ClearFlag = mvarClearFlag
        End Get
        Set(Value As Boolean)
            mvarClearFlag = Value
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
    ''' Parameterless constructor. Every string starts as Nothing and ClearFlag starts as False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class


''' <summary>
''' Collection de D'Initialisation
''' </summary>
Public Class ClearDatasColl
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' The result comes from the underlying IList.Add and is assigned through the function name. It
    ''' is the zero-based position, so the third item added returns 2.
    ''' </summary>
    Public Function Add(ByVal Item As ClearDatasItem) As Integer
        add = MyBase.List.Add(Item)
    End Function


    ''' <summary>
    ''' An index outside 0 to Count-1 makes the CollectionBase list throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As ClearDatasItem
        Get
            Item = CType(MyBase.List(Index), ClearDatasItem)
        End Get
    End Property


    ''' <summary>
    ''' First match wins. A case-insensitive match such as "init" against "INIT" is returned, while
    ''' an empty list or no match yields Nothing.
    ''' </summary>
    Public ReadOnly Property Key(ByVal iKey As String) As ClearDatasItem
        Get
            Dim item As clearDatasItem
            If MyBase.List.Count > 0 Then
                For Each item In MyBase.List
                    If item.Key = iKey Then
                        key = item
                        ' Exit Property leaves with key already holding the match; without it the
                        ' loop would run on and the assignment after the loop would reset the
                        ' result to Nothing.
                        Exit Property
                    End If
                Next
            End If
            key = Nothing
        End Get
    End Property


End Class
