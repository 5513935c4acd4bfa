' Carries the outcome of a finished clear run to event handlers: a ClearDataResult code plus two
' row counts, all set once by the constructor and read back through read-only properties.
#Region "Imports"
Imports System.Data.OleDb
#End Region

''' <summary>
''' argument de l'Event sur Fin de Clearr
''' </summary>
Public Class ClearDataEndEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' These fields are Public, so a handler can still change values that the read-only properties
    ''' then return.
    ''' </summary>
    Public m_ClearResult As ClearDataResult
    Public m_RowsCount As Integer
    Public m_RowsAdd As Integer

    Public Sub New(ClearResult As ClearDataResult, RowsCount As Integer, RowsAdd As Integer)
        m_ClearResult = ClearResult
        m_RowsCount = RowsCount
        m_RowsAdd = RowsAdd
    End Sub

    Public ReadOnly Property ClearResult() As ClearDataResult
        Get
            Return Me.m_ClearResult
        End Get
    End Property
    Public ReadOnly Property RowsCount() As Integer
        Get
            Return Me.m_RowsCount
        End Get
    End Property
    Public ReadOnly Property RowsAdd() As Integer
        Get
            Return Me.m_RowsAdd
        End Get
    End Property

End Class
