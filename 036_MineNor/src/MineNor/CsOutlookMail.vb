Imports System.Reflection
Imports System.Runtime.InteropServices

Namespace MineNor
''' <summary>Sends a mail through the mail program registered as "Outlook.Application".</summary>
Public Class CsOutlookMail
    ''' <summary>Composes the mail (an attachment when FileAttachement is not empty) and sends it.</summary>
    Public Shared Function SendMail(Subject As String, Body As String, SendTo As String, SendFrom As String, FileAttachement As String) As Boolean
        Dim OlApp As Object = CreateObject("Outlook.Application")
        Dim Mail As Object = OlApp.CreateItem(0) ' olMailItem
        Mail.Subject = Subject
        Mail.Body = Body
        Mail.To = SendTo
        Mail.SentOnBehalfOfName = SendFrom
        If Not String.IsNullOrEmpty(FileAttachement) Then Mail.Attachments.Add(FileAttachement)
        Mail.Send()
        Return True
    End Function
End Class

Friend Module ComServer
    ''' <summary>
    ''' There is no COM here: makes the class whose ProgId attribute or full name is ProgId, looked up
    ''' in the assembly named by the ProgId's first part (beside the program), then in the loaded ones.
    ''' </summary>
    Function CreateObject(ProgId As String) As Object
        Dim Found As Type = Type.GetType(ProgId & ", " & ProgId.Split("."c)(0), False)
        For Each Asm As Assembly In AppDomain.CurrentDomain.GetAssemblies()
            If Found IsNot Nothing Then Exit For
            Try
                Found = Asm.GetTypes().FirstOrDefault(Function(T) T.FullName = ProgId OrElse
                    T.GetCustomAttributes(GetType(ProgIdAttribute), False).Cast(Of ProgIdAttribute)().Any(Function(P) P.Value = ProgId))
            Catch ex As ReflectionTypeLoadException
            End Try
        Next
        If Found Is Nothing Then Throw New Exception("Cannot create ActiveX component.")
        Return Activator.CreateInstance(Found)
    End Function
End Module
End Namespace
