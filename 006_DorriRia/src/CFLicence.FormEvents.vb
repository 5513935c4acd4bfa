' Loads the licence form: creates the licence manager, fills the key, contact and mail-server
' fields, then checks the licence and whether Outlook is present. InitForm reads HKLM for the
' identifier format and HKCU for the mail-server type. It takes the licence data from
' GetLicenceDatas, or uses a blank default, and passes it to SetCodesValues. It sets the SMTP
' controls, adds tooltip editor buttons and saves the key fields' starting colour. With Option
' Compare Text, string comparisons such as the Select Case on the mail-server type ignore case.
Option Compare Text

#Region "Imports"
Imports MelviBex
Imports MineNor
Imports Infragistics.Win
#End Region

Partial Public Class CFLicence
    Inherits System.Windows.Forms.Form

#Region "Form events"
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ObjLic must exist before InitForm runs, because InitForm calls ObjLic.GetIdent.
        ObjLic = New CsLicenceManager(False, True)

        'Positionne les variables du bouton action et du label d'état Major
        Call SetBtnServeur()

        ' InitForm fills the controls and shared fields, and only then does GetValidLicence run.
        Call InitForm()

        ' m_FormLoaded is set last, after the Outlook check, so it turns True only once every
        ' loading step has finished.
        Call GetValidLicence()

        'Détermine si Outlook est présent sur le poste
        m_OutlookInstalled = OutlookInstalled()
        'Permet d'accélérer le chargement de la forme on the GotFocus Event of each Control
        m_FormLoaded = True
    End Sub
#End Region

#Region "Events Form"

    Private Sub InitForm()
        Text = "  Licence SELREVEL"

        'Fond général de l'application (CF BP_Responsive)
        Me.BackColor = Color.LightGray

        'Positionne les label d'état en début d'init
        With StatusBar
            ' With Minimum, Maximum and Value all 0, the progress bar shows no progress, and
            ' Refresh repaints the status bar before the rest of the load runs.
            .Panels("Status").Text = "Initialise..."
            With .Panels("ProgressBar").ProgressBarInfo
                .Minimum = 0
                .Maximum = 0
                .Value = 0
            End With
            .Refresh()
        End With

        ' Reads a boolean under HKEY_LOCAL_MACHINE that defaults to True when missing. GetIdent
        ' receives it and uses it to format the identifier in m_Ident.
        m_FormatWithSpace = CsRegistre.GetXRegBOOL(RegRootKey.HKEY_LOCAL_MACHINE, "Licence\SELREVEL", "FormatWithSpace", True)
        m_Ident = ObjLic.GetIdent(False, m_FormatWithSpace)

        'Récupére les données de la licence en cours
        If GetLicenceDatas() Then
            ' This branch passes m_DataLicenceCurrent to SetCodesValues as it is, so
            ' GetLicenceDatas must have filled it whenever it returns True.
            Call SetCodesValues(m_DataLicenceCurrent)
        Else
            'Aucune clé existante
            m_DataLicenceCurrent = New DataLicenceItem(TypeDataProvenance.Registry)
            With m_DataLicenceCurrent
                .TypeLicence = TypeLicence.Standard
                .TypeCodeLicence = TypeCodeLicence.Validation
                .DateEcheance = Now
                .Key_1 = String.Empty
                .Key_2 = String.Empty
                .Key_3 = String.Empty
                .Key_4 = String.Empty
                .Key_5 = String.Empty
            End With
            Call SetCodesValues(m_DataLicenceCurrent)
        End If

        ' The four SMTP credential controls follow the checkbox. An empty combo falls back to
        ' index 0, so each combo needs at least one item.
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

        'Retrieve Server E-mail Name from Registry
        m_MailServerName = GetMailServerName()
        ' A name found in the registry overwrites the text box. If the registry gives an empty
        ' string, the text box value becomes the working name.
        If m_MailServerName = String.Empty Then
            m_MailServerName = ChpServeurName.Text
        Else
            ChpServeurName.Text = m_MailServerName
        End If

        'Retrieve Mail Server Type from Registry
        m_MailServerType = CsRegistre.GetXRegSZ(RegRootKey.HKEY_CURRENT_USER, "Licence\SELREVEL", "MailServerType", REG_VALUE_EMAILTYPE_OUTLOOK)

        ' A value matching neither constant enters no case, so GrpSMTP keeps its designer state.
        Select Case m_MailServerType
            Case REG_VALUE_EMAILTYPE_OUTLOOK
                GrpSMTP.Enabled = False
            Case REG_VALUE_EMAILTYPE_SMTP
                GrpSMTP.Enabled = True
        End Select

        ' SetEnabled is called only after the licence and mail settings above have been set.
        Call SetEnabled()

        'Positionne les label d'état en fin d'init
        With StatusBar
            ' Clears the status text set at the start of InitForm and resets the progress bar the
            ' same way.
            .Panels("Status").Text = String.Empty
            With .Panels("ProgressBar").ProgressBarInfo
                .Minimum = 0
                .Maximum = 0
                .Value = 0
            End With
            .Refresh()
        End With

        ' Each input field gets a tooltip editor button, with both the button and the text option
        ' enabled.
        uToolTipKey_1 = New ToolTipEditorButton(ChpKey_1, UltraToolTipManager)
        With uToolTipKey_1
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With
        uToolTipKey_2 = New ToolTipEditorButton(ChpKey_2, UltraToolTipManager)
        With uToolTipKey_2
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With
        uToolTipKey_3 = New ToolTipEditorButton(ChpKey_3, UltraToolTipManager)
        With uToolTipKey_3
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With
        uToolTipKey_4 = New ToolTipEditorButton(ChpKey_4, UltraToolTipManager)
        With uToolTipKey_4
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With
        uToolTipKey_5 = New ToolTipEditorButton(ChpKey_5, UltraToolTipManager)
        With uToolTipKey_5
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With
        uToolTipSendFrom = New ToolTipEditorButton(ChpSendFrom, UltraToolTipManager)
        With uToolTipSendFrom
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With

        uToolTipEmailRequestCode = New ToolTipEditorButton(ChpEmailRequestCode, UltraToolTipManager)
        With uToolTipEmailRequestCode
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With

        uToolTipNom = New ToolTipEditorButton(ChpNom, UltraToolTipManager)
        With uToolTipNom
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With
        uToolTipAdresse = New ToolTipEditorButton(ChpAdresse, UltraToolTipManager)
        With uToolTipAdresse
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With
        uToolTipCP = New ToolTipEditorButton(ChpCodePostal, UltraToolTipManager)
        With uToolTipCP
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With
        ' The last tooltip wrapper is set up here; after it, ChpKey_1's back colour is stored in
        ' m_OriginalColor.
        uToolTipVille = New ToolTipEditorButton(ChpVille, UltraToolTipManager)
        With uToolTipVille
            .EnabledEditorButton = True
            .EnabledEditorWithText = True
        End With

        'Stocke la couleur primaire des champs de saisie des clefs
        m_OriginalColor = ChpKey_1.Appearance.BackColor


    End Sub

#End Region

End Class
