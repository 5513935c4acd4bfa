' Typed list of ReferenceItem objects on CollectionBase: Add returns the new index, and the
' indexer casts back to ReferenceItem.
Imports System
Imports System.Collections


''' --
''' --    Définition des éléménts de coll réference
''' --
Public Class ReferenceColl
    Inherits CollectionBase

    Public Function Add(ByVal Item As ReferenceItem) As Integer
        Return Me.List.Add(Item)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As ReferenceItem
        Get
            Item = CType(Me.List(Index), ReferenceItem)
        End Get
    End Property
End Class
