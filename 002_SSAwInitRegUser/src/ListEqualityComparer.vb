''' <summary>
''' Compares two lists as multisets. They are equal when they hold the same items the same number of
''' times, in any order, using the given item comparer or EqualityComparer(Of T).Default when
''' Nothing is passed. Equals copies y and removes each matched item of x, so duplicates count; two
''' Nothing lists are equal, one Nothing is not. GetHashCode adds 31 times each sorted item hash to
''' 17, so hashes 3 and 5 give 17+93+155=265 in either order, which keeps it consistent with Equals.
''' </summary>
Public Class ListEqualityComparer(Of T)
    Implements IEqualityComparer(Of List(Of T))

    Private ReadOnly _itemEqualityComparer As IEqualityComparer(Of T)

    Public Shared ReadOnly [Default] As New ListEqualityComparer(Of T)

    Public Sub New()
        Me.New(Nothing)
    End Sub

    Public Sub New(ByVal itemEqualityComparer As IEqualityComparer(Of T))
        _itemEqualityComparer = If(itemEqualityComparer, EqualityComparer(Of T).Default)
    End Sub

    Public Overridable Overloads Function Equals(ByVal x As List(Of T), ByVal y As List(Of T)) As Boolean Implements IEqualityComparer(Of List(Of T)).Equals
        If Object.ReferenceEquals(x, y) Then
            Return True
        End If
        If Object.ReferenceEquals(x, Nothing) OrElse Object.ReferenceEquals(y, Nothing) Then
            Return False
        End If
        ' Lists are equal when they hold the same items the same number of times. Order is
        ' ignored.
        If x.Count <> y.Count Then
            Return False
        End If
        Dim remaining As New List(Of T)(y)
        For Each item As T In x
            Dim index As Integer = remaining.FindIndex(Function(r) _itemEqualityComparer.Equals(item, r))
            If index < 0 Then
                Return False
            End If
            remaining.RemoveAt(index)
        Next
        Return True
    End Function

    Public Overridable Overloads Function GetHashCode(ByVal list As List(Of T)) As Integer Implements IEqualityComparer(Of List(Of T)).GetHashCode
        Dim result As Integer = 17
        For Each hash As Integer In list.[Select](Function(x) _itemEqualityComparer.GetHashCode(x)).OrderBy(Function(h) h)
            result = result + 31 * hash
        Next
        Return result
    End Function
End Class
