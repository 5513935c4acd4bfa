' Typed list of InformationItem objects built on CollectionBase: Add returns the index of the new
' entry, and the default indexer casts the entry back to InformationItem.
Imports System
Imports System.Collections


''' --
''' --    Définition des éléménts de coll Information
''' --
Public Class InformationColl
    Inherits CollectionBase

    Public Function Add(ByVal Item As InformationItem) As Integer
        Return Me.List.Add(Item)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As InformationItem
        Get
            Item = CType(Me.List(Index), InformationItem)
        End Get
    End Property
End Class
