' Collects the user's contact details and licence keys on this form, turns them into a
' code-request mail sent through MineNor.CsOutlookMail, and can refresh the licence from a server
' before re-checking it. A send click runs the address and required-field checks in a fixed order,
' stops at the first failure, and then builds the body with GetMailBody. A server click fills the
' boxes through SetLicenceDataInfosValues and SetCodesValues, which raise m_DesabledEvents while
' they write. GetValidLicence then rebuilds ObjLic.PropLicence from the controls and colours the
' status label and the key boxes. Option Compare Text makes = and <> between strings, and Select
' Case on strings, ignore case throughout.
Option Compare Text

Partial Public Class CFLicence
    Inherits System.Windows.Forms.Form

#Region " Private Methodes "
    ''' <summary>
    ''' Builds the plain-text request as labelled lines, each value trimmed, with extra blank lines
    ''' after the ident and the email address to group the sections. The ident first goes through
    ''' IdentFormat.FormatKey with a space as separator. A successful send calls it twice, once for
    ''' the mail and once for the copy added to ChpMessage.
    ''' </summary>
    Private Function GetMailBody() As String
        Dim sbFormat As New System.Text.StringBuilder

        With sbFormat
            .Append("Demande de codes SELREVEL")
            .Append(vbNewLine)
            .Append(vbNewLine)

            .Append("Indent : ")
            .Append(Trim(IdentFormat.FormatKey(ChpIdent.Text, " ")))
            .Append(vbNewLine)
            .Append(vbNewLine)

            .Append("Entreprise : ")
            .Append(Trim(ChpEntreprise.Text))
            .Append(vbNewLine)

            .Append("Nom : ")
            .Append(Trim(ChpNom.Text))
            .Append(vbNewLine)

            .Append("Prenom : ")
            .Append(Trim(ChpPrenom.Text))
            .Append(vbNewLine)

            .Append("Adresse : ")
            .Append(Trim(ChpAdresse.Text))
            .Append(vbNewLine)

            .Append("Code Postal : ")
            .Append(Trim(ChpCodePostal.Text))
            .Append(vbNewLine)

            .Append("Ville : ")
            .Append(Trim(ChpVille.Text))
            .Append(vbNewLine)

            .Append("No Tel. : ")
            .Append(Trim(ChpNoTel.Text))
            .Append(vbNewLine)

            .Append("No Mobile : ")
            .Append(Trim(ChpNoMobile.Text))
            .Append(vbNewLine)

            .Append("Adresse Email : ")
            .Append(Trim(ChpSendFrom.Text))
            .Append(vbNewLine)
            .Append(vbNewLine)

            .Append("Remarque : ")
            .Append(Trim(ChpRemarque.Text))
            .Append(vbNewLine)
        End With

        Return sbFormat.ToString
    End Function

    ''' <summary>
    ''' Checks the sender address, the recipient address, then name, address, postcode and town, in
    ''' that order. The first failure shows its own message, focuses that field and ends the
    ''' handler, so one click shows at most one error. Company, first name and the phone fields are
    ''' never required.
    ''' </summary>
    Private Sub BtnSendEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSendEmail.Click
        Dim bValideEmail As Boolean

        ' The contact fields sit on tab 0, so that tab is selected first and the user sees which
        ' field is being focused.
        If ValidateEmailAddress(ChpSendFrom, True) = False Then
            'Aller dans le Tab Email
            Tab.Tabs(0).Selected = True
            ChpSendFrom.Select()
            Exit Sub
        End If

        If ValidateEmailAddress(ChpEmailRequestCode, True) = False Then
            ChpEmailRequestCode.Select()
            Exit Sub
        End If

        If ValidateEmailInfos(ChpNom, True) = False Then
            'Aller dans le Tab Email
            Tab.Tabs(0).Selected = True
            ChpNom.Select()
            Exit Sub
        End If

        If ValidateEmailInfos(ChpAdresse, True) = False Then
            'Aller dans le Tab Email
            Tab.Tabs(0).Selected = True
            ChpAdresse.Select()
            Exit Sub
        End If

        If ValidateEmailInfos(ChpCodePostal, True) = False Then
            'Aller dans le Tab Email
            Tab.Tabs(0).Selected = True
            ChpCodePostal.Select()
            Exit Sub
        End If

        If ValidateEmailInfos(ChpVille, True) = False Then
            'Aller dans le Tab Email
            Tab.Tabs(0).Selected = True
            ChpVille.Select()
            Exit Sub
        End If

        ' The status panel is only reset after a successful send, so after an exception, a False
        ' result or the no-Outlook branch it keeps the sending text.
        Try
            StatusBar.Panels.Item("Status").Text = "Envoi d'un Email..."
            StatusBar.Refresh()

            ' When m_OutlookInstalled is False, nothing is sent and the user is told to copy the
            ' message and send it by hand.
            If m_OutlookInstalled = True Then
                ' Passes the subject, a freshly built body, the recipient box, the sender box and
                ' an empty string. A False result shows nothing and leaves the log as it was.
                bValideEmail = MineNor.CsOutlookMail.SendMail("Demande de Code SELREVEL", GetMailBody(), ChpEmailRequestCode.Text, ChpSendFrom.Text, String.Empty)
                If bValideEmail = True Then
                    MessageBox.Show("Votre demande de Code a bien été envoyée.", "Email Send Status", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' Appends the sent body to the existing text in ChpMessage after blank lines,
                    ' rather than replacing it.
                    ChpMessage.Text &= vbNewLine & vbNewLine & "Email envoyé..." & vbNewLine & vbNewLine & GetMailBody()
                    StatusBar.Panels.Item("Status").Text = "Email envoyé..."
                    StatusBar.Refresh()
                End If
            Else
                MessageBox.Show("Outlook ne semble pas être installé sur votre poste !." & vbNewLine & vbNewLine & _
                                "Copier le message de la demande avec le bouton Copie message, et coller le dans votre boîte d'envoi.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de l'envoi de la demande de Code !." & vbNewLine & _
                            "Envoi d'un Email" & vbNewLine & _
                             ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Refresh and DoEvents repaint the newly selected Email tab at once instead of waiting for the
    ''' message loop.
    ''' </summary>
    Private Sub BtnRequestEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRequestEmail.Click
        Me.Tab.Tabs("Email").Selected = True
        Me.Tab.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns False, after a message box, when the box is empty and MsgIsEmpty is True, or when
    ''' non-empty text lacks a dot or an at sign. For example, 'a@b' fails for the missing dot and
    ''' 'a.b@c' passes. An empty box with MsgIsEmpty False passes silently, because the second test
    ''' requires text.
    ''' </summary>
    Private Function ValidateEmailAddress(ByVal txt As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByVal MsgIsEmpty As Boolean) As Boolean
        Dim bValide As Boolean = True

        If txt.TextLength = 0 And MsgIsEmpty = True Then
            MessageBox.Show("l'adresse E-mail est obligatoire !.", "Valide l'adresse Email", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bValide = False
        End If

        ' Only the presence of the two characters is tested, not their order, so '.x@y' is
        ' accepted.
        If txt.TextLength > 0 AndAlso (txt.Text.IndexOf(".") = -1 Or txt.Text.IndexOf("@") = -1) Then
            MessageBox.Show("l'adresse E-mail n'est pas valide !." & vbCr & "Exemple : 'code.request@licence-codes.example'", "Valide l'adresse Email", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bValide = False
        End If

        Return bValide
    End Function

    ''' <summary>
    ''' Fails only on an empty box when MsgIsEmpty is True. Text made only of spaces has a non-zero
    ''' length and passes.
    ''' </summary>
    Private Function ValidateEmailInfos(ByVal txt As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByVal MsgIsEmpty As Boolean) As Boolean
        Dim bValide As Boolean = True

        If txt.TextLength = 0 And MsgIsEmpty = True Then
            MessageBox.Show("Information obligatoire pour envoyer une demande de Codes par Email !.", "Informations", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bValide = False
        End If

        Return bValide
    End Function

    ''' <summary>
    ''' Looks for a Windows service named smtpsvc among all services on the machine and asks it to
    ''' start if it is not running. Returns False, after a message, when the service is absent or
    ''' Start throws, and True otherwise. Start does not wait for the Running state, so True means a
    ''' start was requested, not completed.
    ''' </summary>
    Private Function GetSMTPService() As Boolean
        Dim CoSvControl() As ServiceProcess.ServiceController
        Dim MyService As ServiceProcess.ServiceController = Nothing
        Dim bExiste As Boolean

        CoSvControl = ServiceProcess.ServiceController.GetServices

        bExiste = False
        ' MyService doubles as the loop variable, so after Exit For it still holds the matching
        ' service. Without a match it holds the last service enumerated, which is why bExiste, not
        ' MyService, decides the outcome.
        For Each MyService In CoSvControl
            ' ToLower already makes this test case-insensitive, independent of Option Compare
            ' Text.
            If MyService.ServiceName.ToLower = "smtpsvc" Then
                bExiste = True
                Exit For
            End If
        Next

        If bExiste = False Then
            'Le Service SMTP n'est pas installer
            MessageBox.Show("Vous n'avez pas de service SMTP installé sur cette ordinateur !." & vbNewLine & _
                            "Veuillez installer le service SMTP", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ' Status is the state captured when GetServices ran, not a fresh query.
        If MyService.Status <> ServiceProcess.ServiceControllerStatus.Running Then
            'Démarrage du Service
            Dim FrmStatus As New CFStatus

            ' CFStatus.Show pumps messages, so the notice is painted before the blocking Start
            ' call.
            FrmStatus.Show("Le service SMTP n'est pas démarré !." & vbNewLine & _
                                         "Veuillez démarrer le service SMTP...")

            Try
                MyService.Start()
                FrmStatus.Close()
            Catch ex As Exception
                FrmStatus.Close()
                MessageBox.Show("Une Erreur c'est produite lors du démarrage du service SMTP" & vbCrLf & "Consultez votre service technique.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads the registry under HKCU twice. The first read takes the default account name under
    ''' REG_KEY_ACCMANAGER. The second opens that account's subkey under the Internet Account
    ''' Manager Accounts key and reads REG_VALUE_SMTPSERVERNAME into the same variable. Errors from
    ''' either read are swallowed. An empty first result skips the second read.
    ''' </summary>
    Private Function GetMailServerName() As String
        Dim aKey As Microsoft.Win32.RegistryKey = Nothing
        Dim SMTP_Server As String = String.Empty

        Try
            aKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(REG_KEY_ACCMANAGER, False)
            ' CStr of a missing value gives Nothing, which the test after the Try handles.
            If aKey IsNot Nothing Then SMTP_Server = CStr(aKey.GetValue(REG_VALUE_DEFACCOUNT))
        Catch ex As Exception
        Finally
            ' Closing in Finally releases the key even when GetValue throws, before aKey is reused
            ' for the account subkey.
            If aKey IsNot Nothing Then aKey.Close()
        End Try

        If SMTP_Server IsNot Nothing AndAlso SMTP_Server <> String.Empty Then
            Try
                aKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Account Manager\Accounts\" & SMTP_Server, False)
                If aKey IsNot Nothing Then SMTP_Server = CStr(aKey.GetValue(REG_VALUE_SMTPSERVERNAME))
            Catch ex As Exception
            Finally
                If aKey IsNot Nothing Then aKey.Close()
            End Try
        End If

        ' Turns Nothing into an empty string, so callers never receive Nothing.
        If SMTP_Server Is Nothing Then SMTP_Server = String.Empty

        Return SMTP_Server
    End Function

    ''' <summary>
    ''' Runs when focus leaves the recipient box. MsgIsEmpty is True only when the box has text, so
    ''' an empty box never triggers the required message and passes. A valid address enables the
    ''' send button only when both recipient and sender hold text. An invalid address sends focus
    ''' back to the box. Exceptions are ignored.
    ''' </summary>
    Private Sub ChpEmailRequestCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpEmailRequestCode.Validated
        Dim txt As Infragistics.Win.UltraWinEditors.UltraTextEditor = DirectCast(sender, Infragistics.Win.UltraWinEditors.UltraTextEditor)

        Try
            If ValidateEmailAddress(txt, (ChpEmailRequestCode.TextLength <> 0)) = True Then
                'Activation ou désactivation du Bouton BtnSendEmail
                BtnSendEmail.Enabled = (txt.TextLength > 0 And ChpSendFrom.TextLength > 0)
            Else
                ' Putting focus back keeps the user in the box until the address passes.
                CType(sender, Control).Select()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the sender box. For example, an empty box passes validation and sets the
    ''' request button to disabled without any message, while a valid non-empty address enables it.
    ''' </summary>
    Private Sub ChpSendFrom_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpSendFrom.Validated
        Dim txt As Infragistics.Win.UltraWinEditors.UltraTextEditor = DirectCast(sender, Infragistics.Win.UltraWinEditors.UltraTextEditor)

        Try
            If ValidateEmailAddress(txt, (ChpSendFrom.TextLength <> 0)) = True Then
                'Activation ou désactivation du Bouton BtnRequestEmail
                BtnRequestEmail.Enabled = (txt.TextLength > 0)
            Else
                CType(sender, Control).Select()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves the editor buttons of three boxes and dispatches on the button key, not
    ''' on the sender. Under Option Compare Text the keys match regardless of case, and an unknown
    ''' key does nothing.
    ''' </summary>
    Private Sub Chp_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles ChpSendFrom.EditorButtonClick, ChpEmailRequestCode.EditorButtonClick, ChpFileAttachement.EditorButtonClick
        Dim strKey As String = e.Button.Key

        Select Case strKey
            ' Overwrites any recipient already typed with the fixed request address.
            Case "EmailRequestCode"
                'Défini l'adresse de base pour l'envoi de demande.
                ChpEmailRequestCode.Text = "code.request@licence-codes.example"

            Case "FindFile"
                Me.FileAttachement()

        End Select

    End Sub

    ''' <summary>
    ''' Cancelling changes nothing. On OK the path goes into the field and into the registry under
    ''' HKLM, Licence\SELREVEL, MailFileAttachement.
    ''' </summary>
    Private Sub FileAttachement()
        ' OPEN FILE ************************" 
        Dim ofd As OpenFileDialog
        ' The first filter entry lists only PDF and ZIP files. FilterIndex is 1-based, so 1 makes
        ' it the default.
        Dim filter As String = "Fichier (*.pdf;*.zip)|*.pdf;*.zip|All files (*.*)|*.*"
        Dim sWorkingDirectory As String = System.Windows.Forms.Application.StartupPath

        ofd = New OpenFileDialog()
        ofd.InitialDirectory = sWorkingDirectory

        ofd.Filter = filter
        ofd.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog closes, so
        ' browsing does not shift later relative paths.
        ofd.RestoreDirectory = True

        If ofd.ShowDialog() = DialogResult.OK Then
            ChpFileAttachement.Text = ofd.FileName
            ' No Try surrounds this call, so an exception from it propagates out of the
            ' editor-button handler.
            MelviBex.CsRegistre.SetXRegSZ(MelviBex.RegRootKey.HK_LocalMachineKey, "Licence\SELREVEL", "MailFileAttachement", ofd.FileName)
        End If

        ofd = Nothing
    End Sub
#End Region

#Region " Public Methodes "
    ''' <summary>
    ''' Rebuilds the licence description from the current controls (five keys numbered 1 to 5, both
    ''' type combos and the due date), assigns it to ObjLic.PropLicence and asks ObjLic for a
    ''' status. Valid and Essais give a pale green label and enable OK. Invalid and Expired give
    ''' pale red and disable it. Any other status leaves the label and button unchanged. The key
    ''' boxes are coloured next, and SetEnabled runs last.
    ''' </summary>
    Private Sub GetValidLicence()
        Dim KeyColl As New iKeyColl


        With CType(KeyColl, iKeyColl)
            ' DBNull.Value.ToString is an empty string, so an empty masked box adds an empty key
            ' rather than failing.
            .Add(New iKeyItem(Me.ChpKey_1.Value.ToString, 1))
            .Add(New iKeyItem(Me.ChpKey_2.Value.ToString, 2))
            .Add(New iKeyItem(Me.ChpKey_3.Value.ToString, 3))
            .Add(New iKeyItem(Me.ChpKey_4.Value.ToString, 4))
            .Add(New iKeyItem(Me.ChpKey_5.Value.ToString, 5))
        End With

        Dim PropLic As New PropLicenceItem
        PropLic.Ident = ObjLic.Ident
        PropLic.KeyColl = KeyColl
        PropLic.TypeLicence = CType(Me.CbTypeLicence.Value, MelviBex.TypeLicence)
        PropLic.TypeCodeLicence = CType(Me.CbTypeCodeLicence.Value, MelviBex.TypeCodeLicence)
        PropLic.Echeance = CType(Me.ChpEcheance.Value, System.DateTime)
        PropLic.LicenceTest = False
        ObjLic.PropLicence = PropLic

        m_LicenceStatus = ObjLic.GetValidLicence

        Select Case m_LicenceStatus
            Case LicStatus.Valid
                ' The licence type shown comes from m_DataLicenceCurrent, which BtnServeur_Click
                ' replaces with server data, not from the combo read above.
                Me.LblStatus.Text = "Licence " & m_DataLicenceCurrent.TypeLicence.ToString & " Valide"
                Me.LblStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
                Me.BtnOk.Enabled = True

            Case LicStatus.Invalid
                Me.LblStatus.Text = "Licence " & m_DataLicenceCurrent.TypeLicence.ToString & " Non Valide"
                Me.LblStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
                Me.BtnOk.Enabled = False

            Case LicStatus.Expired
                Me.LblStatus.Text = "Licence " & m_DataLicenceCurrent.TypeLicence.ToString & " Expirée"
                Me.LblStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
                Me.BtnOk.Enabled = False

            Case LicStatus.Essais
                ' For example, a DayEvaluation of 12 shows as 'Reste 12 jour(s).'.
                Me.LblStatus.Text = String.Format("Version d'essais... Reste {0} jour(s).", ObjLic.DayEvaluation.ToString)
                Me.LblStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
                Me.BtnOk.Enabled = True
        End Select

        ' Copies the ident held by ObjLic into m_Ident, which the next server request and
        ' SetCodesValues read.
        Me.m_Ident = ObjLic.Ident

        Me.SetColorKeys(ChpKey_1, ObjLic.Key_1_Valide)
        Me.SetColorKeys(ChpKey_2, ObjLic.Key_2_Valide)
        Me.SetColorKeys(ChpKey_3, ObjLic.Key_3_Valide)
        Me.SetColorKeys(ChpKey_4, ObjLic.Key_4_Valide)
        Me.SetColorKeys(ChpKey_5, ObjLic.Key_4_Valide)

        SetEnabled()
    End Sub

    ''' <summary>
    ''' A key flagged invalid turns plain red whatever it contains. A valid flag gives three cases:
    ''' an empty box (Value is DBNull) gets m_OriginalColor back, a completely filled mask turns
    ''' pale green, and a partly filled one turns pale red.
    ''' </summary>
    Private Sub SetColorKeys(ByVal Editor As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit, ByVal KeyValide As Boolean)
        If KeyValide = True Then
            If Editor.Value Is DBNull.Value Then
                Editor.Appearance.BackColor = Me.m_OriginalColor
            ElseIf Editor.IsFullyInput = True Then
                Editor.Appearance.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
            Else
                Editor.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
            End If
        Else
            Editor.Appearance.BackColor = System.Drawing.Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Treats Outlook as installed when its App Paths key exists under HKLM; nothing inside the key
    ''' is read. An exception shows its message and counts as not installed. The key is closed in
    ''' Finally either way.
    ''' </summary>
    Private Function OutlookInstalled() As Boolean
        Dim bAvailable As Boolean

        Dim keyID As String = "Software\Microsoft\Windows\CurrentVersion\App Paths\OUTLOOK.EXE"
        Dim aKey As Microsoft.Win32.RegistryKey = Nothing

        Try
            aKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(keyID, False)

            If aKey Is Nothing Then
                bAvailable = False
            Else
                bAvailable = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "OutlookInstalled", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bAvailable = False
        Finally
            If aKey IsNot Nothing Then aKey.Close()
        End Try

        Return bAvailable

    End Function

    ''' <summary>
    ''' Without internet only a message is shown. Otherwise the inputs are disabled, the log is
    ''' cleared and data for m_Ident is fetched. Any data that comes back becomes
    ''' m_DataLicenceCurrent and fills the contact and code boxes. GetValidLicence runs whether or
    ''' not data arrived.
    ''' </summary>
    Private Sub BtnServeur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnServeur.Click

        StatusBar.Panels.Item("Status").Text = "Connection au serveur..."
        StatusBar.Refresh()

        If CsLicenceUtils.CheckForInternetConnection() = True Then
            ' Disabling the tabs, groups and buttons keeps the user from editing or clicking
            ' during the blocking fetch.
            Me.SetEnabledConnect(False)
            Me.ChpMessage.Text = String.Empty

            m_DataLicenceServer = CsLicenceUtils.GetDataFromServeur(Me.m_Ident)
            If m_DataLicenceServer Is Nothing = False Then
                m_DataLicenceCurrent = m_DataLicenceServer

                SetLicenceDataInfosValues(m_DataLicenceServer)
                SetCodesValues(m_DataLicenceServer)
                MessageBox.Show("Votre licence à été mise à jour !.", "Serveur de licence", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Aucune licence est disponible !." & vbNewLine & _
                                "Contactez le support SELREVEL ou faite de demande de codes par mail", "Serveur de licence", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            StatusBar.Panels.Item("Status").Text = "Contrôle la licence..."
            StatusBar.Refresh()

            GetValidLicence()

            StatusBar.Panels.Item("Status").Text = "..."
            StatusBar.Refresh()

        Else
            MessageBox.Show("Internet n'est pas disponible !.", "Connection Internet", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Runs after both branches, so the controls disabled before the fetch are always
        ' re-enabled.
        Me.SetEnabledConnect(True)

    End Sub

    ''' <summary>
    ''' Switches the tabs, the ident and access-code groups and five buttons together. The send,
    ''' request and server buttons are left alone.
    ''' </summary>
    Private Sub SetEnabledConnect(ByVal Enabled As Boolean)
        Me.Tab.Enabled = Enabled
        Me.GrpIdent.Enabled = Enabled
        Me.GrpAccessCode.Enabled = Enabled

        Me.BtnActualise.Enabled = Enabled
        Me.BtnAnnuler.Enabled = Enabled
        Me.BtnAppliquer.Enabled = Enabled
        Me.BtnOk.Enabled = Enabled
        Me.BtnCopy.Enabled = Enabled
    End Sub

    ''' <summary>
    ''' Copies the contact fields and both addresses from DataItem into their boxes while
    ''' m_DesabledEvents is raised, so handlers that check the flag can ignore these writes. Returns
    ''' True only when every assignment succeeds. On an exception the remaining boxes are skipped, a
    ''' message is shown and False is returned.
    ''' </summary>
    Private Function SetLicenceDataInfosValues(ByVal DataItem As DataLicenceItem) As Boolean
        Dim bContinue As Boolean

        m_DesabledEvents = True

        Try
            With DataItem
                Me.ChpEntreprise.Text = .Entreprise
                Me.ChpNom.Text = .Nom
                Me.ChpPrenom.Text = .Prenom
                Me.ChpAdresse.Text = .Adresse
                Me.ChpCodePostal.Text = .CodePostal
                Me.ChpVille.Text = .Ville
                Me.ChpNoTel.Text = .NoTel
                Me.ChpNoMobile.Text = .NoMobile
                Me.ChpSendFrom.Text = .SendFrom
                Me.ChpEmailRequestCode.Text = .EmailRequestCode
            End With

            bContinue = True
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de l'écriture des informations de Licence !." & vbNewLine & ex.Message, "SetLicenceDataInfosValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Lowered outside the Try, so a failed copy does not leave the flag raised.
        m_DesabledEvents = False

        Return bContinue
    End Function

    ''' <summary>
    ''' Writes the data's origin into the window title, its licence and code types into the combos,
    ''' and the ident, due date and five keys into their boxes, all while m_DesabledEvents is
    ''' raised.
    ''' </summary>
    Private Function SetCodesValues(ByVal DataItem As DataLicenceItem) As Boolean
        Dim bContinue As Boolean

        m_DesabledEvents = True
        Try

            ' An origin outside the three cases leaves the title as it was.
            Select Case DataItem.TypeProvenance
                Case MelviBex.TypeDataProvenance.DataProFile
                    Me.Text = "Licence SELREVEL (Fichier)"

                Case MelviBex.TypeDataProvenance.DataProRegistre
                    Me.Text = "Licence SELREVEL (Registre)"

                Case MelviBex.TypeDataProvenance.DataProServeur
                    Me.Text = "Licence SELREVEL (Serveur)"

            End Select

            ' Combo indexes 0 to 3 follow the order aucune, Base, Class2, Class5. Demo and Spec
            ' keep the current selection.
            Select Case DataItem.TypeLicence
                Case MelviBex.TypeLicence.aucune
                    Me.CbTypeLicence.SelectedIndex = 0

                Case MelviBex.TypeLicence.Base
                    Me.CbTypeLicence.SelectedIndex = 1

                Case MelviBex.TypeLicence.Class2
                    Me.CbTypeLicence.SelectedIndex = 2

                Case MelviBex.TypeLicence.Class5
                    Me.CbTypeLicence.SelectedIndex = 3

                Case MelviBex.TypeLicence.Demo

                Case MelviBex.TypeLicence.Spec

            End Select

            ' The no-code type clears the date and labels it as the update due date. The contract
            ' type shows the date as the contract end.
            Select Case DataItem.TypeCodeLicence
                Case MelviBex.TypeCodeLicence.Aucune
                    Me.ChpEcheance.Value = DBNull.Value
                    Me.CbTypeCodeLicence.SelectedIndex = 0
                    Me.LblEndDate.Text = "Echéance Mise à jour"

                Case MelviBex.TypeCodeLicence.ParEcheanceContract
                    Me.ChpEcheance.Value = DataItem.DateEcheance
                    Me.CbTypeCodeLicence.SelectedIndex = 1
                    Me.LblEndDate.Text = "Echéance de contrat"

            End Select

            Me.ChpIdent.Text = m_Ident
            ' This comes after the Select, so the box ends up holding DataItem.DateEcheance for
            ' every code type.
            Me.ChpEcheance.Value = DataItem.DateEcheance
            ' The date is editable only when m_Ident is non-empty, a date is present and the type
            ' is contract-based. For example, an empty m_Ident keeps it disabled even for a
            ' contract.
            Me.ChpEcheance.Enabled = (Me.m_Ident.Length > 0 And Me.ChpEcheance.Value Is Nothing = False) And DataItem.TypeCodeLicence = MelviBex.TypeCodeLicence.ParEcheanceContract

            Me.ChpKey_1.Text = DataItem.Key_1
            Me.ChpKey_2.Text = DataItem.Key_2
            Me.ChpKey_3.Text = DataItem.Key_3
            Me.ChpKey_4.Text = DataItem.Key_4
            Me.ChpKey_5.Text = DataItem.Key_5

            ' Pending messages are handled while m_DesabledEvents is still True, so events they
            ' raise run with the flag set.
            Application.DoEvents()
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de l'écriture des Codes de Licence !." & vbNewLine & ex.Message, "SetCodesValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        m_DesabledEvents = False

        Return bContinue
    End Function
#End Region

End Class
