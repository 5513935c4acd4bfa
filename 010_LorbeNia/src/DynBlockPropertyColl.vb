' Holds name/value pairs, with the value stored as Object so any type fits, in a typed list built
' on CollectionBase: Add appends, the default Item reads by position and Key finds by name. Names
' compare without regard to case because of Option Compare Text.
Option Compare Text
Option Explicit On

Public Class DynBlockProperty

    Private m_PropertyName As String
    Private m_Value As Object

    Public Sub New()

    End Sub

    Public Sub New(ByVal PropertyName As String, ByVal Value As Object)
        m_PropertyName = PropertyName
        m_Value = Value
    End Sub

    Public Property PropertyName() As String
        Get
            Return m_PropertyName
        End Get
        Set(ByVal Value As String)
            m_PropertyName = Value
        End Set
    End Property

    Public Property Value() As Object
        Get
            Return m_Value
        End Get
        Set(ByVal Value As Object)
            m_Value = Value
        End Set
    End Property

End Class

Public Class DynBlockPropertyColl
    Inherits CollectionBase

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function Add(ByVal Item As DynBlockProperty) As Integer
        Add = List.Add(Item)
    End Function

    Default ReadOnly Property Item(ByVal Index As Integer) As DynBlockProperty
        Get
            Return CType(List.Item(Index), DynBlockProperty)
        End Get
    End Property

    ''' <summary>
    ''' Returns the first property whose name matches, for example "Width" finds an item named
    ''' "WIDTH"; duplicates after it are unreachable here, and an empty list or no match gives
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property Key(ByVal iKey As String) As DynBlockProperty
        Get
            Dim dynblockprp As DynBlockProperty
            If List.Count > 0 Then
                For Each dynblockprp In List
                    If dynblockprp.PropertyName = iKey Then
                        Return dynblockprp
                    End If
                Next
            End If
            Return Nothing
        End Get
    End Property

End Class
