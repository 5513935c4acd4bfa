''' <summary>
''' Typed list of InsertReference. An index out of range throws ArgumentOutOfRangeException.
''' </summary>
Public Class InsertReferenceCollection
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' No check is made for Nothing or repeated paths, so NewInsertOption can meet a duplicate key
    ''' from this list.
    ''' </summary>
    Public Sub Add(ByVal Value As InsertReference)
        List.Add(Value)
    End Sub

    Default Public ReadOnly Property Items(ByVal Index As Integer) As InsertReference
        Get
            ' Both Add overloads here store only InsertReference, so the CType cast succeeds for
            ' items added through them.
            Return CType(List(Index), InsertReference)
        End Get
    End Property

    'SURCHARGE '
    Public Sub Add(ByVal SymbolPath As String, ByVal SymbolName As String)
        Dim newSubcollectionClass As New InsertReference
        newSubcollectionClass.SymbolPath = SymbolPath
        newSubcollectionClass.SymbolName = SymbolName
        Add(newSubcollectionClass)
    End Sub
End Class
