' Stores point records, keeps them in a typed collection, and sorts them by distance. PtsItem
' holds the data and is filled through its properties. PtsColl keeps PtsItem objects in the list
' that CollectionBase provides and finds them by Klabel. PtsSort orders any list of PtsItem by
' DistancePickPoint, ascending or descending. Option Compare Text makes the Klabel equality tests
' in PtsColl case-insensitive, so the labels "a1" and "A1" match.
Option Compare Text

Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

''' <summary>
''' An IComparer that can be passed to list sorts such as ArrayList.Sort. Every element it compares
''' must be a PtsItem, or DirectCast throws InvalidCastException.
''' </summary>
Public Class PtsSort
    Implements IComparer

    ''' <summary>
    ''' Fixed when the comparer is built. True reverses the order by swapping the operands.
    ''' </summary>
    Dim m_Desc As Boolean

    Public Sub New(Desc As Boolean)
        MyBase.New()
        m_Desc = Desc
    End Sub

    ''' <summary>
    ''' For two Double values, CaseInsensitiveComparer applies no case rule and compares them as
    ''' numbers. For example, distances 2.5 and 4.0 give a negative result in ascending mode and a
    ''' positive one in descending mode.
    ''' </summary>
    Public Function Compare(x As Object, y As Object) As Integer _
        Implements System.Collections.IComparer.Compare

        ' Swapping y and x reverses the order without negating the result. Larger
        ' DistancePickPoint values then sort first.
        If m_Desc Then
            Return New CaseInsensitiveComparer().Compare(DirectCast(y, PtsItem).DistancePickPoint, DirectCast(x, PtsItem).DistancePickPoint)
        Else
            Return New CaseInsensitiveComparer().Compare(DirectCast(x, PtsItem).DistancePickPoint, DirectCast(y, PtsItem).DistancePickPoint)
        End If

    End Function

End Class

''' <summary>
''' A mutable record for one point. Its fields start at their defaults (Nothing, 0, False, or the
''' default Point3d) until a caller sets them. No property checks or derives a value, so callers
''' must keep related fields, such as WcsPosition and UcsPosition, consistent themselves.
''' </summary>
Public Class PtsItem


    Dim m_BlockId As ObjectId
    Dim m_BlockName As String
    Dim m_BlockPosition As Point3d

    Dim m_PtsId As ObjectId
    Dim m_WcsPosition As Point3d
    Dim m_UcsPosition As Point3d
    Dim m_OthoPosition As Point3d
    Dim m_DistanceOrigin As Double
    Dim m_DistancePickPoint As Double
    Dim m_AngleOrigin As Double
    Dim m_Diamètre As Double
    Dim m_Angle As Double


    Dim m_Klabel As String
    Dim m_Kvalue As Double
    Dim m_KcValue As Double
    Dim m_KOrigin As Point3d
    Dim m_PtsTypePe As EuPeTypePe

    Dim m_UnionId As ObjectId
    Dim m_AsUnion As Boolean

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Sets only UcsPosition and Diamètre. WcsPosition, the distances and the label keep their
    ''' defaults until they are assigned.
    ''' </summary>
    Public Sub New(UcsPosition As Point3d, Diamètre As Double)
        MyBase.New
        m_UcsPosition = UcsPosition
        m_Diamètre = Diamètre
    End Sub

    Public Property BlockId As ObjectId
        Get
            Return m_BlockId
        End Get
        Set(value As ObjectId)
            m_BlockId = value
        End Set
    End Property

    Public Property BlockName As String
        Get
            Return m_BlockName
        End Get
        Set(value As String)
            m_BlockName = value
        End Set

    End Property

    Public Property BlockPosition As Point3d
        Get
            Return m_BlockPosition
        End Get
        Set(value As Point3d)
            m_BlockPosition = value
        End Set
    End Property

    Public Property PtsId As ObjectId
        Get
            Return m_PtsId
        End Get
        Set(value As ObjectId)
            m_PtsId = value
        End Set
    End Property

    Public Property WcsPosition As Point3d
        Get
            Return m_WcsPosition
        End Get
        Set(value As Point3d)
            m_WcsPosition = value
        End Set
    End Property

    Public Property UcsPosition As Point3d
        Get
            Return m_UcsPosition
        End Get
        Set(value As Point3d)
            m_UcsPosition = value
        End Set
    End Property

    Public Property OthoPosition As Point3d
        Get
            Return m_OthoPosition
        End Get
        Set(value As Point3d)
            m_OthoPosition = value
        End Set
    End Property

    Public Property Diamètre As Double
        Get
            Return m_Diamètre
        End Get
        Set(value As Double)
            m_Diamètre = value
        End Set
    End Property

    ''' <summary>
    ''' PtsSort orders items by this value, so it must be set before a sort. Items left at 0 sort
    ''' together at the low end in ascending order.
    ''' </summary>
    Public Property DistancePickPoint As Double
        Get
            Return m_DistancePickPoint
        End Get
        Set(value As Double)
            m_DistancePickPoint = value
        End Set
    End Property

    Public Property DistanceOrigin As Double
        Get
            Return m_DistanceOrigin
        End Get
        Set(value As Double)
            m_DistanceOrigin = value
        End Set
    End Property

    Public Property AngleOrigin As Double
        Get
            Return m_AngleOrigin
        End Get
        Set(value As Double)
            m_AngleOrigin = value
        End Set
    End Property

    Public Property Angle As Double
        Get
            Return m_Angle
        End Get
        Set(value As Double)
            m_Angle = value
        End Set
    End Property

    Public Property Klabel As String
        Get
            Return m_Klabel
        End Get
        Set(value As String)
            m_Klabel = value
        End Set
    End Property

    Public Property Kvalue As Double
        Get
            Return m_Kvalue
        End Get
        Set(value As Double)
            m_Kvalue = value
        End Set
    End Property

    Public Property KcValue As Double
        Get
            Return m_KcValue
        End Get
        Set(value As Double)
            m_KcValue = value
        End Set
    End Property

    Public Property KOrigin As Point3d
        Get
            Return m_KOrigin
        End Get
        Set(value As Point3d)
            m_KOrigin = value
        End Set
    End Property

    Public Property PtsTypePe As EuPeTypePe
        Get
            Return m_PtsTypePe
        End Get
        Set(value As EuPeTypePe)
            m_PtsTypePe = value
        End Set
    End Property

    Public Property UnionId As ObjectId
        Get
            Return m_UnionId
        End Get
        Set(value As ObjectId)
            m_UnionId = value
        End Set
    End Property

    Public Property AsUnion As Boolean
        Get
            Return m_AsUnion
        End Get
        Set(value As Boolean)
            m_AsUnion = value
        End Set
    End Property

End Class

''' <summary>
''' Wraps CollectionBase so that callers add and read PtsItem without casting. Lookups by label scan
''' the list in order, so their cost grows with the item count.
''' </summary>
Public Class PtsColl
    Inherits CollectionBase


    Public Overloads Sub add(PtsItem As PtsItem)
        Me.List.Add(PtsItem)
    End Sub

    ''' <summary>
    ''' The CType cast cannot fail for items added through add. An index outside the list raises the
    ''' out-of-range exception from CollectionBase.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As PtsItem
        Get
            Return CType(Me.List.Item(index), PtsItem)
        End Get
    End Property

    ''' <summary>
    ''' Returns False on an empty list or when no label matches, because a VB function with no
    ''' Return yields its type's default value. The test ignores case, so "k1" matches an item
    ''' labelled "K1".
    ''' </summary>
    Public Function Contains(KLabel As String) As Boolean

        If Not List.Count = 0 Then
            For Each x As PtsItem In List
                If x.Klabel = KLabel Then
                    Return True
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing on an empty list or when no item carries the label. When several items share
    ''' a label, only the first one in list order is returned.
    ''' </summary>
    Public Function GetAtItem(KLabel As String) As PtsItem

        ' Item is reused as the loop variable. The explicit Return Nothing afterwards means a
        ' failed search never returns the last item visited.
        Dim Item As PtsItem = Nothing
        If Not List.Count = 0 Then
            For Each Item In List
                ' This comparison ignores case under Option Compare Text, so the first item whose
                ' label differs only in case is returned.
                If Item.Klabel = KLabel Then
                    Return Item
                End If
            Next
        End If
        Return Nothing
    End Function

End Class
