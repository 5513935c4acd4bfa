' ImportItem is a plain record of strings and one flag, and ImportColl keeps those records in
' insertion order and finds one by position or by its Key string. Add never checks keys, so
' duplicate keys can coexist, and key lookup returns whichever matching item was added first.
' Option Compare Text makes every string = in the file ignore case, which governs the Key lookup.
Option Compare Text

Public Class ImportItem
    Private mvarKey As String
    Private mvarImportName As String
    Private mvarImportDésignation As String
    Private mvarImportFlag As Boolean
    Private mvarMsgTitle As String
    Private mvarMsgItem As String
    Private mvarMsgSubItem As String

    Public Property Key() As String
        Get
            Key = mvarKey
        End Get
        Set(value As String)
            mvarKey = value
        End Set
    End Property

    Public Property ImportName() As String
        Get
            ImportName = mvarImportName
        End Get
        Set(value As String)
            mvarImportName = value
        End Set
    End Property

    Public Property ImportDésignation() As String
        Get
            ImportDésignation = mvarImportDésignation
        End Get
        Set(value As String)
            mvarImportDésignation = value
        End Set
    End Property

    Public Property ImportFlag() As Boolean
        Get
            ImportFlag = mvarImportFlag
        End Get
        Set(value As Boolean)
            mvarImportFlag = value
        End Set
    End Property

    Public Property MsgTitle() As String
        Get
            MsgTitle = mvarMsgTitle
        End Get
        Set(value As String)
            mvarMsgTitle = value
        End Set
    End Property
    Public Property MsgItem() As String
        Get
            MsgItem = mvarMsgItem
        End Get
        Set(value As String)
            mvarMsgItem = value
        End Set
    End Property

    Public Property MsgSubItem() As String
        Get
            MsgSubItem = mvarMsgSubItem
        End Get
        Set(value As String)
            mvarMsgSubItem = value
        End Set
    End Property

End Class

Public Class ImportColl
    Inherits CollectionBase
    Public Function Add(ByVal Item As ImportItem) As Integer
        ' Returns the zero-based position the item landed in, e.g. 0 for the first Add and 1 for
        ' the second.
        Return Me.List.Add(Item)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As ImportItem
        Get
            ' An index outside 0 to Count-1 throws from the underlying list instead of returning
            ' Nothing.
            Item = CType(Me.List(Index), ImportItem)
        End Get
    End Property

    Public ReadOnly Property Key(ByVal iKey As String) As ImportItem
        Get
            If List.Count > 0 Then
                For Each iDeclare As ImportItem In List
                    ' Linear scan under text comparison, so a requested key "abc" matches a stored
                    ' key "ABC".
                    If iDeclare.Key = iKey Then
                        Return iDeclare
                    End If
                Next
            End If
            ' Reached on an empty collection or when no key matches, so callers must test the
            ' result for Nothing.
            Return Nothing
        End Get

    End Property

End Class
