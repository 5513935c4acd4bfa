' Holds LayerItem entries and offers lookups and existence checks by LayerName, AliasName or
' LayerNewName, plus sorting through LayersSort. Option Compare Text makes every string =
' comparison in this class case-insensitive, so "Wall" matches "WALL".
Option Compare Text

Imports System
Imports System.Collections


''' --
''' --    Définition des éléménts de coll Layer (Tools)
''' --
Public Class LayerColl
    Inherits CollectionBase

    Public Sub [add](ByVal LayerItem As LayerItem)
        Me.List.Add(LayerItem)
    End Sub

    ''' <summary>
    ''' Sorts the underlying InnerList in place using the given comparer, so index positions change
    ''' after the call.
    ''' </summary>
    Public Sub Sort(ByVal Icomparer As LayersSort)
        MyBase.InnerList.Sort(Icomparer)
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As LayerItem
        Get
            Item = CType(Me.List(index), LayerItem)
        End Get
    End Property

    ''' <summary>
    ''' Linear scan that returns the first item whose LayerName matches. With duplicate names, later
    ''' items are never returned; no match gives Nothing.
    ''' </summary>
    Public ReadOnly Property Key(ByVal iKey As String) As LayerItem
        Get
            Dim MyItem As LayerItem

            If Me.List.Count > 0 Then
                For Each MyItem In Me.List
                    If MyItem.LayerName = iKey Then
                        Return MyItem
                    End If
                Next
            End If
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property KeyAlias(ByVal iKey As String) As LayerItem
        Get
            Dim MyItem As LayerItem

            If Me.List.Count > 0 Then
                For Each MyItem In Me.List
                    If MyItem.AliasName = iKey Then
                        Return MyItem
                    End If
                Next
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' With no match, or with an empty list, the loop ends and the function returns the default
    ''' False.
    ''' </summary>
    Public Function ExistLayerName(ByVal LayerName As String) As Boolean
        Dim MyItem As LayerItem

        If Me.List.Count > 0 Then
            For Each MyItem In Me.List
                If MyItem.LayerName = LayerName Then
                    Return True
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Compares against LayerNewName rather than LayerName, so a pending new name can be checked
    ''' before it is applied.
    ''' </summary>
    Public Function ExistLayerNewName(ByVal LayerName As String) As Boolean
        Dim MyItem As LayerItem

        If Me.List.Count > 0 Then
            For Each MyItem In Me.List
                If MyItem.LayerNewName = LayerName Then
                    Return True
                End If
            Next
        End If
    End Function

    Public Function ExistAliasName(ByVal AliasName As String) As Boolean
        Dim MyItem As LayerItem

        If Me.List.Count > 0 Then
            For Each MyItem In Me.List
                If MyItem.AliasName = AliasName Then
                    Return True
                End If
            Next
        End If
    End Function
End Class
