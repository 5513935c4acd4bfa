' Holds FindBlockItem records for DWG files and the blocks found in them, stored in
' CollectionBase's List. Every lookup is a linear scan comparing Key, or InternalBlockName in
' FindBlockName. Option Compare Text makes those comparisons case-insensitive. Keys are not forced
' to be unique, and the key-based members act on the first match in list order. FindBlockSort
' orders items by FindBlockName in either direction. The Serializable and XmlInclude attributes
' let the collection and its items be serialized.
Option Compare Text
Imports System.Collections.Generic

<Serializable(), System.Xml.Serialization.XmlInclude(GetType(FindBlockItem))> _
Public Class FindBlockCollection
    Inherits CollectionBase

    Public Overridable Function Add(ByVal Item As FindBlockItem) As Integer
        Return List.Add(Item)
    End Function

    ''' <summary>
    ''' Compares Item's date with the first stored item that has the same key. The result is
    ''' positive when Item is newer, negative when it is older, and 0 when the dates are equal or
    ''' the key is absent.
    ''' </summary>
    Public Function DateCompare(ByVal Item As FindBlockItem) As Integer
        ' Comparaison if > return 1 
        For Each Val As FindBlockItem In List
            If Val.Key = Item.Key Then
                Return Item.DwgFileDate.CompareTo(Val.DwgFileDate)
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Copies Item's date onto the first stored item with the same key and returns True. The stored
    ''' object is changed in place; Item itself is not inserted.
    ''' </summary>
    Public Function MajDate(ByVal Item As FindBlockItem) As Boolean
        For Each Val As FindBlockItem In List
            If Val.Key = Item.Key Then
                Val.DwgFileDate = Item.DwgFileDate
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Builds a new list holding references to the stored items, not copies. The result is empty,
    ''' never Nothing, when the collection is empty or nothing matches.
    ''' </summary>
    Public Function FindBlockName(ByVal BlockName As String) As List(Of FindBlockItem)
        Dim RetCol As New List(Of FindBlockItem)
        Dim Bloc As FindBlockItem
        If Not List.Count = 0 Then
            For Each Bloc In List
                If Bloc.InternalBlockName = BlockName Then
                    RetCol.Add(Bloc)
                End If
            Next
        End If
        Return RetCol
    End Function

    ''' <summary>
    ''' Returns the new index, or -1 when nothing was added. An existing key is not replaced: a
    ''' newer Item is appended beside the older entry. The key then appears twice, and Key,
    ''' DateCompare and MajDate still find the earlier entry first.
    ''' </summary>
    Public Overridable Function AddLastDate(ByVal Item As FindBlockItem) As Integer
        If List.Count = 0 Then
            Return List.Add(Item)
        Else
            If Exist(Item.Key) = True Then
                For Each DbItem As FindBlockItem In List
                    If DbItem.Key = Item.Key Then
                        If Item.DwgFileDate.CompareTo(DbItem.DwgFileDate) > 0 Then ' If Same Date Keep the first
                            Return List.Add(Item)
                        End If
                    End If
                Next
            Else
                Return List.Add(Item)
            End If
            Return -1
        End If
    End Function

    Public Function Exist(ByVal key As String) As Boolean
        If Not List.Count = 0 Then
            For Each Bloc As FindBlockItem In List
                If Bloc.Key = key Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function


    ''' <summary>
    ''' List.Remove drops the first element equal to Item. FindBlockItem does not override Equals,
    ''' so this compares object references.
    ''' </summary>
    Public Sub remove(ByVal Item As FindBlockItem)
        List.Remove(Item)
    End Sub

    Default Public Overridable Property Item(ByVal Index As Integer) As FindBlockItem
        Get
            Return CType(List.Item(Index), FindBlockItem)
        End Get
        Set(ByVal Value As FindBlockItem)
            List.Item(Index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the first item whose key matches sKey, or Nothing when there is none.
    ''' </summary>
    Public ReadOnly Property Key(ByVal sKey As String) As FindBlockItem
        Get
            If Not List.Count = 0 Then
                For Each Val As FindBlockItem In List
                    If Val.Key = sKey Then
                        Return Val
                    End If
                Next
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Sorts InnerList directly, so the order is reordered in place using the comparer's rule.
    ''' </summary>
    Public Sub Sort(ByVal Icomparer As FindBlockSort)
        InnerList.Sort(Icomparer)
    End Sub
End Class

<Serializable()> _
Public Class FindBlockItem
    Private m_key As String
    Private m_DwgFileDate As DateTime
    Private m_DwgFileName As String
    Private m_FindBlockName As String
    Private m_InternalBlockName As String
    Private m_TypeBlock As TypeBlock

    ''' <summary>
    ''' Starts every string empty and the type at File. Assigning Nothing to a DateTime gives
    ''' DateTime.MinValue.
    ''' </summary>
    Public Sub New()
        m_key = String.Empty
        m_FindBlockName = String.Empty
        m_DwgFileDate = Nothing
        m_DwgFileName = String.Empty
        m_InternalBlockName = String.Empty
        m_TypeBlock = TypeBlock.File
    End Sub

    ''' <summary>
    ''' Sets only the file name: the other strings stay Nothing and TypeBlock keeps the enum's zero
    ''' value.
    ''' </summary>
    Public Sub New(ByVal DwgFileName As String)
        m_DwgFileName = DwgFileName
    End Sub
    Public Property DwgFileName() As String
        Get
            Return m_DwgFileName
        End Get
        Set(ByVal Value As String)
            m_DwgFileName = Value
        End Set
    End Property

    Public Property FindBlockName() As String
        Get
            Return m_FindBlockName
        End Get
        Set(ByVal Value As String)
            m_FindBlockName = Value
        End Set
    End Property

    Public Property InternalBlockName() As String
        Get
            Return m_InternalBlockName
        End Get
        Set(ByVal Value As String)
            m_InternalBlockName = Value
        End Set
    End Property

    Public Property TypeBlock() As TypeBlock
        Get
            Return m_TypeBlock
        End Get
        Set(ByVal Value As TypeBlock)
            m_TypeBlock = Value
        End Set
    End Property

    Public Property DwgFileDate() As DateTime
        Get
            Return m_DwgFileDate
        End Get
        Set(ByVal Value As DateTime)
            m_DwgFileDate = Value
        End Set
    End Property

    Public Property Key() As String
        Get
            Return m_key
        End Get
        Set(ByVal Value As String)
            m_key = Value
        End Set
    End Property
End Class

''' <summary>
''' Orders FindBlockItem objects by FindBlockName using CaseInsensitiveComparer. When m_Desc is True
''' the arguments are swapped, which reverses the order; for example "abc" then sorts after "ABD".
''' </summary>
Public Class FindBlockSort
    Implements IComparer
    Dim m_Desc As Boolean

    Public Sub New(ByVal Desc As Boolean)
        m_Desc = Desc
    End Sub

    Public Function Compare(ByVal X As Object, ByVal Y As Object) As Integer Implements _
        IComparer.Compare

        If m_Desc Then
            Return (New CaseInsensitiveComparer).Compare(CType(Y, FindBlockItem).FindBlockName, _
            CType(X, FindBlockItem).FindBlockName)
        Else
            Return (New CaseInsensitiveComparer).Compare(CType(X, FindBlockItem).FindBlockName, _
             CType(Y, FindBlockItem).FindBlockName)
        End If

    End Function
End Class
