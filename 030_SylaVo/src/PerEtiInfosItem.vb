' Holds a Long in HandlePer and an ObjectId in IdEti through plain get/set properties.
Imports Autodesk.AutoCAD.DatabaseServices

Public Class PerEtiInfosItem
    Private m_HandlePer As Long
    Public Property HandlePer() As Long
        Get
            Return m_HandlePer
        End Get
        Set(ByVal value As Long)
            m_HandlePer = value
        End Set
    End Property
    Public Property IdEti() As ObjectId
        Get
            Return m_IdEti
        End Get
        Set(ByVal value As ObjectId)
            m_IdEti = value
        End Set
    End Property
    Private m_IdEti As ObjectId
    ''' <summary>
    ''' HandlePer starts at 0, while IdEti keeps the default ObjectId.
    ''' </summary>
    Public Sub New()
        m_HandlePer = 0
    End Sub
End Class
