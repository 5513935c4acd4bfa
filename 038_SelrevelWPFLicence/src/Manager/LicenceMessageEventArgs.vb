' Event data that carries one read-only message string, set once in the constructor and never
' changed afterwards.
Namespace Manager

  Public Class LicenceMessageEventArgs
    Inherits System.EventArgs

    Private m_Message As String

    Public ReadOnly Property Message As String
      Get
        Return m_Message
      End Get
    End Property

    Public Sub New(ByVal Message As String)
      ' The value is stored as given, so a Nothing message is returned unchanged by Message.
      m_Message = Message
    End Sub

  End Class

End Namespace
