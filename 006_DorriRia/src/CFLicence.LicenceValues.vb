Option Compare Text

Imports MelviBex
Imports MineNor
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.Misc

Partial Public Class CFLicence
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes which controls are usable from the current state. The key fields and the
    ''' licence-code combo need a non-empty m_Ident. The due date also needs a value and code type
    ''' C. The two e-mail buttons depend on their address fields being filled. Demonstration data
    ''' disables Ok and Apply, so those values cannot be saved from here.
    ''' </summary>
    Private Sub SetEnabled()
        CbTypeCodeLicence.Enabled = (m_Ident.Length > 0)
        ' All three conditions must hold. For example, with an identifier, a date and code type S,
        ' the field stays disabled. The plain And evaluates every operand, so m_DataLicenceCurrent
        ' must not be Nothing here.
        ChpEcheance.Enabled = (m_Ident.Length > 0) And ChpEcheance.Value IsNot Nothing And m_DataLicenceCurrent.TypeCodeLicence = TypeCodeLicence.C
        ChpKey_1.Enabled = (m_Ident.Length > 0)
        ChpKey_2.Enabled = (m_Ident.Length > 0)
        ChpKey_3.Enabled = (m_Ident.Length > 0)
        ChpKey_4.Enabled = (m_Ident.Length > 0)
        ChpKey_5.Enabled = (m_Ident.Length > 0)
        ' A request can only be sent once a sender address exists, and sending needs the
        ' request-code address.
        BtnRequestEmail.Enabled = ChpSendFrom.TextLength > 0
        BtnSendEmail.Enabled = ChpEmailRequestCode.TextLength > 0
        ' Provenance is read from m_DataLicenceCurrent, which GetLicenceDatas sets to the file or
        ' registry data.
        If m_DataLicenceCurrent.TypeProvenance = TypeDataProvenance.Demonstration Then
            BtnOk.Enabled = False
            BtnAppliquer.Enabled = False
        Else
            BtnOk.Enabled = True
            BtnAppliquer.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Reuses the fifth key row for two buttons. It hides the fifth key field and both its labels.
    ''' The server button takes the position of LblKey_51 and the e-mail request button takes the
    ''' position and width of ChpKey_5.
    ''' </summary>
    Private Sub SetBtnServeur()
        ChpKey_5.Visible = False
        LblKey_5.Visible = False
        LblKey_51.Visible = False
        ' The width runs from the label's left edge to 10 pixels before the key field. For
        ' example, a label at X=100 and a field at X=300 give a width of 190.
        Dim W As Integer = ChpKey_5.Location.X - LblKey_51.Location.X - 10
        BtnServeur.Location = LblKey_51.Location
        BtnServeur.Width = W
        BtnServeur.Height = 25
        BtnServeur.Text = "Serveur de licence"
        BtnRequestEmail.Location = ChpKey_5.Location
        BtnRequestEmail.Width = ChpKey_5.Width
        BtnRequestEmail.Height = 25
        BtnRequestEmail.Text = "Demande par Email"

    End Sub

    ''' <summary>
    ''' One handler serves all five key fields. It does nothing until the form is loaded, or while
    ''' m_DesabledEvents suppresses reactions to values set in code.
    ''' </summary>
    Private Sub ChpKey_ValueChanged(sender As Object, e As System.EventArgs) Handles _
        ChpKey_1.ValueChanged, ChpKey_2.ValueChanged, ChpKey_3.ValueChanged, ChpKey_4.ValueChanged, _
        ChpKey_5.ValueChanged
        ' The cast relies on the Handles list, which wires only UltraMaskedEdit key fields.
        Dim Obj As UltraMaskedEdit = CType(sender, UltraMaskedEdit)
        If m_FormLoaded And Not m_DesabledEvents Then
            If Obj.Value Is DBNull.Value Then
                Obj.Appearance.BackColor = m_OriginalColor
            Else
                Obj.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
            End If
            ' This second test decides the final background colour: green with RGB 192,255,192
            ' when the mask is complete, red-tinted otherwise. Only a fully entered key triggers
            ' GetValidLicence, so partial input is never checked.
            If Obj.IsFullyInput Then
                Obj.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                GetValidLicence()
            Else
                Obj.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
            End If
        End If
    End Sub

    Private Sub ChpEcheance_ValueChanged(sender As Object, e As System.EventArgs) Handles ChpEcheance.ValueChanged
        'Si un événement existe, c'est à ChpEcheance.Validated que l'on doit en tenir compte.
    End Sub

    ''' <summary>
    ''' The combo's value is taken as an integer and cast directly to TypeLicence, so the combo
    ''' values must match the enum values. The licence is revalidated after each change.
    ''' </summary>
    Private Sub CbTypeLicence_ValueChanged(sender As Object, e As System.EventArgs) Handles CbTypeLicence.ValueChanged
        If m_FormLoaded And Not m_DesabledEvents Then
            Dim Val As Integer = CInt(CbTypeLicence.Value)
            m_DataLicenceCurrent.TypeLicence = CType(Val, TypeLicence)
            GetValidLicence()
        End If
    End Sub

    ''' <summary>
    ''' Updates the code type and lets the due date be edited for type C only. This handler does not
    ''' check the identifier or date, unlike SetEnabled.
    ''' </summary>
    Private Sub CbTypeCodeLicence_ValueChanged(sender As Object, e As System.EventArgs) Handles CbTypeCodeLicence.ValueChanged
        If m_FormLoaded And Not m_DesabledEvents Then
            Dim Val As Integer = CInt(CbTypeCodeLicence.Value)
            m_DataLicenceCurrent.TypeCodeLicence = CType(Val, TypeCodeLicence)
            ChpEcheance.Enabled = (m_DataLicenceCurrent.TypeCodeLicence = TypeCodeLicence.C)
            GetValidLicence()
        End If
    End Sub

    ''' <summary>
    ''' This handler runs whenever m_FormLoaded is set, even while m_DesabledEvents is on. That
    ''' keeps the due-date label in step with values loaded in code. Codes other than S and C leave
    ''' the label's previous text unchanged.
    ''' </summary>
    Private Sub CbTypeCode_SelectionChanged(sender As Object, e As EventArgs) Handles CbTypeCodeLicence.SelectionChanged
        Dim Val As Integer
        If m_FormLoaded Then
            Val = CInt(CbTypeCodeLicence.Value)
            m_DataLicenceCurrent.TypeCodeLicence = CType(Val, TypeCodeLicence)
            ' Uses the same three-part rule as SetEnabled, so loading a type C code without a date
            ' keeps the field disabled.
            ChpEcheance.Enabled = (m_Ident.Length > 0) And ChpEcheance.Value IsNot Nothing And m_DataLicenceCurrent.TypeCodeLicence = TypeCodeLicence.C
            Select Case m_DataLicenceCurrent.TypeCodeLicence
                Case TypeCodeLicence.S
                    LblEndDate.Text = "Echéance Mise à jour"
                Case TypeCodeLicence.C
                    LblEndDate.Text = "Echéance de contrat"
                Case Else

            End Select
        End If
    End Sub


    ''' <summary>
    ''' Key text is normalised to upper case as it is typed, so the text that is saved and checked
    ''' is always upper case.
    ''' </summary>
    Private Sub ChpKey_TextChanged(sender As Object, e As System.EventArgs) Handles ChpKey_1.TextChanged, ChpKey_2.TextChanged, ChpKey_3.TextChanged, ChpKey_4.TextChanged, ChpKey_5.TextChanged
        Dim Obj As UltraMaskedEdit = CType(sender, UltraMaskedEdit)
        Obj.Text = Obj.Text.ToUpper
    End Sub

    ''' <summary>
    ''' The editor button empties the field. This is the way out of the mask error below for a key
    ''' that cannot be completed.
    ''' </summary>
    Private Sub ChpKey_EditorButtonClick(sender As Object, e As EditorButtonEventArgs) Handles ChpKey_1.EditorButtonClick, ChpKey_2.EditorButtonClick, ChpKey_3.EditorButtonClick, ChpKey_4.EditorButtonClick, ChpKey_5.EditorButtonClick
        Dim Obj As UltraMaskedEdit = CType(sender, UltraMaskedEdit)
        Obj.Text = String.Empty
    End Sub

    ''' <summary>
    ''' A key must be either complete or empty. RetainFocus keeps the cursor in the field until it
    ''' is completed or cleared with the editor button.
    ''' </summary>
    Private Sub ChpKey_MaskValidationError(sender As Object, e As MaskValidationErrorEventArgs) Handles ChpKey_1.MaskValidationError, ChpKey_2.MaskValidationError, ChpKey_3.MaskValidationError, ChpKey_4.MaskValidationError, ChpKey_5.MaskValidationError
        If e.Message IsNot Nothing Then MessageBox.Show("le Code doit être complèt ou Vide !." & vbCrLf &
                        "Complètez le Code ou cliquez sur le bouton à droite pour vider le champ...", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        e.Beep = True
        e.RetainFocus = True
    End Sub

    ''' <summary>
    ''' The due date is committed here on Validated, not on ValueChanged. A date rejected by
    ''' DateValide is replaced by the current date and written back to the control. The licence is
    ''' then revalidated against the replacement.
    ''' </summary>
    Private Sub ChpEcheance_Validated(sender As Object, e As System.EventArgs) Handles ChpEcheance.Validated
        If m_FormLoaded Then
            Dim Obj As Date = CDate(Me.ChpEcheance.Value)
            If CsDateConverter.DateValide(Obj, True) Then
                m_DataLicenceCurrent.DateEcheance = Obj
                GetValidLicence()
            Else
                MessageBox.Show("Date d'échéance invalide !.", "Date d'échéance", MessageBoxButtons.OK, MessageBoxIcon.Error)
                m_DataLicenceCurrent.DateEcheance = Date.Now
                Me.ChpEcheance.Value = m_DataLicenceCurrent.DateEcheance
                GetValidLicence()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the success text that Apply put in the status bar once focus moves away.
    ''' </summary>
    Private Sub BtnAppliquer_LostFocus(sender As Object, e As System.EventArgs) Handles BtnAppliquer.LostFocus
        StatusBar.Panels("Status").Text = ""
        StatusBar.Refresh()
    End Sub

    ''' <summary>
    ''' One handler serves three buttons, dispatched on the control's Name, so renaming a button
    ''' stops its branch from running. Apply saves and stays open, Ok closes only after a successful
    ''' save, and Cancel closes without saving.
    ''' </summary>
    Private Sub Btn_Click(sender As Object, e As System.EventArgs) Handles _
            BtnAppliquer.Click, BtnOk.Click, BtnAnnuler.Click
        Dim Obj As UltraButton = CType(sender, UltraButton)
        Select Case Obj.Name
            Case "BtnAppliquer"
                ' The stored ShowMessageEcheance value is removed before the write is attempted,
                ' so it is gone even if the save then fails.
                If CsRegistre.ExistValue(MelviBex.RegRootKey.CurrentUser, "Licence\SELREVEL", "ShowMessageEcheance", False) Then
                    CsRegistre.DeleteRegValue(MelviBex.RegRootKey.CurrentUser, "Licence\SELREVEL", "ShowMessageEcheance")
                End If
                ' Passing True also makes WriteLicenceValues show its own confirmation box. On
                ' success, the user sees both that box and this status text.
                If WriteLicenceValues(True) Then
                    StatusBar.Panels("Status").Text = "Valeurs appliquées avec succès..."
                    StatusBar.Refresh()
                End If
            Case "BtnOk"
                If CsRegistre.ExistValue(MelviBex.RegRootKey.CurrentUser, "Licence\SELREVEL", "ShowMessageEcheance", False) Then
                    CsRegistre.DeleteRegValue(MelviBex.RegRootKey.CurrentUser, "Licence\SELREVEL", "ShowMessageEcheance")
                End If
                If WriteLicenceValues(False) Then
                    ' The form is disposed after closing, so it cannot be shown again.
                    Me.Close()
                    Me.Dispose()
                End If
            Case "BtnAnnuler"
                Me.Close()
                Me.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Puts the same mail body on the clipboard as BtnCopieMessage, through the Windows Forms
    ''' Clipboard class.
    ''' </summary>
    Private Sub BtnCopy_Click(sender As Object, e As System.EventArgs) Handles BtnCopy.Click
        Clipboard.SetText(GetMailBody())
    End Sub

    ''' <summary>
    ''' Both refresh buttons rebuild the form through InitForm, move focus to the server button,
    ''' then revalidate the reloaded values.
    ''' </summary>
    Private Sub BtnActualise_Click(sender As Object, e As System.EventArgs) Handles _
        BtnActualise.Click, BtnRefresh.Click
        InitForm()
        BtnServeur.Select()
        GetValidLicence()
    End Sub

    Private Sub BtnCopieMessage_Click(sender As Object, e As EventArgs) Handles BtnCopieMessage.Click
        My.Computer.Clipboard.SetText(GetMailBody)
    End Sub


    ''' <summary>
    ''' Turns the SMTP credential controls on or off together. When they are enabled, an empty
    ''' security or authentication combo is set to its first entry, so both always have a selection.
    ''' Unchecking keeps the values that were entered.
    ''' </summary>
    Private Sub OptAuthentification_CheckedChanged(sender As Object, e As EventArgs) Handles CkAuthentification.CheckedChanged
        If CkAuthentification.Checked Then
            CbSmtpSecutity.Enabled = True
            CbSmtpAuthentification.Enabled = True
            ChpPassWord.Enabled = True
            ChpUserName.Enabled = True
            If CbSmtpAuthentification.Text = String.Empty Then CbSmtpAuthentification.SelectedIndex = 0
            If CbSmtpSecutity.Text = String.Empty Then CbSmtpSecutity.SelectedIndex = 0
        Else
            CbSmtpSecutity.Enabled = False
            CbSmtpAuthentification.Enabled = False
            ChpPassWord.Enabled = False
            ChpUserName.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each source property returns what GetLicenceDatas last loaded and can be Nothing. For
    ''' example, DataLicenceRegistre stays unset when the file loads and CkJustLookRegistre is
    ''' unchecked.
    ''' </summary>
    Public ReadOnly Property DataLicenceServer As DataLicenceItem
        Get
            Return m_DataLicenceServer
        End Get
    End Property
    Public ReadOnly Property DataLicenceFile As DataLicenceItem
        Get
            Return m_DataLicenceFile
        End Get
    End Property
    Public ReadOnly Property DataLicenceRegistre As DataLicenceItem
        Get
            Return m_DataLicenceRegistre
        End Get
    End Property

    ''' <summary>
    ''' Each FTP status message goes both to the message log and to the status bar. DoEvents
    ''' processes pending window messages so the new text is painted straight away.
    ''' </summary>
    Private Sub NewFtp_Message(sender As Object, e As FtpStatusMessageEventArgs) Handles ObjFtpConnect.Message
        SetMessage(e.StatusMessage, False)
        Me.StatusBar.Panels("Status").Text = e.StatusMessage
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' The first message is written as is. Later messages are added after one line break, or after
    ''' a blank line when NewLine is True. For example, "A" then "B" with False gives "A", a line
    ''' break, then "B".
    ''' </summary>
    Private Sub SetMessage(Message As String, NewLine As Boolean)
        If Me.ChpMessage.Text = String.Empty Then
            Me.ChpMessage.Text = Message
        Else
            If NewLine Then
                Me.ChpMessage.Text += vbCrLf + vbCrLf + Message
            Else
                Me.ChpMessage.Text += vbCrLf + Message
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the licence source and returns whether the last source it read gave data. The XML
    ''' file is always read first and is used unless CkJustLookRegistre is checked. The registry is
    ''' read when the file gives nothing, and again whenever the checkbox is checked. For example,
    ''' with the checkbox checked and a file present, the file is read but not applied, and the
    ''' result depends on the registry read.
    ''' </summary>
    Private Function GetLicenceDatas() As Boolean
        Dim Ok As Boolean
        ' The file is read even when only the registry is wanted, so DataLicenceFile can still be
        ' filled.
        m_DataLicenceFile = CsLicenceUtils.GetDataFromXmlFile()
        Ok = (m_DataLicenceFile IsNot Nothing)
        If Ok And Not CkJustLookRegistre.Checked Then
            m_DataLicenceCurrent = m_DataLicenceFile
            ' This path is the target later written by WriteLicenceFileValues. The registry
            ' branches do not set it.
            m_LicenceXmlFile = m_DataLicenceFile.LicenceXmlFile
            SetLicenceDataInfosValues(m_DataLicenceFile)
            If Ok Then
                m_SuffixTitle = " (Fichier)"
            Else
                m_SuffixTitle = " (Erreur)"
            End If
        End If
        If Not Ok Then
            m_DataLicenceRegistre = CsLicenceUtils.GetDataFromRegistre()
            Ok = (m_DataLicenceRegistre IsNot Nothing)
            If Ok Then
                m_DataLicenceCurrent = m_DataLicenceRegistre
                SetLicenceDataInfosValues(m_DataLicenceRegistre)
                If Ok Then
                    m_SuffixTitle = " (Registre)"
                Else
                    m_SuffixTitle = " (Erreur)"
                End If
            End If
        End If
        ' When this registry read returns Nothing, the result is False. m_DataLicenceCurrent then
        ' keeps whatever an earlier step assigned to it.
        If Ok And CkJustLookRegistre.Checked Then
            m_DataLicenceRegistre = CsLicenceUtils.GetDataFromRegistre()
            Ok = (m_DataLicenceRegistre IsNot Nothing)
            If Ok Then
                m_DataLicenceCurrent = m_DataLicenceRegistre
                SetLicenceDataInfosValues(m_DataLicenceRegistre)
                If Ok Then
                    m_SuffixTitle = " (Registre)"
                Else
                    m_SuffixTitle = " (Erreur)"
                End If
            End If

        End If
        Return Ok
    End Function
    ''' <summary>
    ''' Saves to the file and the registry after checking the due date. It returns False if the date
    ''' is rejected, a write fails, or an exception occurs.
    ''' </summary>
    Private Function WriteLicenceValues(ShowMessage As Boolean) As Boolean
        Dim Ok As Boolean
        Dim W_DateEcheance As Date
        ' Validate runs pending Validated handlers, such as ChpEcheance_Validated, so the field
        ' values below are already committed.
        Me.Validate()

        W_DateEcheance = CDate(Me.ChpEcheance.Value)

        If CsDateConverter.DateValide(W_DateEcheance, False) Then
            ' The due date is stored as a FILETIME value under ProgId1 before the other writes, so
            ' it is kept even if they fail.
            CsRegistre.SetHKCURegDate("ProgId1", W_DateEcheance.ToFileTime)
            Try
                ' Because And does not short-circuit, the registry is written even when the file
                ' write has failed. The result is True only when both succeed.
                Ok = WriteLicenceFileValues() And WriteLicenceRegValues()
                If Ok Then
                    If ShowMessage Then MessageBox.Show("La sauvegarde des valeurs de Licence c'est terminée avec succès !.", "Sauvegarde les valeurs de Licence", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Une erreur c'est produite lors de la sauvegarde des valeurs de Licence !.", "Sauvegarde les valeurs de Licence", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Catch ex As Exception
                MessageBox.Show("Une erreur c'est produite lors de la sauvegarde des valeurs de Licence !." & vbCrLf & ex.Message, "Sauvegarde les valeurs de Licence", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' The invalid-date warning is shown only for type C. Other types return False with no
            ' message.
            If m_DataLicenceCurrent.TypeCodeLicence = TypeCodeLicence.C Then
                MessageBox.Show("Date d'échéance invalide !...", "Contrôle une date", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
        Return Ok
    End Function
    ''' <summary>
    ''' Creates and adds the dataset row on first use, copies the form fields into it, then writes
    ''' it to m_LicenceXmlFile. Any exception is reported and gives False.
    ''' </summary>
    Private Function WriteLicenceFileValues() As Boolean
        Dim Ok As Boolean

        Try
            If m_LicenceRow Is Nothing Then
                m_LicenceRow = CType(Ds_Licence.TblLicence.NewRow, DsLicence.TblLicenceRow)
                Ds_Licence.TblLicence.AddTblLicenceRow(m_LicenceRow)
            End If
            With m_LicenceRow
                .Entreprise = Me.ChpEntreprise.Text
                .Nom = Me.ChpNom.Text
                .Prenom = Me.ChpPrenom.Text
                .Adresse = Me.ChpAdresse.Text
                .NoPostal = Me.ChpCodePostal.Text
                .Ville = Me.ChpVille.Text
                .Tel = Me.ChpNoTel.Text
                ' The row's Fax column receives the mobile number, matching the Mobile value
                ' written to the registry.
                .Fax = Me.ChpNoMobile.Text
                .Email = Me.ChpSendFrom.Text
                ' Ident is re-encoded from the row's own current value, not from ChpIdent.
                ' m_FormatWithSpace picks the spaced or unspaced form, while the keys always use
                ' ConvertCode.
                If m_FormatWithSpace Then
                    .Ident = CsLicenceUtils.ConvertCodeWithSpace(.Ident)
                Else
                    .Ident = CsLicenceUtils.ConvertCode(.Ident)
                End If
                .Key_1 = CsLicenceUtils.ConvertCode(Me.ChpKey_1.Text)
                .Key_2 = CsLicenceUtils.ConvertCode(Me.ChpKey_2.Text)
                .Key_3 = CsLicenceUtils.ConvertCode(Me.ChpKey_3.Text)
                .Key_4 = CsLicenceUtils.ConvertCode(Me.ChpKey_4.Text)
                .Key_5 = CsLicenceUtils.ConvertCode(Me.ChpKey_5.Text)

                ' Echeance and both type columns come from the controls, not from
                ' m_DataLicenceCurrent.
                .Echeance = CDate(Me.ChpEcheance.Value)
                .TypeLicence = CInt(Me.CbTypeLicence.Value)
                .TypeCodeLicence = CInt(Me.CbTypeCodeLicence.Value)
                .UserName = Me.ChpUserName.Text
                .Password = Me.ChpPassWord.Text
                .ServeurAuthent = Me.CkAuthentification.Checked
                .ServeurName = Me.ChpServeurName.Text
                .EmailRequestCode = Me.ChpEmailRequestCode.Text
            End With
            CsLicenceUtils.WriteDatasToXmlFile(m_LicenceRow, m_LicenceXmlFile)
            Ok = True
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de la sauvegarde du Fichier Licence !." & vbCrLf & ex.Message, "WriteLicenceFileValues", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return (Ok)
    End Function

    ''' <summary>
    ''' Writes the licence under HKCU Licence\SELREVEL. The keys are stored as the raw field text,
    ''' unlike the converted text in the file. Any exception is reported and gives False.
    ''' </summary>
    Private Function WriteLicenceRegValues() As Boolean
        Dim Ok As Boolean
        Try
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Entreprise", Me.ChpEntreprise.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Nom", Me.ChpNom.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Prenom", Me.ChpPrenom.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Adresse", Me.ChpAdresse.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Code Postal", Me.ChpCodePostal.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Ville", Me.ChpVille.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Tel", Me.ChpNoTel.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Mobile", Me.ChpNoMobile.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Email", Me.ChpSendFrom.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Ident", Me.ChpIdent.Text)
            If CsRegistre.ExistXKey(RegRootKey.CurrentUser, "Licence\SELREVEL") Then
                ' The Code_ values are removed only when Code_SELREVEL is present.
                If CsRegistre.ExistXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "Code_SELREVEL") Then
                    CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "Code_SELREVEL")
                    CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "Code_C")
                    CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "Code_V")
                    CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "Code_S")
                    CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "Code_E")
                End If
                ' ServeurAuthent, TypeCode and ServerId are removed whenever the key exists.
                ' ServeurAuthent is written again below as a boolean.
                CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "ServeurAuthent")
                CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "TypeCode")
                CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "ServerId")
            End If
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Key_1", Me.ChpKey_1.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Key_2", Me.ChpKey_2.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Key_3", Me.ChpKey_3.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Key_4", Me.ChpKey_4.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "Key_5", Me.ChpKey_5.Text)
            ' Only types S and C store a due date through SetEcheanceLicence. W, A, V and any
            ' other code store no due date.
            Select Case m_DataLicenceCurrent.TypeCodeLicence
                Case TypeCodeLicence.W
                Case TypeCodeLicence.S
                    CsRegistre.SetEcheanceLicence(CDate(Me.ChpEcheance.Value))
                Case TypeCodeLicence.C
                    CsRegistre.SetEcheanceLicence(CDate(Me.ChpEcheance.Value))
                Case TypeCodeLicence.A
                Case TypeCodeLicence.V
                Case Else
            End Select

            ' For Ecole and Maitre, UserName is deleted before the unconditional write below.
            ' Secretariat leaves it in place.
            Select Case m_DataLicenceCurrent.TypeLicence
                Case TypeLicence.Ecole
                    CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "UserName")
                Case TypeLicence.Secretariat
                Case TypeLicence.Maitre
                    CsRegistre.DeleteXValue(RegRootKey.CurrentUser, "Licence\SELREVEL", "UserName")
            End Select
            ' Both type codes are stored as DWORDs taken straight from the combo values.
            CsRegistre.SetXRegDWORD(RegRootKey.CurrentUser, "Licence\SELREVEL", "TypeCodeLicence", CInt(Me.CbTypeCodeLicence.Value))
            CsRegistre.SetXRegDWORD(RegRootKey.CurrentUser, "Licence\SELREVEL", "TypeLicence", CInt(Me.CbTypeLicence.Value))
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "UserName", Me.ChpUserName.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "PassWord", Me.ChpPassWord.Text)
            CsRegistre.SetXRegBOOL(RegRootKey.CurrentUser, "Licence\SELREVEL", "ServeurAuthent", Me.CkAuthentification.Checked)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "ServerName", Me.ChpServeurName.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "EmailRequestCode", Me.ChpEmailRequestCode.Text)
            CsRegistre.SetXRegSZ(RegRootKey.CurrentUser, "Licence\SELREVEL", "MailServerType", m_MailServerType)
            Ok = True
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de la registration de la Licence !." & vbCrLf & ex.Message, "Licence", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Ok
    End Function
End Class
