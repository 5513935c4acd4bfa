''' <summary>
''' Four EventArgs types carry the payloads of data-control events: a failure with its
''' CtrlDataResult and exception, a per-row failure with its DataRow, line number and exception,
''' per-row progress with row counts and a deleted reference, and a final summary with result and
''' counts. Each constructor copies its arguments into public fields, and the properties read those
''' fields. Only ErrorData and Row have setters, so handlers can replace those two through
''' properties.
''' </summary>
Public Class CtrlDataErrorEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' The fields are public, so a handler can change any stored value directly, even where the
    ''' matching property is read-only.
    ''' </summary>
    Public m_CtrlDataResult As CtrlDataResult
    Public m_Exception As Exception

    Public Sub New(ByVal CtrlDataResult As CtrlDataResult, ByVal [Exception] As Exception)
        m_CtrlDataResult = CtrlDataResult
        m_Exception = [Exception]
    End Sub

    Public Property ErrorData() As CtrlDataResult
        Get
            ErrorData = m_CtrlDataResult
        End Get
        Set(ByVal Value As CtrlDataResult)
            m_CtrlDataResult = Value
        End Set
    End Property
    ''' <summary>
    ''' The constructor stores the exception without checking it, so this can return Nothing if
    ''' Nothing was passed.
    ''' </summary>
    Public ReadOnly Property ErrorException() As Exception
        Get
            ErrorException = m_Exception
        End Get
    End Property
End Class

Public Class CtrlDataRowErrorEventArgs
    Inherits EventArgs

    Public m_Row As DataRow
    ''' <summary>
    ''' This is the line number exactly as the caller passed it; no base, zero or one, is enforced
    ''' here.
    ''' </summary>
    Public m_Ligne As Int32
    Public m_Exception As Exception

    Public Sub New(ByVal Row As DataRow, ByVal Ligne As Int32, ByVal [Exception] As Exception)
        m_Row = Row
        m_Ligne = Ligne
        m_Exception = [Exception]
    End Sub

    ''' <summary>
    ''' A handler can replace the row through this setter, and the change is seen by any code
    ''' holding the same args instance.
    ''' </summary>
    Public Property Row() As DataRow
        Get
            Row = m_Row
        End Get
        Set(ByVal Value As DataRow)
            m_Row = Value
        End Set
    End Property
    Public ReadOnly Property ErrorLigne() As Int32
        Get
            ErrorLigne = m_Ligne
        End Get
    End Property
    Public ReadOnly Property ErrorException() As Exception
        Get
            ErrorException = m_Exception
        End Get
    End Property
End Class

Public Class CtrlDataRowEventArgs
    Inherits EventArgs

    Public m_Row As DataRow
    Public m_RowsCount As Int32
    Public m_RowsDeleted As Int32
    Public m_RefDeleted As String

    Public Sub New(ByVal Row As DataRow, ByVal RowsCount As Int32, ByVal RowsDeleted As Int32, ByVal RefDeleted As String)
        m_Row = Row
        m_RowsCount = RowsCount
        m_RowsDeleted = RowsDeleted
        m_RefDeleted = RefDeleted
    End Sub

    Public Property Row() As DataRow
        Get
            Row = m_Row
        End Get
        Set(ByVal Value As DataRow)
            m_Row = Value
        End Set
    End Property
    ''' <summary>
    ''' This returns the RowsCount given to the constructor unchanged; despite the Error prefix, no
    ''' filtering to failed rows happens here.
    ''' </summary>
    Public ReadOnly Property ErrorRowsCount() As Int32
        Get
            ErrorRowsCount = m_RowsCount
        End Get
    End Property
    Public ReadOnly Property ErrorRowsDeleted() As Int32
        Get
            ErrorRowsDeleted = m_RowsDeleted
        End Get
    End Property
    Public ReadOnly Property RefDeleted() As String
        Get
            RefDeleted = m_RefDeleted
        End Get
    End Property
End Class

Public Class CtrlDataEndEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Unlike CtrlDataErrorEventArgs, every property of this type is read-only, but the public
    ''' fields remain writable.
    ''' </summary>
    Public m_CtrlResult As CtrlDataResult
    Public m_RowsCount As Int32
    Public m_RowsDeleted As Int32

    Public Sub New(ByVal CtrlResult As CtrlDataResult, ByVal RowsCount As Int32, ByVal RowsDeleted As Int32)
        m_CtrlResult = CtrlResult
        m_RowsCount = RowsCount
        m_RowsDeleted = RowsDeleted
    End Sub

    Public ReadOnly Property CtrlResult() As CtrlDataResult
        Get
            CtrlResult = m_CtrlResult
        End Get
    End Property
    Public ReadOnly Property RowsCount() As Int32
        Get
            RowsCount = m_RowsCount
        End Get
    End Property
    Public ReadOnly Property RowsDeleted() As Int32
        Get
            RowsDeleted = m_RowsDeleted
        End Get
    End Property
End Class
