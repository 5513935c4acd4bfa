Partial Class CFLicence
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton15 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("EmailFrom")
		Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFLicence))
		Dim EditorButton13 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Mobile")
		Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton14 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Tel")
		Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton12 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Ville")
		Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton10 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("NoPostal")
		Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton9 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Adresse")
		Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton8 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Prenom")
		Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton7 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Nom")
		Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton6 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Entreprise")
		Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Méthode d'authentification", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem25 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem26 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem27 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sécurité de la connection", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nom du Serveur : Exemple Bluewin : smtpauths.bluewin.ch ", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Copie dans presse-papiers le message pour la demande de code...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("FindFile")
		Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fichier à attacher au mail", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Envoi une demande de Code par email...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("EmailTo")
		Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Support")
		Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
		Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Demande de codes par email...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton11 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ClearKey_5")
		Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Code de la clé (5) RESERVED", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton10x As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ClearKey_4")
		Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Code de la clé (4)", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton9x As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ClearKey_3")
		Dim UltraToolTipInfo6x As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Code de la clé (3)", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton8x As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ClearKey_2")
		Dim UltraToolTipInfo4x As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Code de la clé (2)", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim EditorButton7x As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ClearKey_1")
		Dim UltraToolTipInfo3x As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Code de la clé (1)", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim ValueListItem29 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem30 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem31 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem32 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Type de Licence", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Date d'expiration de location / mises à jours", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim ValueListItem33 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim ValueListItem34 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
		Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Type de Code Licence", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Code d'identification", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
		Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraStatusPanel7 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
		Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim UltraStatusPanel8 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
		Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
		Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
		Me.GrpInformation = New Infragistics.Win.Misc.UltraGroupBox
		Me.ChpSendFrom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.ChpNoMobile = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.ChpNoTel = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.ChpVille = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.ChpCodePostal = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.ChpAdresse = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.ChpPrenom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.ChpNom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.LblEntreprise = New System.Windows.Forms.Label
		Me.ChpEntreprise = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.LblNom = New System.Windows.Forms.Label
		Me.LblEmail = New System.Windows.Forms.Label
		Me.LblPrenom = New System.Windows.Forms.Label
		Me.LblAdresse = New System.Windows.Forms.Label
		Me.LblTel = New System.Windows.Forms.Label
		Me.LblVille = New System.Windows.Forms.Label
		Me.LblMobile = New System.Windows.Forms.Label
		Me.LblCodePostal = New System.Windows.Forms.Label
		Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
		Me.LblMessage = New Infragistics.Win.Misc.UltraLabel
		Me.ChpMessage = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
		Me.GrpCodeLicence = New Infragistics.Win.Misc.UltraGroupBox
		Me.BtnRefresh = New Infragistics.Win.Misc.UltraButton
		Me.CkJustLookRegistre = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
		Me.GrpSMTP = New Infragistics.Win.Misc.UltraGroupBox
		Me.CbSmtpAuthentification = New Infragistics.Win.UltraWinEditors.UltraComboEditor
		Me.CbSmtpSecutity = New Infragistics.Win.UltraWinEditors.UltraComboEditor
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.ChpPort = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
		Me.LblDefaultPort = New System.Windows.Forms.Label
		Me.LblPort = New System.Windows.Forms.Label
		Me.CkAuthentification = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
		Me.ChpPassWord = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.ChpUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.LblServeurName = New System.Windows.Forms.Label
		Me.ChpServeurName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.LblUserName = New System.Windows.Forms.Label
		Me.LblPassWord = New System.Windows.Forms.Label
		Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
		Me.GrpEmail = New Infragistics.Win.Misc.UltraGroupBox
		Me.BtnCopieMessage = New Infragistics.Win.Misc.UltraButton
		Me.ChpFileAttachement = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.LblFileAttachement = New Infragistics.Win.Misc.UltraLabel
		Me.LblEmailRemarques = New Infragistics.Win.Misc.UltraLabel
		Me.BtnSendEmail = New Infragistics.Win.Misc.UltraButton
		Me.ChpEmailRequestCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.LblEmailRequestCode = New System.Windows.Forms.Label
		Me.ChpRemarque = New Infragistics.Win.UltraWinEditors.UltraTextEditor
		Me.Ds_Licence = New DorriRia.DsLicence
		Me.BtnCopy = New Infragistics.Win.Misc.UltraButton
		Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl
		Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
		Me.BtnOk = New Infragistics.Win.Misc.UltraButton
		Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
		Me.GrpAccessCode = New Infragistics.Win.Misc.UltraGroupBox
		Me.BtnRequestEmail = New Infragistics.Win.Misc.UltraButton
		Me.BtnServeur = New Infragistics.Win.Misc.UltraButton
		Me.LblKey_5 = New System.Windows.Forms.Label
		Me.ChpKey_5 = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
		Me.LblKey_1 = New System.Windows.Forms.Label
		Me.ChpKey_4 = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
		Me.ChpKey_3 = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
		Me.ChpKey_2 = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
		Me.ChpKey_1 = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
		Me.LblKey_51 = New System.Windows.Forms.Label
		Me.LblKey_4 = New System.Windows.Forms.Label
		Me.LblKey_3 = New System.Windows.Forms.Label
		Me.LblKey_2 = New System.Windows.Forms.Label
		Me.LblKey_Activation = New System.Windows.Forms.Label
		Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
		Me.GrpIdent = New Infragistics.Win.Misc.UltraGroupBox
		Me.LblStatus = New Infragistics.Win.Misc.UltraLabel
		Me.LblTypeLicence = New System.Windows.Forms.Label
		Me.CbTypeLicence = New Infragistics.Win.UltraWinEditors.UltraComboEditor
		Me.BtnActualise = New Infragistics.Win.Misc.UltraButton
		Me.ChpEcheance = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
		Me.LblEndDate = New System.Windows.Forms.Label
		Me.LblTypeCode = New System.Windows.Forms.Label
		Me.CbTypeCodeLicence = New Infragistics.Win.UltraWinEditors.UltraComboEditor
		Me.LblIdent = New System.Windows.Forms.Label
		Me.ChpIdent = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ErpFieldsError = New System.Windows.Forms.ErrorProvider(Me.components)
		Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
		Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
		Me.UltraTabPageControl1.SuspendLayout()
		CType(Me.GrpInformation, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GrpInformation.SuspendLayout()
		CType(Me.ChpSendFrom, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpNoMobile, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpNoTel, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpVille, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpCodePostal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpAdresse, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpPrenom, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpNom, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpEntreprise, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraTabPageControl2.SuspendLayout()
		CType(Me.ChpMessage, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraTabPageControl3.SuspendLayout()
		CType(Me.GrpCodeLicence, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GrpCodeLicence.SuspendLayout()
		CType(Me.CkJustLookRegistre, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GrpSMTP, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GrpSMTP.SuspendLayout()
		CType(Me.CbSmtpAuthentification, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CbSmtpSecutity, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpPort, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CkAuthentification, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpPassWord, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpUserName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpServeurName, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.UltraTabPageControl4.SuspendLayout()
		CType(Me.GrpEmail, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GrpEmail.SuspendLayout()
		CType(Me.ChpFileAttachement, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpEmailRequestCode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpRemarque, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ds_Licence, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Tab.SuspendLayout()
		CType(Me.GrpAccessCode, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GrpAccessCode.SuspendLayout()
		CType(Me.GrpIdent, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GrpIdent.SuspendLayout()
		CType(Me.CbTypeLicence, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ChpEcheance, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CbTypeCodeLicence, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ErpFieldsError, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'UltraTabPageControl1
		'
		Me.UltraTabPageControl1.Controls.Add(Me.GrpInformation)
		Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
		Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
		Me.UltraTabPageControl1.Size = New System.Drawing.Size(386, 284)
		'
		'GrpInformation
		'
		Me.GrpInformation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GrpInformation.BackColorInternal = System.Drawing.Color.Transparent
		Me.GrpInformation.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007RibbonGroupInner
		Appearance1.BackColor = System.Drawing.Color.Transparent
		Me.GrpInformation.ContentAreaAppearance = Appearance1
		Me.GrpInformation.Controls.Add(Me.ChpSendFrom)
		Me.GrpInformation.Controls.Add(Me.ChpNoMobile)
		Me.GrpInformation.Controls.Add(Me.ChpNoTel)
		Me.GrpInformation.Controls.Add(Me.ChpVille)
		Me.GrpInformation.Controls.Add(Me.ChpCodePostal)
		Me.GrpInformation.Controls.Add(Me.ChpAdresse)
		Me.GrpInformation.Controls.Add(Me.ChpPrenom)
		Me.GrpInformation.Controls.Add(Me.ChpNom)
		Me.GrpInformation.Controls.Add(Me.LblEntreprise)
		Me.GrpInformation.Controls.Add(Me.ChpEntreprise)
		Me.GrpInformation.Controls.Add(Me.LblNom)
		Me.GrpInformation.Controls.Add(Me.LblEmail)
		Me.GrpInformation.Controls.Add(Me.LblPrenom)
		Me.GrpInformation.Controls.Add(Me.LblAdresse)
		Me.GrpInformation.Controls.Add(Me.LblTel)
		Me.GrpInformation.Controls.Add(Me.LblVille)
		Me.GrpInformation.Controls.Add(Me.LblMobile)
		Me.GrpInformation.Controls.Add(Me.LblCodePostal)
		Me.GrpInformation.Location = New System.Drawing.Point(4, 4)
		Me.GrpInformation.Name = "GrpInformation"
		Me.GrpInformation.Size = New System.Drawing.Size(379, 277)
		Me.GrpInformation.TabIndex = 0
		Me.GrpInformation.Text = "Informations utilisateur"
		Me.GrpInformation.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
		'
		'ChpSendFrom
		'
		Me.ChpSendFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance2.Image = resources.GetObject("Appearance2.Image")
		EditorButton15.Appearance = Appearance2
		EditorButton15.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		EditorButton15.Key = "EmailFrom"
		Me.ChpSendFrom.ButtonsLeft.Add(EditorButton15)
		Me.ChpSendFrom.Location = New System.Drawing.Point(136, 240)
		Me.ChpSendFrom.Name = "ChpSendFrom"
		Me.ChpSendFrom.Size = New System.Drawing.Size(235, 21)
		Me.ChpSendFrom.TabIndex = 17
		'
		'ChpNoMobile
		'
		Me.ChpNoMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance3.Image = resources.GetObject("Appearance3.Image")
		EditorButton13.Appearance = Appearance3
		EditorButton13.Key = "Mobile"
		Me.ChpNoMobile.ButtonsLeft.Add(EditorButton13)
		Me.ChpNoMobile.Location = New System.Drawing.Point(137, 213)
		Me.ChpNoMobile.Name = "ChpNoMobile"
		Me.ChpNoMobile.Size = New System.Drawing.Size(235, 21)
		Me.ChpNoMobile.TabIndex = 15
		'
		'ChpNoTel
		'
		Me.ChpNoTel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance4.Image = resources.GetObject("Appearance4.Image")
		EditorButton14.Appearance = Appearance4
		EditorButton14.Key = "Tel"
		Me.ChpNoTel.ButtonsLeft.Add(EditorButton14)
		Me.ChpNoTel.Location = New System.Drawing.Point(136, 186)
		Me.ChpNoTel.Name = "ChpNoTel"
		Me.ChpNoTel.Size = New System.Drawing.Size(235, 21)
		Me.ChpNoTel.TabIndex = 13
		'
		'ChpVille
		'
		Me.ChpVille.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance5.Image = resources.GetObject("Appearance5.Image")
		EditorButton12.Appearance = Appearance5
		EditorButton12.Key = "Ville"
		Me.ChpVille.ButtonsLeft.Add(EditorButton12)
		Me.ChpVille.Location = New System.Drawing.Point(136, 159)
		Me.ChpVille.Name = "ChpVille"
		Me.ChpVille.Size = New System.Drawing.Size(235, 21)
		Me.ChpVille.TabIndex = 11
		'
		'ChpCodePostal
		'
		Appearance6.Image = resources.GetObject("Appearance6.Image")
		EditorButton10.Appearance = Appearance6
		EditorButton10.Key = "NoPostal"
		Me.ChpCodePostal.ButtonsLeft.Add(EditorButton10)
		Me.ChpCodePostal.Location = New System.Drawing.Point(136, 132)
		Me.ChpCodePostal.Name = "ChpCodePostal"
		Me.ChpCodePostal.Size = New System.Drawing.Size(99, 21)
		Me.ChpCodePostal.TabIndex = 9
		'
		'ChpAdresse
		'
		Me.ChpAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance7.Image = resources.GetObject("Appearance7.Image")
		EditorButton9.Appearance = Appearance7
		EditorButton9.Key = "Adresse"
		Me.ChpAdresse.ButtonsLeft.Add(EditorButton9)
		Me.ChpAdresse.Location = New System.Drawing.Point(136, 105)
		Me.ChpAdresse.Name = "ChpAdresse"
		Me.ChpAdresse.Size = New System.Drawing.Size(235, 21)
		Me.ChpAdresse.TabIndex = 7
		'
		'ChpPrenom
		'
		Me.ChpPrenom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance8.Image = resources.GetObject("Appearance8.Image")
		EditorButton8.Appearance = Appearance8
		EditorButton8.Key = "Prenom"
		Me.ChpPrenom.ButtonsLeft.Add(EditorButton8)
		Me.ChpPrenom.Location = New System.Drawing.Point(136, 78)
		Me.ChpPrenom.Name = "ChpPrenom"
		Me.ChpPrenom.Size = New System.Drawing.Size(235, 21)
		Me.ChpPrenom.TabIndex = 5
		'
		'ChpNom
		'
		Me.ChpNom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance9.Image = resources.GetObject("Appearance9.Image")
		EditorButton7.Appearance = Appearance9
		EditorButton7.Key = "Nom"
		Me.ChpNom.ButtonsLeft.Add(EditorButton7)
		Me.ChpNom.Location = New System.Drawing.Point(136, 51)
		Me.ChpNom.Name = "ChpNom"
		Me.ChpNom.Size = New System.Drawing.Size(235, 21)
		Me.ChpNom.TabIndex = 3
		'
		'LblEntreprise
		'
		Me.LblEntreprise.BackColor = System.Drawing.Color.Transparent
		Me.LblEntreprise.Location = New System.Drawing.Point(8, 28)
		Me.LblEntreprise.Name = "LblEntreprise"
		Me.LblEntreprise.Size = New System.Drawing.Size(124, 16)
		Me.LblEntreprise.TabIndex = 0
		Me.LblEntreprise.Text = "Entreprise"
		'
		'ChpEntreprise
		'
		Me.ChpEntreprise.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance10.Image = resources.GetObject("Appearance10.Image")
		EditorButton6.Appearance = Appearance10
		EditorButton6.Key = "Entreprise"
		Me.ChpEntreprise.ButtonsLeft.Add(EditorButton6)
		Me.ChpEntreprise.Location = New System.Drawing.Point(136, 24)
		Me.ChpEntreprise.Name = "ChpEntreprise"
		Me.ChpEntreprise.Size = New System.Drawing.Size(235, 21)
		Me.ChpEntreprise.TabIndex = 1
		'
		'LblNom
		'
		Me.LblNom.BackColor = System.Drawing.Color.Transparent
		Me.LblNom.Location = New System.Drawing.Point(8, 55)
		Me.LblNom.Name = "LblNom"
		Me.LblNom.Size = New System.Drawing.Size(124, 16)
		Me.LblNom.TabIndex = 2
		Me.LblNom.Text = "Nom"
		'
		'LblEmail
		'
		Me.LblEmail.BackColor = System.Drawing.Color.Transparent
		Me.LblEmail.Location = New System.Drawing.Point(8, 244)
		Me.LblEmail.Name = "LblEmail"
		Me.LblEmail.Size = New System.Drawing.Size(124, 16)
		Me.LblEmail.TabIndex = 16
		Me.LblEmail.Text = "Adresse Email"
		'
		'LblPrenom
		'
		Me.LblPrenom.BackColor = System.Drawing.Color.Transparent
		Me.LblPrenom.Location = New System.Drawing.Point(8, 82)
		Me.LblPrenom.Name = "LblPrenom"
		Me.LblPrenom.Size = New System.Drawing.Size(124, 16)
		Me.LblPrenom.TabIndex = 4
		Me.LblPrenom.Text = "Prenom"
		'
		'LblAdresse
		'
		Me.LblAdresse.BackColor = System.Drawing.Color.Transparent
		Me.LblAdresse.Location = New System.Drawing.Point(8, 109)
		Me.LblAdresse.Name = "LblAdresse"
		Me.LblAdresse.Size = New System.Drawing.Size(124, 16)
		Me.LblAdresse.TabIndex = 6
		Me.LblAdresse.Text = "Adresse"
		'
		'LblTel
		'
		Me.LblTel.BackColor = System.Drawing.Color.Transparent
		Me.LblTel.Location = New System.Drawing.Point(8, 190)
		Me.LblTel.Name = "LblTel"
		Me.LblTel.Size = New System.Drawing.Size(124, 16)
		Me.LblTel.TabIndex = 12
		Me.LblTel.Text = "No Téléphone"
		'
		'LblVille
		'
		Me.LblVille.BackColor = System.Drawing.Color.Transparent
		Me.LblVille.Location = New System.Drawing.Point(8, 163)
		Me.LblVille.Name = "LblVille"
		Me.LblVille.Size = New System.Drawing.Size(124, 16)
		Me.LblVille.TabIndex = 10
		Me.LblVille.Text = "Ville"
		'
		'LblMobile
		'
		Me.LblMobile.BackColor = System.Drawing.Color.Transparent
		Me.LblMobile.Location = New System.Drawing.Point(9, 217)
		Me.LblMobile.Name = "LblMobile"
		Me.LblMobile.Size = New System.Drawing.Size(124, 16)
		Me.LblMobile.TabIndex = 14
		Me.LblMobile.Text = "No Mobile"
		'
		'LblCodePostal
		'
		Me.LblCodePostal.BackColor = System.Drawing.Color.Transparent
		Me.LblCodePostal.Location = New System.Drawing.Point(8, 136)
		Me.LblCodePostal.Name = "LblCodePostal"
		Me.LblCodePostal.Size = New System.Drawing.Size(124, 16)
		Me.LblCodePostal.TabIndex = 8
		Me.LblCodePostal.Text = "No Postal"
		'
		'UltraTabPageControl2
		'
		Me.UltraTabPageControl2.Controls.Add(Me.LblMessage)
		Me.UltraTabPageControl2.Controls.Add(Me.ChpMessage)
		Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
		Me.UltraTabPageControl2.Size = New System.Drawing.Size(386, 284)
		'
		'LblMessage
		'
		Me.LblMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
		Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
		Appearance11.TextVAlignAsString = "Middle"
		Me.LblMessage.Appearance = Appearance11
		Me.LblMessage.Location = New System.Drawing.Point(4, 3)
		Me.LblMessage.Name = "LblMessage"
		Me.LblMessage.Size = New System.Drawing.Size(377, 19)
		Me.LblMessage.TabIndex = 1
		Me.LblMessage.Text = "StatusMessage système"
		'
		'ChpMessage
		'
		Me.ChpMessage.AcceptsReturn = True
		Me.ChpMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChpMessage.Location = New System.Drawing.Point(3, 28)
		Me.ChpMessage.Multiline = True
		Me.ChpMessage.Name = "ChpMessage"
		Me.ChpMessage.Scrollbars = System.Windows.Forms.ScrollBars.Both
		Me.ChpMessage.Size = New System.Drawing.Size(378, 253)
		Me.ChpMessage.TabIndex = 2
		'
		'UltraTabPageControl3
		'
		Me.UltraTabPageControl3.Controls.Add(Me.GrpCodeLicence)
		Me.UltraTabPageControl3.Controls.Add(Me.GrpSMTP)
		Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
		Me.UltraTabPageControl3.Size = New System.Drawing.Size(386, 284)
		'
		'GrpCodeLicence
		'
		Me.GrpCodeLicence.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance14.BackColor = System.Drawing.Color.Transparent
		Me.GrpCodeLicence.Appearance = Appearance14
		Me.GrpCodeLicence.BackColorInternal = System.Drawing.Color.Transparent
		Me.GrpCodeLicence.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007RibbonGroupInner
		Appearance22.BackColor = System.Drawing.Color.Transparent
		Me.GrpCodeLicence.ContentAreaAppearance = Appearance22
		Me.GrpCodeLicence.Controls.Add(Me.BtnRefresh)
		Me.GrpCodeLicence.Controls.Add(Me.CkJustLookRegistre)
		Me.GrpCodeLicence.Location = New System.Drawing.Point(4, 234)
		Me.GrpCodeLicence.Name = "GrpCodeLicence"
		Me.GrpCodeLicence.Size = New System.Drawing.Size(379, 47)
		Me.GrpCodeLicence.TabIndex = 1
		Me.GrpCodeLicence.Text = "Informations de licence ( par défaut le fichier DorriRia.xml )"
		Me.GrpCodeLicence.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
		'
		'BtnRefresh
		'
		Me.BtnRefresh.AcceptsFocus = False
		Me.BtnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance23.Image = resources.GetObject("Appearance14.Image")
		Me.BtnRefresh.Appearance = Appearance23
		Me.BtnRefresh.Location = New System.Drawing.Point(346, 21)
		Me.BtnRefresh.Name = "BtnRefresh"
		Me.BtnRefresh.ShowFocusRect = False
		Me.BtnRefresh.Size = New System.Drawing.Size(26, 20)
		Me.BtnRefresh.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.BtnRefresh, "Actualise")
		'
		'CkJustLookRegistre
		'
		Me.CkJustLookRegistre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.CkJustLookRegistre.Location = New System.Drawing.Point(10, 25)
		Me.CkJustLookRegistre.Name = "CkJustLookRegistre"
		Me.CkJustLookRegistre.Size = New System.Drawing.Size(332, 16)
		Me.CkJustLookRegistre.TabIndex = 0
		Me.CkJustLookRegistre.Text = "Regarde uniquement le Registre"
		UltraToolTipInfo13.ToolTipTextFormatted = "Obtient les informations de la licence uniquement depuis le registre&edsp;<br/>Par défaut le fichier DorriRia.xml contenu" & _
				" dans le dossier SELREVEL est consulter avant le registre"
		Me.UltraToolTipManager.SetUltraToolTip(Me.CkJustLookRegistre, UltraToolTipInfo13)
		'
		'GrpSMTP
		'
		Me.GrpSMTP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance25.BackColor = System.Drawing.Color.Transparent
		Me.GrpSMTP.Appearance = Appearance25
		Me.GrpSMTP.BackColorInternal = System.Drawing.Color.Transparent
		Me.GrpSMTP.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007RibbonGroupInner
		Appearance26.BackColor = System.Drawing.Color.Transparent
		Me.GrpSMTP.ContentAreaAppearance = Appearance26
		Me.GrpSMTP.Controls.Add(Me.CbSmtpAuthentification)
		Me.GrpSMTP.Controls.Add(Me.CbSmtpSecutity)
		Me.GrpSMTP.Controls.Add(Me.Label2)
		Me.GrpSMTP.Controls.Add(Me.Label1)
		Me.GrpSMTP.Controls.Add(Me.ChpPort)
		Me.GrpSMTP.Controls.Add(Me.LblDefaultPort)
		Me.GrpSMTP.Controls.Add(Me.LblPort)
		Me.GrpSMTP.Controls.Add(Me.CkAuthentification)
		Me.GrpSMTP.Controls.Add(Me.ChpPassWord)
		Me.GrpSMTP.Controls.Add(Me.ChpUserName)
		Me.GrpSMTP.Controls.Add(Me.LblServeurName)
		Me.GrpSMTP.Controls.Add(Me.ChpServeurName)
		Me.GrpSMTP.Controls.Add(Me.LblUserName)
		Me.GrpSMTP.Controls.Add(Me.LblPassWord)
		Me.GrpSMTP.Location = New System.Drawing.Point(4, 4)
		Me.GrpSMTP.Name = "GrpSMTP"
		Me.GrpSMTP.Size = New System.Drawing.Size(379, 224)
		Me.GrpSMTP.TabIndex = 0
		Me.GrpSMTP.Text = "Serveur de messagerie SMTP"
		Me.GrpSMTP.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
		'
		'CbSmtpAuthentification
		'
		Me.CbSmtpAuthentification.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.CbSmtpAuthentification.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
		Me.CbSmtpAuthentification.Enabled = False
		ValueListItem22.CheckState = System.Windows.Forms.CheckState.Checked
		ValueListItem22.DataValue = 0
		ValueListItem22.DisplayText = "Mot de passe normal"
		ValueListItem23.DataValue = 1
		ValueListItem23.DisplayText = "Autre"
		Me.CbSmtpAuthentification.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem22, ValueListItem23})
		Me.CbSmtpAuthentification.Location = New System.Drawing.Point(157, 141)
		Me.CbSmtpAuthentification.Name = "CbSmtpAuthentification"
		Me.CbSmtpAuthentification.Size = New System.Drawing.Size(215, 21)
		Me.CbSmtpAuthentification.TabIndex = 14
		UltraToolTipInfo14.ToolTipText = "Méthode d'authentification"
		Me.UltraToolTipManager.SetUltraToolTip(Me.CbSmtpAuthentification, UltraToolTipInfo14)
		'
		'CbSmtpSecutity
		'
		Me.CbSmtpSecutity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.CbSmtpSecutity.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
		Me.CbSmtpSecutity.Enabled = False
		ValueListItem24.CheckState = System.Windows.Forms.CheckState.Checked
		ValueListItem24.DataValue = 0
		ValueListItem24.DisplayText = "Aucun"
		ValueListItem25.DataValue = 1
		ValueListItem25.DisplayText = "SSL"
		ValueListItem26.DataValue = 2
		ValueListItem26.DisplayText = "TLS"
		ValueListItem27.DataValue = 3
		ValueListItem27.DisplayText = "Automatique"
		Me.CbSmtpSecutity.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem24, ValueListItem25, ValueListItem26, ValueListItem27})
		Me.CbSmtpSecutity.Location = New System.Drawing.Point(157, 115)
		Me.CbSmtpSecutity.Name = "CbSmtpSecutity"
		Me.CbSmtpSecutity.Size = New System.Drawing.Size(215, 21)
		Me.CbSmtpSecutity.TabIndex = 13
		UltraToolTipInfo15.ToolTipText = "Sécurité de la connection"
		Me.UltraToolTipManager.SetUltraToolTip(Me.CbSmtpSecutity, UltraToolTipInfo15)
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Location = New System.Drawing.Point(8, 146)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(143, 16)
		Me.Label2.TabIndex = 12
		Me.Label2.Text = "Méthode d'authentification"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Location = New System.Drawing.Point(8, 120)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(143, 16)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = "Sécurité de la connection"
		'
		'ChpPort
		'
		Me.ChpPort.Location = New System.Drawing.Point(157, 51)
		Me.ChpPort.MaskInput = "nnnn"
		Me.ChpPort.MinValue = 0
		Me.ChpPort.Name = "ChpPort"
		Me.ChpPort.NullText = "25"
		Me.ChpPort.Size = New System.Drawing.Size(69, 21)
		Me.ChpPort.TabIndex = 10
		Me.ChpPort.Value = 25
		'
		'LblDefaultPort
		'
		Me.LblDefaultPort.BackColor = System.Drawing.Color.Transparent
		Me.LblDefaultPort.Location = New System.Drawing.Point(232, 55)
		Me.LblDefaultPort.Name = "LblDefaultPort"
		Me.LblDefaultPort.Size = New System.Drawing.Size(130, 16)
		Me.LblDefaultPort.TabIndex = 9
		Me.LblDefaultPort.Text = "Défaut :    25"
		'
		'LblPort
		'
		Me.LblPort.BackColor = System.Drawing.Color.Transparent
		Me.LblPort.Location = New System.Drawing.Point(8, 55)
		Me.LblPort.Name = "LblPort"
		Me.LblPort.Size = New System.Drawing.Size(124, 16)
		Me.LblPort.TabIndex = 7
		Me.LblPort.Text = "Port"
		'
		'CkAuthentification
		'
		Me.CkAuthentification.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.CkAuthentification.Location = New System.Drawing.Point(9, 93)
		Me.CkAuthentification.Name = "CkAuthentification"
		Me.CkAuthentification.Size = New System.Drawing.Size(364, 16)
		Me.CkAuthentification.TabIndex = 2
		Me.CkAuthentification.Text = "Le serveur demande une authentification"
		'
		'ChpPassWord
		'
		Me.ChpPassWord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChpPassWord.Enabled = False
		Me.ChpPassWord.Location = New System.Drawing.Point(157, 195)
		Me.ChpPassWord.Name = "ChpPassWord"
		Me.ChpPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.ChpPassWord.Size = New System.Drawing.Size(215, 21)
		Me.ChpPassWord.TabIndex = 6
		'
		'ChpUserName
		'
		Me.ChpUserName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChpUserName.Enabled = False
		Me.ChpUserName.Location = New System.Drawing.Point(157, 168)
		Me.ChpUserName.Name = "ChpUserName"
		Me.ChpUserName.Size = New System.Drawing.Size(215, 21)
		Me.ChpUserName.TabIndex = 4
		'
		'LblServeurName
		'
		Me.LblServeurName.BackColor = System.Drawing.Color.Transparent
		Me.LblServeurName.Location = New System.Drawing.Point(8, 28)
		Me.LblServeurName.Name = "LblServeurName"
		Me.LblServeurName.Size = New System.Drawing.Size(124, 16)
		Me.LblServeurName.TabIndex = 0
		Me.LblServeurName.Text = "Nom du Serveur"
		'
		'ChpServeurName
		'
		Me.ChpServeurName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChpServeurName.Location = New System.Drawing.Point(157, 24)
		Me.ChpServeurName.Name = "ChpServeurName"
		Me.ChpServeurName.Size = New System.Drawing.Size(216, 21)
		Me.ChpServeurName.TabIndex = 1
		UltraToolTipInfo8.ToolTipText = "Nom du Serveur : Exemple Bluewin : smtpauths.bluewin.ch "
		Me.UltraToolTipManager.SetUltraToolTip(Me.ChpServeurName, UltraToolTipInfo8)
		'
		'LblUserName
		'
		Me.LblUserName.BackColor = System.Drawing.Color.Transparent
		Me.LblUserName.Location = New System.Drawing.Point(7, 172)
		Me.LblUserName.Name = "LblUserName"
		Me.LblUserName.Size = New System.Drawing.Size(144, 16)
		Me.LblUserName.TabIndex = 3
		Me.LblUserName.Text = "Nom de l'utilisateur"
		'
		'LblPassWord
		'
		Me.LblPassWord.BackColor = System.Drawing.Color.Transparent
		Me.LblPassWord.Location = New System.Drawing.Point(7, 196)
		Me.LblPassWord.Name = "LblPassWord"
		Me.LblPassWord.Size = New System.Drawing.Size(144, 16)
		Me.LblPassWord.TabIndex = 5
		Me.LblPassWord.Text = "Mot de passe"
		'
		'UltraTabPageControl4
		'
		Me.UltraTabPageControl4.Controls.Add(Me.GrpEmail)
		Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
		Me.UltraTabPageControl4.Size = New System.Drawing.Size(386, 284)
		'
		'GrpEmail
		'
		Appearance15.BackColor = System.Drawing.Color.Transparent
		Me.GrpEmail.ContentAreaAppearance = Appearance15
		Me.GrpEmail.Controls.Add(Me.BtnCopieMessage)
		Me.GrpEmail.Controls.Add(Me.ChpFileAttachement)
		Me.GrpEmail.Controls.Add(Me.LblFileAttachement)
		Me.GrpEmail.Controls.Add(Me.LblEmailRemarques)
		Me.GrpEmail.Controls.Add(Me.BtnSendEmail)
		Me.GrpEmail.Controls.Add(Me.ChpEmailRequestCode)
		Me.GrpEmail.Controls.Add(Me.LblEmailRequestCode)
		Me.GrpEmail.Controls.Add(Me.ChpRemarque)
		Me.GrpEmail.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GrpEmail.Location = New System.Drawing.Point(0, 0)
		Me.GrpEmail.Name = "GrpEmail"
		Me.GrpEmail.Size = New System.Drawing.Size(386, 284)
		Me.GrpEmail.TabIndex = 0
		Me.GrpEmail.Text = "Demande de Codes par la messagerie Outlook"
		Me.GrpEmail.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
		'
		'BtnCopieMessage
		'
		Me.BtnCopieMessage.AcceptsFocus = False
		Me.BtnCopieMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance21.Image = resources.GetObject("Appearance21.Image")
		Me.BtnCopieMessage.Appearance = Appearance21
		Me.BtnCopieMessage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		Me.BtnCopieMessage.ImageTransparentColor = System.Drawing.Color.Fuchsia
		Me.BtnCopieMessage.Location = New System.Drawing.Point(260, 228)
		Me.BtnCopieMessage.Name = "BtnCopieMessage"
		Me.BtnCopieMessage.Size = New System.Drawing.Size(121, 22)
		Me.BtnCopieMessage.TabIndex = 24
		Me.BtnCopieMessage.Text = "&Copie message"
		UltraToolTipInfo6.ToolTipText = "Copie dans presse-papiers le message pour la demande de code..."
		Me.UltraToolTipManager.SetUltraToolTip(Me.BtnCopieMessage, UltraToolTipInfo6)
		Me.BtnCopieMessage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'ChpFileAttachement
		'
		Me.ChpFileAttachement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		EditorButton3.Key = "FindFile"
		Me.ChpFileAttachement.ButtonsRight.Add(EditorButton3)
		Me.ChpFileAttachement.Location = New System.Drawing.Point(99, 198)
		Me.ChpFileAttachement.Name = "ChpFileAttachement"
		Me.ChpFileAttachement.Size = New System.Drawing.Size(282, 21)
		Me.ChpFileAttachement.TabIndex = 22
		UltraToolTipInfo7.ToolTipText = "Fichier à attacher au mail"
		Me.UltraToolTipManager.SetUltraToolTip(Me.ChpFileAttachement, UltraToolTipInfo7)
		'
		'LblFileAttachement
		'
		Me.LblFileAttachement.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Appearance13.TextVAlignAsString = "Middle"
		Me.LblFileAttachement.Appearance = Appearance13
		Me.LblFileAttachement.Location = New System.Drawing.Point(13, 199)
		Me.LblFileAttachement.Name = "LblFileAttachement"
		Me.LblFileAttachement.Size = New System.Drawing.Size(80, 20)
		Me.LblFileAttachement.TabIndex = 21
		Me.LblFileAttachement.Text = "Attach Fichier"
		'
		'LblEmailRemarques
		'
		Me.LblEmailRemarques.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
		Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
		Appearance16.TextVAlignAsString = "Middle"
		Me.LblEmailRemarques.Appearance = Appearance16
		Me.LblEmailRemarques.Location = New System.Drawing.Point(12, 25)
		Me.LblEmailRemarques.Name = "LblEmailRemarques"
		Me.LblEmailRemarques.Size = New System.Drawing.Size(369, 19)
		Me.LblEmailRemarques.TabIndex = 14
		Me.LblEmailRemarques.Text = "Remarques pour le message"
		'
		'BtnSendEmail
		'
		Me.BtnSendEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance17.ForeColor = System.Drawing.Color.Red
		Appearance17.Image = resources.GetObject("Appearance24.Image")
		Me.BtnSendEmail.Appearance = Appearance17
		Me.BtnSendEmail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		Me.BtnSendEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnSendEmail.ImageTransparentColor = System.Drawing.Color.Fuchsia
		Me.BtnSendEmail.Location = New System.Drawing.Point(260, 254)
		Me.BtnSendEmail.Name = "BtnSendEmail"
		Me.BtnSendEmail.Size = New System.Drawing.Size(121, 21)
		Me.BtnSendEmail.TabIndex = 13
		Me.BtnSendEmail.Text = ">>>   &Email"
		UltraToolTipInfo2.ToolTipText = "Envoi une demande de Code par email..."
		UltraToolTipInfo2.ToolTipTextFormatted = resources.GetString("UltraToolTipInfo3.ToolTipTextFormatted")
		Me.UltraToolTipManager.SetUltraToolTip(Me.BtnSendEmail, UltraToolTipInfo2)
		Me.BtnSendEmail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		'
		'ChpEmailRequestCode
		'
		Me.ChpEmailRequestCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance18.Image = resources.GetObject("Appearance25.Image")
		EditorButton2.Appearance = Appearance18
		EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		EditorButton2.Key = "EmailTo"
		Me.ChpEmailRequestCode.ButtonsLeft.Add(EditorButton2)
		EditorButton1.Key = "Support"
		Me.ChpEmailRequestCode.ButtonsRight.Add(EditorButton1)
		Me.ChpEmailRequestCode.Location = New System.Drawing.Point(13, 254)
		Me.ChpEmailRequestCode.Name = "ChpEmailRequestCode"
		Me.ChpEmailRequestCode.Size = New System.Drawing.Size(241, 21)
		Me.ChpEmailRequestCode.TabIndex = 12
		'
		'LblEmailRequestCode
		'
		Me.LblEmailRequestCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LblEmailRequestCode.BackColor = System.Drawing.Color.Transparent
		Me.LblEmailRequestCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LblEmailRequestCode.Location = New System.Drawing.Point(13, 228)
		Me.LblEmailRequestCode.Name = "LblEmailRequestCode"
		Me.LblEmailRequestCode.Size = New System.Drawing.Size(241, 22)
		Me.LblEmailRequestCode.TabIndex = 11
		Me.LblEmailRequestCode.Text = "Adresse demande de Code :"
		Me.LblEmailRequestCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ChpRemarque
		'
		Me.ChpRemarque.AcceptsReturn = True
		Me.ChpRemarque.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChpRemarque.Location = New System.Drawing.Point(12, 50)
		Me.ChpRemarque.Multiline = True
		Me.ChpRemarque.Name = "ChpRemarque"
		Me.ChpRemarque.Scrollbars = System.Windows.Forms.ScrollBars.Both
		Me.ChpRemarque.Size = New System.Drawing.Size(369, 143)
		Me.ChpRemarque.TabIndex = 1
		'
		'Ds_Licence
		'
		Me.Ds_Licence.DataSetName = "DsLicence"
		Me.Ds_Licence.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'BtnCopy
		'
		Me.BtnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnCopy.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		Me.BtnCopy.Location = New System.Drawing.Point(104, 651)
		Me.BtnCopy.Name = "BtnCopy"
		Me.BtnCopy.Size = New System.Drawing.Size(92, 28)
		Me.BtnCopy.TabIndex = 3
		Me.BtnCopy.Text = "&Copy"
		Me.ToolTip1.SetToolTip(Me.BtnCopy, "Copie les informations de licence dans le presse-papier")
		'
		'Tab
		'
		Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
		Me.Tab.Controls.Add(Me.UltraTabPageControl1)
		Me.Tab.Controls.Add(Me.UltraTabPageControl2)
		Me.Tab.Controls.Add(Me.UltraTabPageControl3)
		Me.Tab.Controls.Add(Me.UltraTabPageControl4)
		Me.Tab.Location = New System.Drawing.Point(4, 4)
		Me.Tab.Name = "Tab"
		Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
		Me.Tab.Size = New System.Drawing.Size(390, 310)
		Me.Tab.TabIndex = 7
		UltraTab5.Key = "Profile"
		UltraTab5.TabPage = Me.UltraTabPageControl1
		UltraTab5.Text = "Profile"
		UltraTab6.Key = "Msg"
		UltraTab6.TabPage = Me.UltraTabPageControl2
		UltraTab6.Text = "Remarques / StatusMessage"
		UltraTab7.Key = "Parameters"
		UltraTab7.TabPage = Me.UltraTabPageControl3
		UltraTab7.Text = "Paramètres"
		UltraTab8.Key = "Email"
		UltraTab8.TabPage = Me.UltraTabPageControl4
		UltraTab8.Text = "Messagerie"
		Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab5, UltraTab6, UltraTab7, UltraTab8})
		Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
		'
		'UltraTabSharedControlsPage1
		'
		Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
		Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
		Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(386, 284)
		'
		'BtnOk
		'
		Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.BtnOk.Location = New System.Drawing.Point(300, 651)
		Me.BtnOk.Name = "BtnOk"
		Me.BtnOk.Size = New System.Drawing.Size(92, 28)
		Me.BtnOk.TabIndex = 2
		Me.BtnOk.Text = "O&k"
		Me.ToolTip1.SetToolTip(Me.BtnOk, "Sauvegarder les valeurs et Fermer")
		'
		'BtnAnnuler
		'
		Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.BtnAnnuler.Location = New System.Drawing.Point(5, 651)
		Me.BtnAnnuler.Name = "BtnAnnuler"
		Me.BtnAnnuler.Size = New System.Drawing.Size(92, 28)
		Me.BtnAnnuler.TabIndex = 0
		Me.BtnAnnuler.Text = "&Annuler"
		Me.ToolTip1.SetToolTip(Me.BtnAnnuler, "Annuler et Fermer")
		'
		'GrpAccessCode
		'
		Me.GrpAccessCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GrpAccessCode.BackColorInternal = System.Drawing.Color.Transparent
		Me.GrpAccessCode.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007RibbonGroupInner
		Appearance19.BackColor = System.Drawing.Color.Transparent
		Me.GrpAccessCode.ContentAreaAppearance = Appearance19
		Me.GrpAccessCode.Controls.Add(Me.BtnRequestEmail)
		Me.GrpAccessCode.Controls.Add(Me.BtnServeur)
		Me.GrpAccessCode.Controls.Add(Me.LblKey_5)
		Me.GrpAccessCode.Controls.Add(Me.ChpKey_5)
		Me.GrpAccessCode.Controls.Add(Me.LblKey_1)
		Me.GrpAccessCode.Controls.Add(Me.ChpKey_4)
		Me.GrpAccessCode.Controls.Add(Me.ChpKey_3)
		Me.GrpAccessCode.Controls.Add(Me.ChpKey_2)
		Me.GrpAccessCode.Controls.Add(Me.ChpKey_1)
		Me.GrpAccessCode.Controls.Add(Me.LblKey_51)
		Me.GrpAccessCode.Controls.Add(Me.LblKey_4)
		Me.GrpAccessCode.Controls.Add(Me.LblKey_3)
		Me.GrpAccessCode.Controls.Add(Me.LblKey_2)
		Me.GrpAccessCode.Controls.Add(Me.LblKey_Activation)
		Me.GrpAccessCode.Location = New System.Drawing.Point(4, 494)
		Me.GrpAccessCode.Name = "GrpAccessCode"
		Me.GrpAccessCode.Size = New System.Drawing.Size(390, 151)
		Me.GrpAccessCode.TabIndex = 5
		Me.GrpAccessCode.Text = "Codes d'activation"
		Me.GrpAccessCode.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
		'
		'BtnRequestEmail
		'
		Appearance27.Image = resources.GetObject("Appearance27.Image")
		Me.BtnRequestEmail.Appearance = Appearance27
		Me.BtnRequestEmail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		Me.BtnRequestEmail.ImageTransparentColor = System.Drawing.Color.Fuchsia
		Me.BtnRequestEmail.Location = New System.Drawing.Point(17, 93)
		Me.BtnRequestEmail.Name = "BtnRequestEmail"
		Me.BtnRequestEmail.Size = New System.Drawing.Size(105, 21)
		Me.BtnRequestEmail.TabIndex = 14
		Me.BtnRequestEmail.Text = "&Email"
		UltraToolTipInfo4.ToolTipText = "Demande de codes par email..."
		Me.UltraToolTipManager.SetUltraToolTip(Me.BtnRequestEmail, UltraToolTipInfo4)
		'
		'BtnServeur
		'
		Me.BtnServeur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance28.ForeColor = System.Drawing.Color.Red
		Me.BtnServeur.Appearance = Appearance28
		Me.BtnServeur.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		Me.BtnServeur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnServeur.Location = New System.Drawing.Point(17, 60)
		Me.BtnServeur.Name = "BtnServeur"
		Me.BtnServeur.Size = New System.Drawing.Size(105, 27)
		Me.BtnServeur.TabIndex = 12
		Me.BtnServeur.Text = "&Serveur"
		Me.ToolTip1.SetToolTip(Me.BtnServeur, "Demande de codes par le serveur de licence")
		'
		'LblKey_5
		'
		Me.LblKey_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LblKey_5.Location = New System.Drawing.Point(188, 120)
		Me.LblKey_5.Name = "LblKey_5"
		Me.LblKey_5.Size = New System.Drawing.Size(25, 16)
		Me.LblKey_5.TabIndex = 9
		Me.LblKey_5.Text = "(5)"
		'
		'ChpKey_5
		'
		Me.ChpKey_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance29.FontData.BoldAsString = "True"
		Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.ChpKey_5.Appearance = Appearance29
		EditorButton11.Key = "ClearKey_5"
		Me.ChpKey_5.ButtonsRight.Add(EditorButton11)
		Me.ChpKey_5.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
		Me.ChpKey_5.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
		Me.ChpKey_5.Enabled = False
		Me.ChpKey_5.InputMask = ">AAAA-AAAA-AAAA"
		Me.ChpKey_5.Location = New System.Drawing.Point(219, 120)
		Me.ChpKey_5.Name = "ChpKey_5"
		Me.ChpKey_5.NonAutoSizeHeight = 20
		Me.ChpKey_5.Size = New System.Drawing.Size(159, 20)
		Me.ChpKey_5.TabIndex = 10
		UltraToolTipInfo3.ToolTipText = "Code de la clé (5) RESERVED"
		Me.UltraToolTipManager.SetUltraToolTip(Me.ChpKey_5, UltraToolTipInfo3)
		'
		'LblKey_1
		'
		Me.LblKey_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LblKey_1.Location = New System.Drawing.Point(188, 27)
		Me.LblKey_1.Name = "LblKey_1"
		Me.LblKey_1.Size = New System.Drawing.Size(25, 16)
		Me.LblKey_1.TabIndex = 1
		Me.LblKey_1.Text = "(1)"
		'
		'ChpKey_4
		'
		Me.ChpKey_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance30.FontData.BoldAsString = "True"
		Me.ChpKey_4.Appearance = Appearance30
		EditorButton10x.Key = "ClearKey_4"
		Me.ChpKey_4.ButtonsRight.Add(EditorButton10x)
		Me.ChpKey_4.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
		Me.ChpKey_4.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
		Me.ChpKey_4.Enabled = False
		Me.ChpKey_4.InputMask = ">AAAA-AAAA-AAAA"
		Me.ChpKey_4.Location = New System.Drawing.Point(219, 95)
		Me.ChpKey_4.Name = "ChpKey_4"
		Me.ChpKey_4.NonAutoSizeHeight = 20
		Me.ChpKey_4.Size = New System.Drawing.Size(159, 20)
		Me.ChpKey_4.TabIndex = 8
		UltraToolTipInfo5.ToolTipText = "Code de la clé (4)"
		Me.UltraToolTipManager.SetUltraToolTip(Me.ChpKey_4, UltraToolTipInfo5)
		'
		'ChpKey_3
		'
		Me.ChpKey_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance31.FontData.BoldAsString = "True"
		Me.ChpKey_3.Appearance = Appearance31
		EditorButton9x.Key = "ClearKey_3"
		Me.ChpKey_3.ButtonsRight.Add(EditorButton9x)
		Me.ChpKey_3.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
		Me.ChpKey_3.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
		Me.ChpKey_3.Enabled = False
		Me.ChpKey_3.InputMask = ">AAAA-AAAA-AAAA"
		Me.ChpKey_3.Location = New System.Drawing.Point(219, 71)
		Me.ChpKey_3.Name = "ChpKey_3"
		Me.ChpKey_3.NonAutoSizeHeight = 20
		Me.ChpKey_3.Size = New System.Drawing.Size(159, 20)
		Me.ChpKey_3.TabIndex = 6
		UltraToolTipInfo6x.ToolTipText = "Code de la clé (3)"
		Me.UltraToolTipManager.SetUltraToolTip(Me.ChpKey_3, UltraToolTipInfo6x)
		'
		'ChpKey_2
		'
		Me.ChpKey_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance32.FontData.BoldAsString = "True"
		Me.ChpKey_2.Appearance = Appearance32
		EditorButton8x.Key = "ClearKey_2"
		Me.ChpKey_2.ButtonsRight.Add(EditorButton8x)
		Me.ChpKey_2.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
		Me.ChpKey_2.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
		Me.ChpKey_2.Enabled = False
		Me.ChpKey_2.InputMask = ">AAAA-AAAA-AAAA"
		Me.ChpKey_2.Location = New System.Drawing.Point(219, 47)
		Me.ChpKey_2.Name = "ChpKey_2"
		Me.ChpKey_2.NonAutoSizeHeight = 20
		Me.ChpKey_2.Size = New System.Drawing.Size(159, 20)
		Me.ChpKey_2.TabIndex = 4
		UltraToolTipInfo4x.ToolTipText = "Code de la clé (2)"
		Me.UltraToolTipManager.SetUltraToolTip(Me.ChpKey_2, UltraToolTipInfo4x)
		'
		'ChpKey_1
		'
		Me.ChpKey_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance33.FontData.BoldAsString = "True"
		Me.ChpKey_1.Appearance = Appearance33
		EditorButton7x.Key = "ClearKey_1"
		Me.ChpKey_1.ButtonsRight.Add(EditorButton7x)
		Me.ChpKey_1.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
		Me.ChpKey_1.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
		Me.ChpKey_1.Enabled = False
		Me.ChpKey_1.InputMask = ">AAAA-AAAA-AAAA"
		Me.ChpKey_1.Location = New System.Drawing.Point(219, 23)
		Me.ChpKey_1.Name = "ChpKey_1"
		Me.ChpKey_1.NonAutoSizeHeight = 20
		Me.ChpKey_1.Size = New System.Drawing.Size(159, 20)
		Me.ChpKey_1.TabIndex = 2
		UltraToolTipInfo3x.ToolTipText = "Code de la clé (1)"
		Me.UltraToolTipManager.SetUltraToolTip(Me.ChpKey_1, UltraToolTipInfo3x)
		'
		'LblKey_51
		'
		Me.LblKey_51.Location = New System.Drawing.Point(14, 120)
		Me.LblKey_51.Name = "LblKey_51"
		Me.LblKey_51.Size = New System.Drawing.Size(168, 16)
		Me.LblKey_51.TabIndex = 11
		Me.LblKey_51.Text = "RESERVED"
		'
		'LblKey_4
		'
		Me.LblKey_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LblKey_4.Location = New System.Drawing.Point(188, 99)
		Me.LblKey_4.Name = "LblKey_4"
		Me.LblKey_4.Size = New System.Drawing.Size(25, 16)
		Me.LblKey_4.TabIndex = 7
		Me.LblKey_4.Text = "(4)"
		'
		'LblKey_3
		'
		Me.LblKey_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LblKey_3.Location = New System.Drawing.Point(188, 76)
		Me.LblKey_3.Name = "LblKey_3"
		Me.LblKey_3.Size = New System.Drawing.Size(25, 16)
		Me.LblKey_3.TabIndex = 5
		Me.LblKey_3.Text = "(3)"
		'
		'LblKey_2
		'
		Me.LblKey_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LblKey_2.Location = New System.Drawing.Point(188, 51)
		Me.LblKey_2.Name = "LblKey_2"
		Me.LblKey_2.Size = New System.Drawing.Size(25, 16)
		Me.LblKey_2.TabIndex = 3
		Me.LblKey_2.Text = "(2)"
		'
		'LblKey_Activation
		'
		Me.LblKey_Activation.Location = New System.Drawing.Point(14, 27)
		Me.LblKey_Activation.Name = "LblKey_Activation"
		Me.LblKey_Activation.Size = New System.Drawing.Size(168, 16)
		Me.LblKey_Activation.TabIndex = 0
		Me.LblKey_Activation.Text = "Clés d'activation"
		'
		'BtnAppliquer
		'
		Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
		Me.BtnAppliquer.Location = New System.Drawing.Point(202, 651)
		Me.BtnAppliquer.Name = "BtnAppliquer"
		Me.BtnAppliquer.Size = New System.Drawing.Size(92, 28)
		Me.BtnAppliquer.TabIndex = 1
		Me.BtnAppliquer.Text = "&Appliquer"
		Me.ToolTip1.SetToolTip(Me.BtnAppliquer, "Sauvegarder les valeurs")
		'
		'GrpIdent
		'
		Me.GrpIdent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance34.BackColor = System.Drawing.Color.Transparent
		Me.GrpIdent.Appearance = Appearance34
		Me.GrpIdent.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007RibbonGroupInner
		Appearance20.BackColor = System.Drawing.Color.Transparent
		Me.GrpIdent.ContentAreaAppearance = Appearance20
		Me.GrpIdent.Controls.Add(Me.LblStatus)
		Me.GrpIdent.Controls.Add(Me.LblTypeLicence)
		Me.GrpIdent.Controls.Add(Me.CbTypeLicence)
		Me.GrpIdent.Controls.Add(Me.BtnActualise)
		Me.GrpIdent.Controls.Add(Me.ChpEcheance)
		Me.GrpIdent.Controls.Add(Me.LblEndDate)
		Me.GrpIdent.Controls.Add(Me.LblTypeCode)
		Me.GrpIdent.Controls.Add(Me.CbTypeCodeLicence)
		Me.GrpIdent.Controls.Add(Me.LblIdent)
		Me.GrpIdent.Controls.Add(Me.ChpIdent)
		Me.GrpIdent.Location = New System.Drawing.Point(4, 321)
		Me.GrpIdent.Name = "GrpIdent"
		Me.GrpIdent.Size = New System.Drawing.Size(390, 168)
		Me.GrpIdent.TabIndex = 4
		Me.GrpIdent.Text = "Identification de cet ordinateur / Type de Licence"
		Me.GrpIdent.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
		'
		'LblStatus
		'
		Me.LblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Appearance35.TextHAlignAsString = "Center"
		Appearance35.TextVAlignAsString = "Middle"
		Me.LblStatus.Appearance = Appearance35
		Me.LblStatus.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
		Me.LblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
		Me.LblStatus.Location = New System.Drawing.Point(8, 134)
		Me.LblStatus.Name = "LblStatus"
		Me.LblStatus.Size = New System.Drawing.Size(369, 25)
		Me.LblStatus.TabIndex = 9
		Me.LblStatus.Text = "Status"
		'
		'LblTypeLicence
		'
		Me.LblTypeLicence.BackColor = System.Drawing.Color.Transparent
		Me.LblTypeLicence.Location = New System.Drawing.Point(14, 56)
		Me.LblTypeLicence.Name = "LblTypeLicence"
		Me.LblTypeLicence.Size = New System.Drawing.Size(116, 16)
		Me.LblTypeLicence.TabIndex = 3
		Me.LblTypeLicence.Text = "Type de licence"
		Me.LblTypeLicence.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'CbTypeLicence
		'
		Me.CbTypeLicence.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.CbTypeLicence.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
		ValueListItem29.DataValue = 0
		ValueListItem29.DisplayText = "Aucune"
		ValueListItem30.CheckState = System.Windows.Forms.CheckState.Checked
		ValueListItem30.DataValue = 2
		ValueListItem30.DisplayText = "SELREVEL"
		ValueListItem31.DataValue = 4
		ValueListItem31.DisplayText = "DwgCleanTools"
		ValueListItem32.DataValue = 8
		ValueListItem32.DisplayText = "Pc-tech"
		Me.CbTypeLicence.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem29, ValueListItem30, ValueListItem31, ValueListItem32})
		Me.CbTypeLicence.Location = New System.Drawing.Point(219, 51)
		Me.CbTypeLicence.Name = "CbTypeLicence"
		Me.CbTypeLicence.Size = New System.Drawing.Size(159, 21)
		Me.CbTypeLicence.TabIndex = 4
		UltraToolTipInfo11.ToolTipText = "Type de Licence"
		Me.UltraToolTipManager.SetUltraToolTip(Me.CbTypeLicence, UltraToolTipInfo11)
		'
		'BtnActualise
		'
		Me.BtnActualise.AcceptsFocus = False
		Me.BtnActualise.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance36.Image = resources.GetObject("Appearance37.Image")
		Me.BtnActualise.Appearance = Appearance36
		Me.BtnActualise.Location = New System.Drawing.Point(187, 25)
		Me.BtnActualise.Name = "BtnActualise"
		Me.BtnActualise.ShowFocusRect = False
		Me.BtnActualise.Size = New System.Drawing.Size(26, 20)
		Me.BtnActualise.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.BtnActualise, "Actualise")
		'
		'ChpEcheance
		'
		Me.ChpEcheance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChpEcheance.Enabled = False
		Me.ChpEcheance.Location = New System.Drawing.Point(219, 107)
		Me.ChpEcheance.Name = "ChpEcheance"
		Me.ChpEcheance.Size = New System.Drawing.Size(159, 21)
		Me.ChpEcheance.TabIndex = 8
		UltraToolTipInfo12.ToolTipText = "Date d'expiration de location / mises à jours"
		Me.UltraToolTipManager.SetUltraToolTip(Me.ChpEcheance, UltraToolTipInfo12)
		Me.ChpEcheance.Value = Nothing
		'
		'LblEndDate
		'
		Me.LblEndDate.Location = New System.Drawing.Point(14, 108)
		Me.LblEndDate.Name = "LblEndDate"
		Me.LblEndDate.Size = New System.Drawing.Size(116, 16)
		Me.LblEndDate.TabIndex = 7
		Me.LblEndDate.Text = "Echéance"
		'
		'LblTypeCode
		'
		Me.LblTypeCode.BackColor = System.Drawing.Color.Transparent
		Me.LblTypeCode.Location = New System.Drawing.Point(14, 82)
		Me.LblTypeCode.Name = "LblTypeCode"
		Me.LblTypeCode.Size = New System.Drawing.Size(116, 16)
		Me.LblTypeCode.TabIndex = 5
		Me.LblTypeCode.Text = "Type Code Licence"
		Me.LblTypeCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'CbTypeCodeLicence
		'
		Me.CbTypeCodeLicence.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.CbTypeCodeLicence.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
		Me.CbTypeCodeLicence.Enabled = False
		ValueListItem33.CheckState = System.Windows.Forms.CheckState.Checked
		ValueListItem33.DataValue = 0
		ValueListItem33.DisplayText = "Aucune"
		ValueListItem34.DataValue = 1
		ValueListItem34.DisplayText = "Location"
		Me.CbTypeCodeLicence.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem33, ValueListItem34})
		Me.CbTypeCodeLicence.Location = New System.Drawing.Point(219, 80)
		Me.CbTypeCodeLicence.Name = "CbTypeCodeLicence"
		Me.CbTypeCodeLicence.Size = New System.Drawing.Size(158, 21)
		Me.CbTypeCodeLicence.TabIndex = 6
		UltraToolTipInfo10.ToolTipText = "Type de Code Licence"
		Me.UltraToolTipManager.SetUltraToolTip(Me.CbTypeCodeLicence, UltraToolTipInfo10)
		'
		'LblIdent
		'
		Me.LblIdent.Location = New System.Drawing.Point(14, 28)
		Me.LblIdent.Name = "LblIdent"
		Me.LblIdent.Size = New System.Drawing.Size(124, 16)
		Me.LblIdent.TabIndex = 0
		Me.LblIdent.Text = "Code d'identification"
		'
		'ChpIdent
		'
		Me.ChpIdent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Appearance37.FontData.BoldAsString = "True"
		Appearance37.ForeColor = System.Drawing.Color.Red
		Me.ChpIdent.Appearance = Appearance37
		Me.ChpIdent.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
		Me.ChpIdent.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
		Me.ChpIdent.InputMask = ">AAAA-AAAA-AAAA"
		Me.ChpIdent.Location = New System.Drawing.Point(219, 25)
		Me.ChpIdent.Name = "ChpIdent"
		Me.ChpIdent.NonAutoSizeHeight = 20
		Me.ChpIdent.ReadOnly = True
		Me.ChpIdent.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChpIdent.Size = New System.Drawing.Size(159, 20)
		Me.ChpIdent.TabIndex = 2
		Me.ChpIdent.Text = "  "
		UltraToolTipInfo9.ToolTipText = "Code d'identification"
		Me.UltraToolTipManager.SetUltraToolTip(Me.ChpIdent, UltraToolTipInfo9)
		Me.ChpIdent.UseAppStyling = False
		'
		'ErpFieldsError
		'
		Me.ErpFieldsError.ContainerControl = Me
		Me.ErpFieldsError.Icon = CType(resources.GetObject("ErpFieldsError.Icon"), System.Drawing.Icon)
		'
		'StatusBar
		'
		Appearance38.BackColor = System.Drawing.Color.Transparent
		Me.StatusBar.Appearance = Appearance38
		Me.StatusBar.Location = New System.Drawing.Point(0, 684)
		Me.StatusBar.Name = "StatusBar"
		Appearance39.BackColor = System.Drawing.Color.Transparent
		Me.StatusBar.PanelAppearance = Appearance39
		Appearance40.BackColor = System.Drawing.Color.WhiteSmoke
		UltraStatusPanel7.Appearance = Appearance40
		UltraStatusPanel7.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		UltraStatusPanel7.Key = "Status"
		UltraStatusPanel7.MinWidth = 100
		UltraStatusPanel7.Text = "Status..."
		UltraStatusPanel7.Width = 200
		UltraStatusPanel8.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
		UltraStatusPanel8.Key = "ProgressBar"
		Appearance41.BackColor = System.Drawing.Color.Transparent
		UltraStatusPanel8.ProgressBarInfo.Appearance = Appearance41
		Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		UltraStatusPanel8.ProgressBarInfo.FillAppearance = Appearance42
		UltraStatusPanel8.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
		UltraStatusPanel8.ProgressBarInfo.Value = 50
		UltraStatusPanel8.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
		UltraStatusPanel8.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
		Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel7, UltraStatusPanel8})
		Me.StatusBar.Size = New System.Drawing.Size(399, 23)
		Me.StatusBar.TabIndex = 6
		Me.StatusBar.Text = "StatusBar"
		Me.StatusBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
		'
		'UltraToolTipManager
		'
		Me.UltraToolTipManager.ContainingControl = Me
		'
		'CFLicence
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(399, 707)
		Me.Controls.Add(Me.StatusBar)
		Me.Controls.Add(Me.BtnAppliquer)
		Me.Controls.Add(Me.BtnCopy)
		Me.Controls.Add(Me.Tab)
		Me.Controls.Add(Me.BtnOk)
		Me.Controls.Add(Me.BtnAnnuler)
		Me.Controls.Add(Me.GrpAccessCode)
		Me.Controls.Add(Me.GrpIdent)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(415, 745)
		Me.Name = "CFLicence"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = " Licence SELREVEL"
		Me.UltraTabPageControl1.ResumeLayout(False)
		CType(Me.GrpInformation, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GrpInformation.ResumeLayout(False)
		Me.GrpInformation.PerformLayout()
		CType(Me.ChpSendFrom, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpNoMobile, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpNoTel, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpVille, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpCodePostal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpAdresse, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpPrenom, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpNom, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpEntreprise, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl2.ResumeLayout(False)
		Me.UltraTabPageControl2.PerformLayout()
		CType(Me.ChpMessage, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl3.ResumeLayout(False)
		CType(Me.GrpCodeLicence, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GrpCodeLicence.ResumeLayout(False)
		CType(Me.CkJustLookRegistre, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GrpSMTP, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GrpSMTP.ResumeLayout(False)
		Me.GrpSMTP.PerformLayout()
		CType(Me.CbSmtpAuthentification, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CbSmtpSecutity, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpPort, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CkAuthentification, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpPassWord, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpUserName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpServeurName, System.ComponentModel.ISupportInitialize).EndInit()
		Me.UltraTabPageControl4.ResumeLayout(False)
		CType(Me.GrpEmail, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GrpEmail.ResumeLayout(False)
		Me.GrpEmail.PerformLayout()
		CType(Me.ChpFileAttachement, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpEmailRequestCode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpRemarque, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ds_Licence, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Tab.ResumeLayout(False)
		CType(Me.GrpAccessCode, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GrpAccessCode.ResumeLayout(False)
		Me.GrpAccessCode.PerformLayout()
		CType(Me.GrpIdent, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GrpIdent.ResumeLayout(False)
		Me.GrpIdent.PerformLayout()
		CType(Me.CbTypeLicence, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ChpEcheance, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CbTypeCodeLicence, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ErpFieldsError, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
