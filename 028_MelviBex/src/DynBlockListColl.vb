''' <summary>
''' A block name found in a drawing and whether it is a dynamic block (filled by
''' LorbeNia.CsDynBlocks.GetListDynBloc, shown by the dynamic block picker).
''' </summary>
Public Class DynBlockListItem
    Public Property BlockName As String
    Public Property IsDynamic As Boolean
End Class

''' <summary>
''' Block names in block-table order.
''' </summary>
Public Class DynBlockListColl
    Inherits CollectionBase

    Public Function Add(ByVal Item As DynBlockListItem) As Integer
        Return List.Add(Item)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As DynBlockListItem
        Get
            Return CType(List.Item(Index), DynBlockListItem)
        End Get
    End Property
End Class
