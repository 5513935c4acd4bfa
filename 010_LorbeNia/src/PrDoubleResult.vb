''' <summary>
''' Holds a prompt outcome as a PromptStatus that starts at None and a Double value that starts at
''' 0. Both can be set freely, with no check tying the value to the status.
''' </summary>
Public Class PrDoubleResult

    Private m_Status As Autodesk.AutoCAD.EditorInput.PromptStatus
    Private m_Value As Double = 0

    Public Sub New()
        m_Status = Autodesk.AutoCAD.EditorInput.PromptStatus.None

    End Sub

    Public Property Status() As Autodesk.AutoCAD.EditorInput.PromptStatus
        Get
            Return m_Status
        End Get
        Set(ByVal value As Autodesk.AutoCAD.EditorInput.PromptStatus)
            m_Status = value
        End Set
    End Property

    Public Property Value() As Double
        Get
            Return m_Value
        End Get
        Set(ByVal value As Double)
            m_Value = value
        End Set
    End Property

End Class
