' PublishLayoutItem carries a layout name, a file name and a type folder name for the plot dialog.
' PublishLayoutsCollection keeps these items in a CollectionBase list and finds them by LayoutName
' with linear scans. LayoutsSort orders items by LayoutName for Sort. Option Compare Text makes
' the name equality tests in Key and ExistLayoutName case-insensitive, so "Layout1" matches
' "LAYOUT1".
Option Compare Text
Imports System.Collections
Imports System

''' <summary>
''' items for layout in plot dialog
''' </summary>
''' <remarks></remarks>
Public Class PublishLayoutItem
    ''' <summary>
    ''' These fields start as empty strings, but the constructor overwrites all three with its
    ''' arguments, whatever they are.
    ''' </summary>
    Private m_LayoutName As String = String.Empty
    Private m_FileName As String = String.Empty
    Private m_TypeFolderName As String = String.Empty

    Public Sub New(ByVal LayoutName As String, ByVal FileName As String, ByVal TypeFolderName As String)
        Me.m_LayoutName = LayoutName
        Me.m_FileName = FileName
        Me.m_TypeFolderName = TypeFolderName
    End Sub

    Public Property LayoutName() As String
        Get
            Return m_LayoutName
        End Get
        Set(ByVal value As String)
            Me.m_LayoutName = value
        End Set
    End Property
    Public Property FileName() As String
        Get
            Return m_FileName
        End Get
        Set(ByVal value As String)
            Me.m_FileName = value
        End Set
    End Property
    Public Property TypeFolderName() As String
        Get
            Return m_TypeFolderName
        End Get
        Set(ByVal value As String)
            Me.m_TypeFolderName = value
        End Set
    End Property

End Class

''' <summary>
''' classe collection for layout in plot dialog
''' </summary>
''' <remarks></remarks>
Public Class PublishLayoutsCollection
    Inherits System.Collections.CollectionBase
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Duplicate layout names are accepted, and Key then returns only the first one added.
    ''' </summary>
    Public Sub add(ByVal Item As PublishLayoutItem)
        Me.List.Add(Item)
    End Sub

    ''' <summary>
    ''' Scans the items in list order and returns the first whose LayoutName equals iKey ignoring
    ''' case. It returns Nothing when the collection is empty or nothing matches.
    ''' </summary>
    Public ReadOnly Property Key(ByVal iKey As String) As PublishLayoutItem
        'il faut boucler sur les éléments de la collection pour trouvé
        Get
            Dim ItemLayoutPdf As PublishLayoutItem
            If Me.List.Count > 0 Then
                Dim oEnum As System.Collections.IEnumerator = Me.List.GetEnumerator()
                While oEnum.MoveNext()
                    ItemLayoutPdf = CType(oEnum.Current, PublishLayoutItem)
                    If ItemLayoutPdf.LayoutName = iKey Then
                        Return ItemLayoutPdf
                    End If
                End While
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Sorts the underlying list in place, so the indices used by Item change afterwards. The
    ''' comparer casts every element to PublishLayoutItem.
    ''' </summary>
    Public Sub Sort(ByVal Icomparer As LayoutsSort)
        Me.InnerList.Sort(Icomparer)
    End Sub

    Public Function ExistLayoutName(ByVal LayoutName As String) As Boolean
        ' Stays False for an empty collection or when no name matches.
        ExistLayoutName = False
        If Me.List.Count > 0 Then
            Dim oEnum As System.Collections.IEnumerator = Me.List.GetEnumerator()
            Dim ItemLayoutPdf As PublishLayoutItem
            While oEnum.MoveNext()
                ItemLayoutPdf = CType(oEnum.Current, PublishLayoutItem)
                If ItemLayoutPdf.LayoutName = LayoutName Then
                    Return True
                End If
            End While
        End If
    End Function
    ''' <summary>
    ''' The index is zero-based, and an index outside 0 to Count-1 throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As PublishLayoutItem
        Get
            Return CType(Me.List.Item(index), PublishLayoutItem)
        End Get
    End Property
End Class

''' <summary>
''' Ordonner une ArrayList
''' </summary>
''' <remarks></remarks>
Public Class LayoutsSort
    Implements System.Collections.IComparer
    ''' <summary>
    ''' Fixed at construction. True gives descending order.
    ''' </summary>
    Dim m_Desc As Boolean

    Public Sub New(ByVal Desc As Boolean)
        MyBase.new()
        m_Desc = Desc
    End Sub

    Public Overloads Function Compare(ByVal x As Object, _
                           ByVal y As Object) As Integer _
                           Implements System.Collections.IComparer.Compare

        ' Swapping x and y reverses the order. For "a2" and "B1", ascending gives a2 then B1 and
        ' descending gives B1 then a2, regardless of letter case.
        If m_Desc Then
            Return New System.Collections.CaseInsensitiveComparer() _
                                 .Compare(CType(y, PublishLayoutItem).LayoutName, _
                                          CType(x, PublishLayoutItem).LayoutName)
        Else
            Return New System.Collections.CaseInsensitiveComparer() _
                                 .Compare(CType(x, PublishLayoutItem).LayoutName, _
                                          CType(y, PublishLayoutItem).LayoutName)
        End If
    End Function

End Class
