' Holds an SMTP connection type together with its list index and display text.
Imports EASendMail

Namespace MVVM

    Public Class ConnectTypeData
        Public Property Index As Integer
        Public Property Value As SmtpConnectType
        Public Property Text As String
    End Class

End Namespace
