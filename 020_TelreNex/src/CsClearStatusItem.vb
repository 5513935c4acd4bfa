' Defines ClearStatusItem, which records for one key the ClearDataResult, the ClearDataError and
' any exception of a clear operation, and ClearStatusColl, a CollectionBase list of these records
' found by position or by key. Option Compare Text makes the key lookup case-insensitive. Each
' item starts as None, None and Nothing under the key given to its constructor, and callers then
' update it through the properties.
Option Compare Text

#Region "Imports"
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
#End Region

''' <summary>
''' There is no parameterless constructor, so every status item must be created with a key.
''' </summary>
Public Class ClearStatusItem

    ''' <summary>
    ''' The initialisers give a known starting state: an empty key rather than Nothing, and both
    ''' codes at None until a result is recorded.
    ''' </summary>
    Private mvarKey As String = String.Empty
    Private mvarDataResult As ClearDataResult = ClearDataResult.None
    Private mvarDataError As ClearDataError = ClearDataError.None
    Private mvarExeption As System.Exception = Nothing
 
    Public Property Key() As String
        Get
            Return mvarKey
        End Get
        Set(value As String)
            mvarKey = value
        End Set
    End Property

    Public Property DataResult() As ClearDataResult
        Get
            Return mvarDataResult
        End Get
        Set(value As ClearDataResult)
            mvarDataResult = value
        End Set
    End Property

    Public Property DataError() As ClearDataError
        Get
            Return mvarDataError
        End Get
        Set(value As ClearDataError)
            mvarDataError = value
        End Set
    End Property

    Public Property ErrorException() As System.Exception
        Get
            Return mvarExeption
        End Get
        Set(value As System.Exception)
            mvarExeption = value
        End Set
    End Property

    ''' <summary>
    ''' Only the key is taken here. Passing Nothing replaces the empty-string default with Nothing.
    ''' </summary>
    Sub New(Key As String)
        mvarKey = Key
    End Sub

End Class


''' <summary>
''' Collection de Status
''' </summary>
Public Class ClearStatusColl
    Inherits CollectionBase

    ''' <summary>
    ''' Returns the zero-based index of the new item. Duplicate keys are accepted.
    ''' </summary>
    Public Function Add(Item As ClearStatusItem) As Integer
        Return (MyBase.List.Add(Item))
    End Function

    Default Public ReadOnly Property Item(Index As Integer) As ClearStatusItem
        Get
            Return CType(MyBase.List(Index), ClearStatusItem)
        End Get
    End Property

    ''' <summary>
    ''' Returns the first item whose key matches ignoring case, so "Client" finds an item created
    ''' with "CLIENT". It returns Nothing when the list is empty or no key matches, so callers must
    ''' test the result before use.
    ''' </summary>
    Public ReadOnly Property Key(ByVal iKey As String) As ClearStatusItem
        Get
            If (MyBase.List.Count > 0) Then
                For Each Item As ClearStatusItem In MyBase.List
                    If (Item.Key = iKey) Then
                        Return Item
                    End If
                Next
            End If
            Return Nothing
        End Get
    End Property

End Class
