Imports MelviBex

Namespace MineNor
Public Class FtpDeclare
    ''' <summary>
    ''' Server root that FtpConnect combines with / for the listing and with the XML file name for
    ''' the download.
    ''' </summary>
    Public Const DEF_FTP_BASEADRESSE_SELREVEL As String = "ftp://update_user@updates.example"
    Public Const DEF_FTP_PATH_SELREVEL As String = "/data/download/SELREVEL"
    Public Const DEF_FTP_PATH_DWGCLEANTOOLS As String = "/data/download/DWGCLEANTOOLS"
    Public Const DEF_FTP_PATH_BRIROREN As String = "/data/download/BRIROREN"
    Public Const DEF_FTP_PATH_UPDATEADMIN As String = ""

    Public Const DEF_FTP_USER As String = "update_user"
    Public Const DEF_FTP_PASS As String = "<FTP_PASSWORD>"

    ''' <summary>
    ''' Same text as the registry default and download name used in FtpConnect.
    ''' </summary>
    Public Const DEF_FTP_FILEXML As String = "UpdVersionIdent.xml"

#Region "Constante"

    Public Const DEF_UNK_VERSION As String = "Unknow"
    Public Const DEF_EMAIL_SUPPORT As String = "support@updates.example"

#End Region

End Class
End Namespace
Namespace MineNor
''' <summary>
''' Carries one message string, set in the constructor and read-only afterwards.
''' </summary>
Public Class FtpErrorMessageEventArgs
    Inherits EventArgs

    Private m_Message As String
    Public ReadOnly Property Message As String
        Get
            Return Me.m_Message
        End Get
    End Property
    Public Sub New(Message As String)
        Me.m_Message = Message
    End Sub
End Class
End Namespace
