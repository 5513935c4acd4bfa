Option Compare Text

''' <summary>
''' One line type definition read from a .lin file by CsLineType.GetFileLinesTypes.
''' </summary>
Public Class LineTypeItem
    Public Property LtName As String
    Public Property FileName As String
    Public Property Definition As String
End Class

''' <summary>
''' Line types in reading order; Key finds the first with that name (case-insensitive).
''' </summary>
Public Class LineTypeColl
    Inherits CollectionBase

    Public Function Add(ByVal Item As LineTypeItem) As Integer
        Return List.Add(Item)
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Integer) As LineTypeItem
        Get
            Return CType(List.Item(Index), LineTypeItem)
        End Get
    End Property

    Public ReadOnly Property Key(ByVal LtName As String) As LineTypeItem
        Get
            For Each LtItem As LineTypeItem In List
                If LtItem.LtName = LtName Then Return LtItem
            Next
            Return Nothing
        End Get
    End Property
End Class
