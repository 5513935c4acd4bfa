' Stores tag and text pairs for a multileader's block attributes in a typed list, with lookup by
' tag. MleaderAttributeItem is a plain holder. MleaderAttributeColl gives indexed access, appends
' with Add, which returns the new index, and finds items by tag.
Option Compare Text

Public Class MleaderAttributeItem
    Private m_Tag As String
    Private m_Text As String

    Property Tag() As String
        Get
            Return m_Tag
        End Get
        Set(ByVal Value As String)
            m_Tag = Value
        End Set
    End Property

    Property Text() As String
        Get
            Return m_Text
        End Get
        Set(ByVal Value As String)
            m_Text = Value
        End Set
    End Property
End Class

Public Class MleaderAttributeColl
    Inherits CollectionBase
    Default Public Property Item(ByVal Index As Integer) As MleaderAttributeItem
        Get
            Return CType(List(Index), MleaderAttributeItem)
        End Get
        Set(ByVal Value As MleaderAttributeItem)
            List(Index) = Value
        End Set
    End Property

    Public Function Add(ByVal Item As MleaderAttributeItem) As Integer
        Return List.Add(Item)
    End Function

    ''' <summary>
    ''' Walks items in insertion order and returns the first whose Tag equals sKey, ignoring case
    ''' under Option Compare Text. Returns Nothing when no tag matches.
    ''' </summary>
    Public ReadOnly Property Key(ByVal sKey As String) As MleaderAttributeItem
        Get
            Dim MyObj As MleaderAttributeItem = Nothing
            Dim it As IEnumerator = GetEnumerator()
            While it.MoveNext()
                Dim tempObj As MleaderAttributeItem = CType(it.Current, MleaderAttributeItem)
                If tempObj.Tag = sKey Then
                    MyObj = tempObj
                    Exit While
                End If
            End While
            Return MyObj
        End Get
    End Property
End Class
