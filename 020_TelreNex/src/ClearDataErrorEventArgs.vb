' Bundles the result code and the exception of a failed clear run for error event handlers; the
' constructor sets both, and ErrorData stays writable so a handler can replace the result code
' afterwards.
#Region "Imports"
Imports System.Data.OleDb
#End Region

''' <summary>
''' argument de l'Event sur Erreur de Clearr
''' </summary>
Public Class ClearDataErrorEventArgs
    Inherits EventArgs

    Public m_ClearDataResult As ClearDataResult
    Public m_Exception As Exception
    Public Sub New(ClearDataResult As ClearDataResult, Exception As Exception)
        m_ClearDataResult = ClearDataResult
        m_Exception = Exception
    End Sub

    Public Property ErrorData() As ClearDataResult
        Get
            Return Me.m_ClearDataResult
        End Get
        Set(value As ClearDataResult)
            m_ClearDataResult = value
        End Set
    End Property
    ''' <summary>
    ''' Read-only here, but m_Exception is a public field and can still be reassigned directly.
    ''' </summary>
    Public ReadOnly Property ErrorException() As Exception
        Get
            Return Me.m_Exception
        End Get
    End Property

End Class
