' Gathers the static helpers behind the licence screen: formatting the applicant label, saving
' licence data to the registry and an XML file, fetching data from the server, sending the
' code-request mail by SMTP or Outlook, and showing the about box and a licence diagnostic dump.
' The methods report their outcome both through MessageBox dialogs and through their return
' values. Option Compare Text makes the = and <> string tests here case-insensitive, so two paths
' that differ only in letter case compare as equal.
Option Compare Text

Imports System.Text
Imports System.Windows.Forms
Imports EASendMail
Imports MelviBex
Imports Selrevel.WPF.Licence.Manager
Imports Selrevel.WPF.Licence.MVVM
Imports Selrevel.WPF.Licence.Resources
Imports Selrevel.WPF.Licence.Utils
Imports Selrevel.Win.FtpUtils.Outlook

''' <summary>
''' Holds no state, and every member is Shared, so the methods can be called in any order without
''' setup.
''' </summary>
Public Class ApplyService

    ''' <summary>Apply to UI</summary>
    Public Shared Function Apply(Name As String, FirstName As String, Email As String) As String
        ' Two spaces come before "Email:", so the inputs A, B and C give "A B  Email:C".
        Return String.Concat(Name, " ", FirstName, "  Email:", Email)
    End Function


    ''' <summary>Save Ident</summary>
    Public Shared Function SaveLicence(DataLicence As DataLicenceItem, Optional ShowMessage As Boolean = True) As Boolean

        Try
            ' Plain And evaluates both sides, so the XML file is written even when the registry
            ' write fails. Success requires both writes to return True.
            If CsLicenceUtils.WriteDataToRegistre(DataLicence) And CsLicenceUtils.WriteDatasToXmlFile(DataLicence) Then
                If ShowMessage Then MessageBox.Show(Resources.Resources.Lic_MsgSaveValues_Text, Resources.Resources.Lic_MsgSaveValues_Caption, 0, MessageBoxIcon.Information)
                Return True
            Else
                ' On this path no Return runs, so the function ends with the Boolean default of
                ' False.
                If ShowMessage Then MessageBox.Show(Resources.Resources.Lic_MsgSaveValuesError_Text, Resources.Resources.Lic_MsgSaveValues_Caption, 0, MessageBoxIcon.Error)
            End If


        Catch ex As Exception

            ' A bare Throw keeps the original stack trace and shows no dialog, so exceptions from
            ' either write reach the caller.
            Throw
        End Try

    End Function


    ''' <summary>
    ''' Passes the identifier straight to GetDataFromServeur and returns its result as is.
    ''' </summary>
    Public Shared Function DataFromServer(Ident As String) As DataLicenceItem
        Return CsLicenceUtils.GetDataFromServeur(Ident)
    End Function

    ''' <summary>Send Mail</summary>
    ''' <remarks>
    ''' UseSmtpMail -> Use SmtpMail , else outlook
    ''' </remarks>
    Public Shared Function SendMailRequestCode(MailBody As String, FileAttachement As String, Data As DataLicenceItem, UseSmtpMail As Boolean) As Boolean

        Try


            ' The warning text treats FileInUse as covering both a missing file and a locked one.
            ' The user can either drop the attachment or cancel the send, which returns False.
            If CsFileFolder.FileInUse(FileAttachement) Then

                If MessageBox.Show($"Le Fichier attaché : <{FileAttachement}> n'existe pas ou est en cours d'utilisation" & vbNewLine & vbNewLine &
                                   "Voulez-vous quand même envoyer le message sans ce fichier ?.", "Fichier attaché invalide", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    ' The emptied path is used only by the Outlook branch, because SendSmtpMail
                    ' takes no attachment argument.
                    FileAttachement = String.Empty
                Else
                    Return False
                End If
            End If

            If UseSmtpMail Then
                ' The warning appears only when server, user and password are all empty; if any
                ' one of them is set, a send is attempted. After the warning the method returns
                ' False.
                If Data.ServerName = String.Empty And Data.UserName = String.Empty And Data.PassWord = String.Empty Then
                    MessageBox.Show(Resources.Resources.Lic_Msg_ParameterSmtp_Null_Text1 & vbNewLine &
                                    Resources.Resources.Lic_Msg_ParameterSmtp_Null_Text2, "Paramètres SMTP", 0, MessageBoxIcon.Warning)
                Else
                    ' SendSmtpMail shows its own error dialog before it returns False, so a failed
                    ' SMTP send produces two dialogs.
                    If SendSmtpMail(Resources.Resources.Lic_SendMail_Subject, MailBody, Data) Then
                        MessageBox.Show(Resources.Resources.Lic_MsgSendMail_Text, Resources.Resources.Lic_MsgSendMail_Caption, 0, MessageBoxIcon.Information)
                        Return True
                    Else
                        MessageBox.Show(Resources.Resources.Lic_MsgSendMail_SMTP_Text1 & vbNewLine & vbNewLine &
                                        Resources.Resources.Lic_MsgSendMail_SMTP_Text2, "Licence", 0, MessageBoxIcon.Error)
                    End If
                End If

            Else
                ' If Outlook is not detected, no dialog is shown and the method returns False.
                If CsOutlookMail.OutlookInstalled() Then
                    If CsOutlookMail.SendOutLookMail(Resources.Resources.Lic_SendMail_Subject, MailBody, Data.EmailRequestCode, Data.SendFrom, FileAttachement) Then
                        MessageBox.Show(Resources.Resources.Lic_MsgSendMail_Text, Resources.Resources.Lic_MsgSendMail_Caption, 0, MessageBoxIcon.Information)
                        Return True
                    Else
                        MessageBox.Show(Resources.Resources.Lic_MsgSendMail_Outlook_Text1 & vbNewLine & vbNewLine &
                                        Resources.Resources.Lic_MsgSendMail_Outlook_Text2, "Licence", 0, MessageBoxIcon.Error)
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any other exception is reported here and not rethrown, so the method returns False.
            MessageBox.Show(Resources.Resources.Lic_MsgSendMail_Error_Text & vbNewLine &
                                             Resources.Resources.Lic_MsgSendMail_Error_Caption & vbNewLine &
                                             ex.Message, "Licence", 0, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Builds the message and the server settings from the fields of Datas, then sends in one
    ''' synchronous call. It returns True only when SendMail completes without throwing.
    ''' </summary>
    Private Shared Function SendSmtpMail(Subject As String, MailBody As String, Datas As DataLicenceItem) As Boolean
        Try

            Dim mail = New SmtpMail("YOUR-EASENDMAIL-LICENSE-CODE") With {
                      .From = Datas.SendFrom,
                      .[To] = Datas.EmailRequestCode,
                      .Subject = Subject,
                      .TextBody = MailBody
                     }

            ' Set smtp server address, 
            Dim smtpServer = New SmtpServer(Datas.ServerName) With {
                .User = Datas.UserName,
                .Password = Datas.PassWord,
                .ConnectType = CType(Datas.Security, SmtpConnectType),
                .Port = Datas.Port
            }

            smtpServer.ConnectType = SmtpConnectType.ConnectSSLAuto

            Dim oSmtp = New SmtpClient()
            oSmtp.SendMail(smtpServer, mail)
            Return True
        Catch ep As Exception
            ' After the dialog the exception is swallowed and the function returns the default
            ' False.
            MessageBox.Show("Une erreur c'est produite lors de l'envoi d'un couriel !." & vbNewLine & ep.Message, NameOf(SendSmtpMail), 0, MessageBoxIcon.Error)
        End Try
    End Function


    Private Shared Function Send365Email(SendTo As String, Subject As String, MailBody As String) As Boolean
        Try
            Const username As String = "code.request@licensing.example"
            Const password As String = "YOUR-SMTP-PASSWORD"
            Dim mail = New SmtpMail("YOUR-EASENDMAIL-LICENSE-CODE") With {
                .From = username,
                .[To] = SendTo,
                .Subject = Subject,
                .TextBody = MailBody
            }

            ' Set smtp server address, office365 requires TLS 1.2, EASendMail component supports TLS 1.2 since v5.5
            Dim oServer = New SmtpServer("smtp.office365.com") With {
                .User = username,
                .Password = password,
                .Port = 587,
                .ConnectType = SmtpConnectType.ConnectSSLAuto
            }

            Dim oSmtp = New SmtpClient()
            oSmtp.SendMail(oServer, mail)

        Catch ep As Exception

        End Try
    End Function

    Private Shared Function IsValidFileAttachement(ByRef FileAttachement As String) As Boolean
        Return Not CsFileFolder.FileInUse(FileAttachement)
    End Function

    ''' <summary>
    ''' An input path is kept only if it exists. FindFileAttachement's result then replaces it
    ''' whenever the two differ, so the returned path is always the Outlook one, and the input only
    ''' matters when it already equals that result.
    ''' </summary>
    Public Shared Function GetFileAttachement(FileAttachement As String) As String
        Dim File As String = String.Empty
        If FileAttachement <> String.Empty Then
            If IO.File.Exists(FileAttachement) Then
                File = FileAttachement
            End If
        End If

        Dim FileOutlook = CsOutlookMail.FindFileAttachement()

        If FileOutlook <> File Then
            File = FileOutlook
        End If

        Return File
    End Function


    ''' <summary>
    ''' Passes in the executing assembly's info, so the about window describes this library. The
    ''' licence-manager button is disabled, and ShowDialog blocks until the window, owned by Owner,
    ''' is closed.
    ''' </summary>
    Public Shared Sub About(Owner As Windows.Window, LicenceManager As CsLicenceManager)
        Dim LicenceMan = LicenceManager
        Dim ass = Reflection.Assembly.GetExecutingAssembly()
        Dim myAssemblyInfo As New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(ass)

        Dim a As New AboutApp(LicenceMan.TypeAddin, LicenceMan.TypeLicence, String.Empty, True, LicenceManager, True) With {
            .ApplicationTitle = "",
            .ParentAssembyInfos = myAssemblyInfo,
            .EnabledBtnLicenseManager = False
        }

        a.Owner = Owner

        a.ShowDialog()
    End Sub


    ''' <summary>
    ''' Builds one multi-line text from the manager and its DataLicence, covering dates,
    ''' identifiers, keys and validity flags, and shows it in a single information box.
    ''' </summary>
    Public Shared Sub InfoLicence(LicenceManager As CsLicenceManager)
        Dim DataLic As DataLicenceItem = LicenceManager.DataLicence
        Dim Info = New StringBuilder()

        Info.Append("Infos Licence :")
        Info.Append(vbCrLf)
        Info.Append(vbCrLf)
        Info.Append(String.Format("Date Installation : {0}", LicenceManager.GetInstallDate().ToShortDateString))
        Info.Append(vbCrLf)
        ' The trial end shown here is always the install date plus 30 days, so an install made 10
        ' days ago shows an end 20 days ahead. The remaining-days figure on the next line comes
        ' separately from GetEndOfTrialDays.
        Info.Append(String.Format("Fin de la période d'essais : {0}", LicenceManager.GetInstallDate.AddDays(30).ToShortDateString))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Nombre de jours restants de la période d'essais : {0} jour(s)", LicenceManager.GetEndOfTrialDays))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Date Echeance : {0}", DataLic.DateEcheance.ToShortDateString))
        Info.Append(vbCrLf)
        Info.Append(vbCrLf)
        Info.Append(String.Format("GuidId : {0}", LicenceManager.GetGuidId))
        Info.Append(vbCrLf)
        ' This line always prints the literal "True" and does not read any value.
        Info.Append(String.Format("Use GuidId : {0}", "True"))
        Info.Append(vbCrLf)
        Info.Append(vbCrLf)
        Info.Append(String.Format("Type Licence : {0}", DataLic.TypeLicence))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Type Addin: {0}", LicenceManager.TypeAddin))
        Info.Append(vbCrLf)
        Info.Append(vbCrLf)
        Info.Append(String.Format("IdentHold : {0}", DataLic.IdentHold))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Ident: {0}", DataLic.Ident))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Ident Valide: {0}", LicenceManager.IdentValid))
        Info.Append(vbCrLf)

        Info.Append(vbCrLf)
        Info.Append(String.Format("Data Licence Detected : {0}", LicenceManager.DataLicenceDetected))
        Info.Append(vbCrLf)
        Info.Append(vbCrLf)
        ' Stored keys, generated keys and per-key validity flags are each listed in the same
        ' order, 1 to 5, so entries with the same number correspond.
        Info.Append(String.Format("Key_1 : {0}", DataLic.Key_1))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Key_2 : {0}", DataLic.Key_2))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Key_3 : {0}", DataLic.Key_3))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Key_4 : {0}", DataLic.Key_4))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Key_5 : {0}", DataLic.Key_5))
        Info.Append(vbCrLf)
        Info.Append(vbCrLf)
        Info.Append(String.Format("KeyGen_1 : {0}", DataLic.KeyGen_1))
        Info.Append(vbCrLf)
        Info.Append(String.Format("KeyGen_2 : {0}", DataLic.KeyGen_2))
        Info.Append(vbCrLf)
        Info.Append(String.Format("KeyGen_3 : {0}", DataLic.KeyGen_3))
        Info.Append(vbCrLf)
        Info.Append(String.Format("KeyGen_4 : {0}", DataLic.KeyGen_4))
        Info.Append(vbCrLf)
        Info.Append(String.Format("KeyGen_5 : {0}", DataLic.KeyGen_5))
        Info.Append(vbCrLf)
        Info.Append(vbCrLf)
        Info.Append(String.Format("Key_1 Valide : {0}", LicenceManager.Key_1_Valide))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Key_2 Valide : {0}", LicenceManager.Key_2_Valide))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Key_3 Valide : {0}", LicenceManager.Key_3_Valide))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Key_4 Valide : {0}", LicenceManager.Key_4_Valide))
        Info.Append(vbCrLf)
        Info.Append(String.Format("Key_5 Valide : {0}", LicenceManager.Key_5_Valide))
        Info.Append(vbCrLf)

        MessageBox.Show(Info.ToString, "Infos Licence", 0, MessageBoxIcon.Information)
    End Sub
End Class
