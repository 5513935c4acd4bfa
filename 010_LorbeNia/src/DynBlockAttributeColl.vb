' Holds tag/text pairs in a typed list built on CollectionBase, where Add appends, the default
' Item reads by position and Key finds by tag. Because of Option Compare Text, Key matches tags
' without regard to case.
Option Compare Text
Option Explicit On

Public Class DynBlockAttributeItem

    Private m_Tag As String
    Private m_Text As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal Tag As String, ByVal Text As String)
        m_Tag = Tag
        m_Text = Text
    End Sub

    Public Property Tag() As String
        Get
            Return m_Tag
        End Get
        Set(ByVal Value As String)
            m_Tag = Value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return m_Text
        End Get
        Set(ByVal Value As String)
            m_Text = Value
        End Set
    End Property

End Class

Public Class DynBlockAttributeColl
    Inherits CollectionBase

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function Add(ByVal Item As DynBlockAttributeItem) As Integer
        Add = List.Add(Item)
    End Function

    Default ReadOnly Property Item(ByVal Index As Integer) As DynBlockAttributeItem
        Get
            Return CType(List.Item(Index), DynBlockAttributeItem)
        End Get
    End Property

    ''' <summary>
    ''' Linear search that returns the first item whose tag matches, so later items with the same
    ''' tag are never found here; an empty list or no match gives Nothing.
    ''' </summary>
    Public ReadOnly Property Key(ByVal iKey As String) As DynBlockAttributeItem
        Get
            Dim dynblockprp As DynBlockAttributeItem
            If List.Count > 0 Then
                For Each dynblockprp In List
                    If dynblockprp.Tag = iKey Then
                        Return dynblockprp
                    End If
                Next
            End If
            Return Nothing
        End Get
    End Property

End Class
