' Reports a failure while reading one DataTable row, carrying the row, its line number and the
' exception thrown, all given to the constructor. Row stays writable for handlers, while the line
' number and exception are read-only properties over public fields.
#Region "Imports"
Imports System.Data
Imports System.Data.OleDb
#End Region

''' <summary>
''' argument de l'Event sur Erreur de liscture de row Datatable
''' </summary>
Public Class ClearDataRowErrorEventArgs
    Inherits EventArgs

    Public m_Row As DataRow
    Public m_Ligne As Integer
    Public m_Exception As Exception
    Public Sub New(Row As DataRow, Ligne As Integer, Exception As Exception)
        m_Row = Row
        m_Ligne = Ligne
        m_Exception = Exception
    End Sub

    Public Property Row() As DataRow
        Get
            Return Me.m_Row
        End Get
        Set(value As DataRow)
            m_Row = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the line number exactly as passed in; no zero- or one-based adjustment is applied
    ''' here.
    ''' </summary>
    Public ReadOnly Property ErrorLigne() As Integer
        Get
            Return Me.m_Ligne
        End Get
    End Property
    Public ReadOnly Property ErrorException() As Exception
        Get
            Return Me.m_Exception
        End Get
    End Property

End Class
