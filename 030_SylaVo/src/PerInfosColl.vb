''' <summary>
''' Typed CollectionBase list of PerInfosItem objects: Add returns the new index and the indexer
''' casts entries back.
''' </summary>
Public Class PerInfosColl
    Inherits CollectionBase

    Public Function Add(ByVal Item As PerInfosItem) As Integer
        Add = List.Add(Item)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As PerInfosItem
        Get
            Item = CType(List(Index), PerInfosItem)
        End Get
    End Property
End Class
