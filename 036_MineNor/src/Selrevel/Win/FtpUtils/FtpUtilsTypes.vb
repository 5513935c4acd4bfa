Imports System.Runtime.CompilerServices

' What FtpUtils and its WPF callers reach under Selrevel.Win.FtpUtils.* and the first commit lacks.
Namespace Selrevel.Win.FtpUtils.DataSet
''' <summary>The same server file as MineNor.DsVersionIdents, under the name the FluentFTP code uses.</summary>
Public Class DsVersionIdents
    Inherits Global.MineNor.DsVersionIdents
End Class
End Namespace

Namespace Selrevel.Win.FtpUtils.Extension
Public Module IdentExtension
    ''' <summary>"ABCD1234EFGH" with " " gives "ABCD 1234 EFGH"; other lengths come back unchanged.</summary>
    <Extension>
    Public Function FormatKey(Key As String, Optional LitteralChar As String = " ") As String
        Return If(Key IsNot Nothing AndAlso Key.Length = 12, Key.Insert(8, LitteralChar).Insert(4, LitteralChar), Key)
    End Function

    ''' <summary>Removes the separators of a 14-character ident ("ABCD 1234 EFGH" gives "ABCD1234EFGH").</summary>
    <Extension>
    Public Function UnFormatKey(Key As String) As String
        Return If(Key IsNot Nothing AndAlso Key.Length = 14, Key.Replace(" ", "").Replace("-", ""), Key)
    End Function

    ''' <summary>The text, or LitteralChar when it is empty (the licence forms show "-" for an empty field).</summary>
    Public Function NullText(Text As String, Optional LitteralChar As String = "-") As String
        Return If(String.IsNullOrEmpty(Text), LitteralChar, Text)
    End Function
End Module
End Namespace

Namespace Selrevel.Win.FtpUtils
''' <summary>A status text of the FTP code (licence server, updater) for the views.</summary>
Public Class FtpStatusMessageEventArgs
    Inherits EventArgs
    Public ReadOnly Property StatusMessage As String
    Public ReadOnly Property Exception As Exception
    Public ReadOnly Property IsError As Boolean
    Public Sub New(StatusMessage As String, Exception As Exception, IsError As Boolean)
        Me.StatusMessage = StatusMessage
        Me.Exception = Exception
        Me.IsError = IsError
    End Sub
End Class
End Namespace

Namespace Selrevel.Win.FtpUtils.Datas
''' <summary>A full version found on the update server: its folder name, its installer and the folder's path.</summary>
Public Class VersionItem
    Public Property Version As String
    Public Property FileName As String
    Public Property FtpPath As String
End Class
End Namespace

Namespace Selrevel.Win.FtpUtils.Outlook
''' <summary>The licence manager's mail request through the mail program "Outlook.Application".</summary>
Public Class CsOutlookMail
    ''' <summary>True when the mail program's automation server can be made.</summary>
    Public Shared Function OutlookInstalled() As Boolean
        Try
            Return Global.MineNor.ComServer.CreateObject("Outlook.Application") IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function SendOutLookMail(Subject As String, Body As String, SendTo As String, SendFrom As String, FileAttachement As String) As Boolean
        Return Global.MineNor.CsOutlookMail.SendMail(Subject, Body, SendTo, SendFrom, FileAttachement)
    End Function

    ''' <summary>The file the user picks to attach to the mail; "" when cancelled.</summary>
    Public Shared Function FindFileAttachement() As String
        Using Dlg As New System.Windows.Forms.OpenFileDialog With {.CheckFileExists = True}
            Return If(Dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK, Dlg.FileName, String.Empty)
        End Using
    End Function
End Class
End Namespace
