' Holds SearchFolderItem objects in a CollectionBase list, with XmlInclude telling the XML
' serializer the element type; Add accepts duplicates, and Exist and Key find entries by a linear
' scan over Key.
Option Compare Text
Imports System.Xml.Serialization

<Serializable(), XmlInclude(GetType(SearchFolderItem))> Public Class SearchFolderCollection
    Inherits CollectionBase

    Public Overridable Function Add(ByVal Item As SearchFolderItem) As Integer
        Return MyBase.List.Add(Item)
    End Function

    Public Function Exist(key As String) As Boolean
        If MyBase.List.Count > 0 Then
            For Each item As SearchFolderItem In MyBase.List
                ' Option Compare Text makes the key match case-insensitive, so "C:\Data" finds
                ' "c:\data".
                If item.Key = key Then Return True
            Next
        End If
        Return False
    End Function

    Public Sub remove(ByVal Item As SearchFolderItem)
        MyBase.List.Remove(Item)

    End Sub

    Default Public Overridable Property Item(ByVal Index As Integer) As SearchFolderItem
        Get
            Return MyBase.List.Item(Index)
        End Get
        Set(ByVal Value As SearchFolderItem)
            MyBase.List.Item(Index) = Value
        End Set
    End Property
    Public ReadOnly Property Key(ByVal sKey As String) As SearchFolderItem
        Get
            If MyBase.List.Count > 0 Then
                For Each item As SearchFolderItem In Me.List
                    If item.Key = sKey Then Return item
                Next
            End If
            ' No match, including an empty collection, yields Nothing; when keys repeat, the first
            ' one added wins.
            Return Nothing
        End Get
    End Property
End Class
