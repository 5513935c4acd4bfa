' Keeps ControleItem objects in a CollectionBase list, reachable by position or by Key. Option
' Compare Text makes the key comparison in Key case-insensitive.
Option Compare Text

''' <summary>
''' Collection de Controles Validé
''' </summary>
Public Class ControleColl
    Inherits System.Collections.CollectionBase

    Public Function Add(ByVal Item As ControleItem) As Integer
        Return MyBase.List.Add(Item)
    End Function


    Default Public ReadOnly Property Item(ByVal Index As Integer) As ControleItem
        Get
            Item = CType(MyBase.List(Index), ControleItem)
        End Get
    End Property


    ''' <summary>
    ''' Linear scan that returns the first item whose Key matches, so "ABC" finds an item keyed
    ''' "abc". It returns Nothing on an empty list or when nothing matches, and with duplicate keys
    ''' only the first is ever found.
    ''' </summary>
    Public ReadOnly Property Key(ByVal iKey As String) As ControleItem
        Get
            If (MyBase.List.Count > 0) Then
                For Each Item As ControleItem In MyBase.List
                    If Item.Key = iKey Then
                        key = Item
                        Return key
                    End If
                Next
            End If
            key = Nothing
            Return Nothing
        End Get
    End Property


End Class
