<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFChSolProperties
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nombre de boubles extérieurs", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nom du Local", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Réglage", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Débit", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Longueur des boucles extérieurs", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Longueur des boucles intérieurs", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ecartement des boucles intérieurs", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ecartement des boucles extérieurs", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("No de boucle", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("No du collecteur", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("No de colonne", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo16 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo17 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo18 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo21 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo22 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Entrez une longueur de fin", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo23 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Entrez une longueur de départ", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo24 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo25 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo26 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo27 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo28 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Attribut", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ToolTipInfo29 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Diamètre du tube de la boucle", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ToolTipInfo30 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo31 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sauvegarde les informations et ferme", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ToolTipInfo32 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nombre de boubles intérieurs", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Me.Grp1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.LblNbBoucle = New System.Windows.Forms.Label
        Me.ChpNbExt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLocal = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChpReglage = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpDebit = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLongueurZE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLongueurZI = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpEcartZE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpEcartZI = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpNoBoucle = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpNoCollecteur = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Lbl_NOBOUCLE = New Infragistics.Win.Misc.UltraLabel
        Me.ChpNoColonne = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblNoBoucle = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Lbl_REGLAGE = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_DEBIT = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_LONG_ZE = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_LONG_ZI = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_ECART_ZE = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_ECART_ZI = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_NOCOLEC = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_LOCALNAME = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_NOCOLON = New Infragistics.Win.Misc.UltraLabel
        Me.LblLocal = New System.Windows.Forms.Label
        Me.LblNoColonne = New System.Windows.Forms.Label
        Me.LblNoColonneUnit = New System.Windows.Forms.Label
        Me.LblNoCollecteur = New System.Windows.Forms.Label
        Me.LblNoCollecteurUnit = New System.Windows.Forms.Label
        Me.LblEcartZI = New System.Windows.Forms.Label
        Me.LblEcartZIUnit = New System.Windows.Forms.Label
        Me.LblEcartZE = New System.Windows.Forms.Label
        Me.LblEcartZEUnit = New System.Windows.Forms.Label
        Me.LblLongueurZI = New System.Windows.Forms.Label
        Me.LblLongueurZIUnit = New System.Windows.Forms.Label
        Me.LblLongueurZE = New System.Windows.Forms.Label
        Me.LblLongueurZEUnit = New System.Windows.Forms.Label
        Me.LblDébit = New System.Windows.Forms.Label
        Me.LblDébitUnit = New System.Windows.Forms.Label
        Me.LblRéglage = New System.Windows.Forms.Label
        Me.LblRéglageUnit = New System.Windows.Forms.Label
        Me.Grp2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpLTOTALE = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLHORIZONTAL = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLFIN = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpLDEPART = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Lbl_DIEXT = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_LTOTALE = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_LHORIZONTAL = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_LFIN = New Infragistics.Win.Misc.UltraLabel
        Me.Lbl_LDEPART = New Infragistics.Win.Misc.UltraLabel
        Me.LstDiamètre = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblLongTotalUnit = New System.Windows.Forms.Label
        Me.LblLongueurTot = New System.Windows.Forms.Label
        Me.LblDiamètreUnit = New System.Windows.Forms.Label
        Me.LblDiamètre = New System.Windows.Forms.Label
        Me.LblLongHorizontalUnit = New System.Windows.Forms.Label
        Me.LblLHorizontal = New System.Windows.Forms.Label
        Me.LblLongFinUnit = New System.Windows.Forms.Label
        Me.LblLFIN = New System.Windows.Forms.Label
        Me.LblLongdépartUnit = New System.Windows.Forms.Label
        Me.LblLDEPART = New System.Windows.Forms.Label
        Me.LblRemarque = New Infragistics.Win.Misc.UltraLabel
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.ToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ChpNbInt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        CType(Me.Grp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp1.SuspendLayout()
        CType(Me.ChpNbExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpReglage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLongueurZE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLongueurZI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpEcartZE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpEcartZI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoBoucle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoCollecteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoColonne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp2.SuspendLayout()
        CType(Me.ChpLTOTALE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLHORIZONTAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLFIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLDEPART, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstDiamètre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNbInt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grp1
        '
        Me.Grp1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.Grp1.ContentAreaAppearance = Appearance1
        Me.Grp1.Controls.Add(Me.Label1)
        Me.Grp1.Controls.Add(Me.ChpNbInt)
        Me.Grp1.Controls.Add(Me.LblNbBoucle)
        Me.Grp1.Controls.Add(Me.ChpNbExt)
        Me.Grp1.Controls.Add(Me.ChpLocal)
        Me.Grp1.Controls.Add(Me.ChpReglage)
        Me.Grp1.Controls.Add(Me.ChpDebit)
        Me.Grp1.Controls.Add(Me.ChpLongueurZE)
        Me.Grp1.Controls.Add(Me.ChpLongueurZI)
        Me.Grp1.Controls.Add(Me.ChpEcartZE)
        Me.Grp1.Controls.Add(Me.ChpEcartZI)
        Me.Grp1.Controls.Add(Me.ChpNoBoucle)
        Me.Grp1.Controls.Add(Me.ChpNoCollecteur)
        Me.Grp1.Controls.Add(Me.Lbl_NOBOUCLE)
        Me.Grp1.Controls.Add(Me.ChpNoColonne)
        Me.Grp1.Controls.Add(Me.LblNoBoucle)
        Me.Grp1.Controls.Add(Me.Label2)
        Me.Grp1.Controls.Add(Me.Lbl_REGLAGE)
        Me.Grp1.Controls.Add(Me.Lbl_DEBIT)
        Me.Grp1.Controls.Add(Me.Lbl_LONG_ZE)
        Me.Grp1.Controls.Add(Me.Lbl_LONG_ZI)
        Me.Grp1.Controls.Add(Me.Lbl_ECART_ZE)
        Me.Grp1.Controls.Add(Me.Lbl_ECART_ZI)
        Me.Grp1.Controls.Add(Me.Lbl_NOCOLEC)
        Me.Grp1.Controls.Add(Me.Lbl_LOCALNAME)
        Me.Grp1.Controls.Add(Me.Lbl_NOCOLON)
        Me.Grp1.Controls.Add(Me.LblLocal)
        Me.Grp1.Controls.Add(Me.LblNoColonne)
        Me.Grp1.Controls.Add(Me.LblNoColonneUnit)
        Me.Grp1.Controls.Add(Me.LblNoCollecteur)
        Me.Grp1.Controls.Add(Me.LblNoCollecteurUnit)
        Me.Grp1.Controls.Add(Me.LblEcartZI)
        Me.Grp1.Controls.Add(Me.LblEcartZIUnit)
        Me.Grp1.Controls.Add(Me.LblEcartZE)
        Me.Grp1.Controls.Add(Me.LblEcartZEUnit)
        Me.Grp1.Controls.Add(Me.LblLongueurZI)
        Me.Grp1.Controls.Add(Me.LblLongueurZIUnit)
        Me.Grp1.Controls.Add(Me.LblLongueurZE)
        Me.Grp1.Controls.Add(Me.LblLongueurZEUnit)
        Me.Grp1.Controls.Add(Me.LblDébit)
        Me.Grp1.Controls.Add(Me.LblDébitUnit)
        Me.Grp1.Controls.Add(Me.LblRéglage)
        Me.Grp1.Controls.Add(Me.LblRéglageUnit)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.Green
        Me.Grp1.HeaderAppearance = Appearance2
        Me.Grp1.Location = New System.Drawing.Point(5, 5)
        Me.Grp1.Name = "Grp1"
        Me.Grp1.Size = New System.Drawing.Size(406, 272)
        Me.Grp1.TabIndex = 2
        Me.Grp1.Text = "Propriétés de la boucle"
        Me.Grp1.UseAppStyling = False
        Me.Grp1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'LblNbBoucle
        '
        Me.LblNbBoucle.BackColor = System.Drawing.Color.Transparent
        Me.LblNbBoucle.Location = New System.Drawing.Point(269, 151)
        Me.LblNbBoucle.Name = "LblNbBoucle"
        Me.LblNbBoucle.Size = New System.Drawing.Size(15, 15)
        Me.LblNbBoucle.TabIndex = 40
        Me.LblNbBoucle.Text = "X"
        '
        'ChpNbExt
        '
        Me.ChpNbExt.Location = New System.Drawing.Point(224, 148)
        Me.ChpNbExt.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNbExt.MaskInput = "nnn"
        Me.ChpNbExt.MaxValue = 999
        Me.ChpNbExt.MinValue = 0
        Me.ChpNbExt.Name = "ChpNbExt"
        Me.ChpNbExt.Size = New System.Drawing.Size(39, 21)
        Me.ChpNbExt.TabIndex = 39
        ToolTipInfo1.ToolTipText = "Nombre de boubles extérieurs"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpNbExt, ToolTipInfo1)
        '
        'ChpLocal
        '
        Me.ChpLocal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLocal.AutoSize = False
        Me.ChpLocal.Location = New System.Drawing.Point(224, 24)
        Me.ChpLocal.MaxLength = 25
        Me.ChpLocal.Name = "ChpLocal"
        Me.ChpLocal.Size = New System.Drawing.Size(173, 21)
        Me.ChpLocal.TabIndex = 5
        ToolTipInfo2.ToolTipText = "Nom du Local"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpLocal, ToolTipInfo2)
        '
        'ChpReglage
        '
        Me.ChpReglage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpReglage.FormatString = ""
        Me.ChpReglage.Location = New System.Drawing.Point(290, 245)
        Me.ChpReglage.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpReglage.MaskInput = "{LOC}nnnn.nn"
        Me.ChpReglage.MaxValue = 9999.0R
        Me.ChpReglage.MinValue = 0
        Me.ChpReglage.Name = "ChpReglage"
        Me.ChpReglage.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpReglage.Size = New System.Drawing.Size(57, 21)
        Me.ChpReglage.TabIndex = 37
        ToolTipInfo3.ToolTipText = "Réglage"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpReglage, ToolTipInfo3)
        '
        'ChpDebit
        '
        Me.ChpDebit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDebit.FormatString = ""
        Me.ChpDebit.Location = New System.Drawing.Point(290, 220)
        Me.ChpDebit.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpDebit.MaskInput = "{LOC}nnnn.nn"
        Me.ChpDebit.MaxValue = 9999.0R
        Me.ChpDebit.MinValue = 0
        Me.ChpDebit.Name = "ChpDebit"
        Me.ChpDebit.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpDebit.Size = New System.Drawing.Size(57, 21)
        Me.ChpDebit.TabIndex = 33
        ToolTipInfo4.ToolTipText = "Débit"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpDebit, ToolTipInfo4)
        '
        'ChpLongueurZE
        '
        Me.ChpLongueurZE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLongueurZE.FormatString = ""
        Me.ChpLongueurZE.Location = New System.Drawing.Point(290, 195)
        Me.ChpLongueurZE.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLongueurZE.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLongueurZE.MaxValue = 9999.0R
        Me.ChpLongueurZE.MinValue = 0
        Me.ChpLongueurZE.Name = "ChpLongueurZE"
        Me.ChpLongueurZE.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLongueurZE.ReadOnly = True
        Me.ChpLongueurZE.Size = New System.Drawing.Size(57, 21)
        Me.ChpLongueurZE.TabIndex = 29
        ToolTipInfo5.ToolTipText = "Longueur des boucles extérieurs"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpLongueurZE, ToolTipInfo5)
        '
        'ChpLongueurZI
        '
        Me.ChpLongueurZI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLongueurZI.FormatString = ""
        Me.ChpLongueurZI.Location = New System.Drawing.Point(290, 171)
        Me.ChpLongueurZI.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLongueurZI.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLongueurZI.MaxValue = 9999.0R
        Me.ChpLongueurZI.MinValue = 0
        Me.ChpLongueurZI.Name = "ChpLongueurZI"
        Me.ChpLongueurZI.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLongueurZI.ReadOnly = True
        Me.ChpLongueurZI.Size = New System.Drawing.Size(57, 21)
        Me.ChpLongueurZI.TabIndex = 25
        ToolTipInfo6.ToolTipText = "Longueur des boucles intérieurs"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpLongueurZI, ToolTipInfo6)
        '
        'ChpEcartZE
        '
        Me.ChpEcartZE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpEcartZE.FormatString = ""
        Me.ChpEcartZE.Location = New System.Drawing.Point(290, 147)
        Me.ChpEcartZE.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpEcartZE.MaskInput = "{LOC}nnnn.nn"
        Me.ChpEcartZE.MaxValue = 9999.0R
        Me.ChpEcartZE.MinValue = 0
        Me.ChpEcartZE.Name = "ChpEcartZE"
        Me.ChpEcartZE.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpEcartZE.Size = New System.Drawing.Size(57, 21)
        Me.ChpEcartZE.TabIndex = 21
        ToolTipInfo7.ToolTipText = "Ecartement des boucles intérieurs"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpEcartZE, ToolTipInfo7)
        '
        'ChpEcartZI
        '
        Me.ChpEcartZI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpEcartZI.FormatString = ""
        Me.ChpEcartZI.Location = New System.Drawing.Point(290, 123)
        Me.ChpEcartZI.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpEcartZI.MaskInput = "{LOC}nnnn.nn"
        Me.ChpEcartZI.MaxValue = 9999.0R
        Me.ChpEcartZI.MinValue = 0
        Me.ChpEcartZI.Name = "ChpEcartZI"
        Me.ChpEcartZI.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpEcartZI.Size = New System.Drawing.Size(57, 21)
        Me.ChpEcartZI.TabIndex = 17
        ToolTipInfo8.ToolTipText = "Ecartement des boucles extérieurs"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpEcartZI, ToolTipInfo8)
        '
        'ChpNoBoucle
        '
        Me.ChpNoBoucle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpNoBoucle.Location = New System.Drawing.Point(290, 99)
        Me.ChpNoBoucle.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNoBoucle.MaskInput = "nnn"
        Me.ChpNoBoucle.MaxValue = 999
        Me.ChpNoBoucle.MinValue = 0
        Me.ChpNoBoucle.Name = "ChpNoBoucle"
        Me.ChpNoBoucle.Size = New System.Drawing.Size(57, 21)
        Me.ChpNoBoucle.TabIndex = 13
        ToolTipInfo9.ToolTipText = "No de boucle"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpNoBoucle, ToolTipInfo9)
        '
        'ChpNoCollecteur
        '
        Me.ChpNoCollecteur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpNoCollecteur.Location = New System.Drawing.Point(290, 74)
        Me.ChpNoCollecteur.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNoCollecteur.MaskInput = "nnn"
        Me.ChpNoCollecteur.MaxValue = 999
        Me.ChpNoCollecteur.MinValue = 0
        Me.ChpNoCollecteur.Name = "ChpNoCollecteur"
        Me.ChpNoCollecteur.Size = New System.Drawing.Size(57, 21)
        Me.ChpNoCollecteur.TabIndex = 9
        ToolTipInfo10.ToolTipText = "No du collecteur"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpNoCollecteur, ToolTipInfo10)
        '
        'Lbl_NOBOUCLE
        '
        Appearance3.TextVAlignAsString = "Middle"
        Me.Lbl_NOBOUCLE.Appearance = Appearance3
        Me.Lbl_NOBOUCLE.Location = New System.Drawing.Point(128, 103)
        Me.Lbl_NOBOUCLE.Name = "Lbl_NOBOUCLE"
        Me.Lbl_NOBOUCLE.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_NOBOUCLE.TabIndex = 12
        Me.Lbl_NOBOUCLE.Text = "NOBOUCLE"
        ToolTipInfo11.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_NOBOUCLE, ToolTipInfo11)
        '
        'ChpNoColonne
        '
        Me.ChpNoColonne.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpNoColonne.Location = New System.Drawing.Point(290, 48)
        Me.ChpNoColonne.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNoColonne.MaskInput = "nnn"
        Me.ChpNoColonne.MaxValue = 999
        Me.ChpNoColonne.MinValue = 0
        Me.ChpNoColonne.Name = "ChpNoColonne"
        Me.ChpNoColonne.Size = New System.Drawing.Size(57, 21)
        Me.ChpNoColonne.TabIndex = 5
        ToolTipInfo12.ToolTipText = "No de colonne"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpNoColonne, ToolTipInfo12)
        '
        'LblNoBoucle
        '
        Me.LblNoBoucle.BackColor = System.Drawing.Color.Transparent
        Me.LblNoBoucle.Location = New System.Drawing.Point(16, 101)
        Me.LblNoBoucle.Name = "LblNoBoucle"
        Me.LblNoBoucle.Size = New System.Drawing.Size(106, 15)
        Me.LblNoBoucle.TabIndex = 11
        Me.LblNoBoucle.Text = "No de Boucle"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(353, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "[-]"
        '
        'Lbl_REGLAGE
        '
        Appearance4.TextVAlignAsString = "Middle"
        Me.Lbl_REGLAGE.Appearance = Appearance4
        Me.Lbl_REGLAGE.Location = New System.Drawing.Point(128, 248)
        Me.Lbl_REGLAGE.Name = "Lbl_REGLAGE"
        Me.Lbl_REGLAGE.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_REGLAGE.TabIndex = 36
        Me.Lbl_REGLAGE.Text = "REGLAGE"
        ToolTipInfo13.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_REGLAGE, ToolTipInfo13)
        '
        'Lbl_DEBIT
        '
        Appearance5.TextVAlignAsString = "Middle"
        Me.Lbl_DEBIT.Appearance = Appearance5
        Me.Lbl_DEBIT.Location = New System.Drawing.Point(128, 224)
        Me.Lbl_DEBIT.Name = "Lbl_DEBIT"
        Me.Lbl_DEBIT.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_DEBIT.TabIndex = 32
        Me.Lbl_DEBIT.Text = "DEBIT"
        ToolTipInfo14.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_DEBIT, ToolTipInfo14)
        '
        'Lbl_LONG_ZE
        '
        Appearance6.TextVAlignAsString = "Middle"
        Me.Lbl_LONG_ZE.Appearance = Appearance6
        Me.Lbl_LONG_ZE.Location = New System.Drawing.Point(128, 199)
        Me.Lbl_LONG_ZE.Name = "Lbl_LONG_ZE"
        Me.Lbl_LONG_ZE.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_LONG_ZE.TabIndex = 28
        Me.Lbl_LONG_ZE.Text = "LONG_ZE"
        ToolTipInfo15.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_LONG_ZE, ToolTipInfo15)
        '
        'Lbl_LONG_ZI
        '
        Appearance7.TextVAlignAsString = "Middle"
        Me.Lbl_LONG_ZI.Appearance = Appearance7
        Me.Lbl_LONG_ZI.Location = New System.Drawing.Point(128, 175)
        Me.Lbl_LONG_ZI.Name = "Lbl_LONG_ZI"
        Me.Lbl_LONG_ZI.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_LONG_ZI.TabIndex = 24
        Me.Lbl_LONG_ZI.Text = "LONG_ZI"
        ToolTipInfo16.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_LONG_ZI, ToolTipInfo16)
        '
        'Lbl_ECART_ZE
        '
        Appearance8.TextVAlignAsString = "Middle"
        Me.Lbl_ECART_ZE.Appearance = Appearance8
        Me.Lbl_ECART_ZE.Location = New System.Drawing.Point(128, 151)
        Me.Lbl_ECART_ZE.Name = "Lbl_ECART_ZE"
        Me.Lbl_ECART_ZE.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_ECART_ZE.TabIndex = 20
        Me.Lbl_ECART_ZE.Text = "ECART_ZE"
        ToolTipInfo17.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_ECART_ZE, ToolTipInfo17)
        '
        'Lbl_ECART_ZI
        '
        Appearance9.TextVAlignAsString = "Middle"
        Me.Lbl_ECART_ZI.Appearance = Appearance9
        Me.Lbl_ECART_ZI.Location = New System.Drawing.Point(128, 127)
        Me.Lbl_ECART_ZI.Name = "Lbl_ECART_ZI"
        Me.Lbl_ECART_ZI.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_ECART_ZI.TabIndex = 16
        Me.Lbl_ECART_ZI.Text = "ECART_ZI"
        ToolTipInfo18.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_ECART_ZI, ToolTipInfo18)
        '
        'Lbl_NOCOLEC
        '
        Appearance10.TextVAlignAsString = "Middle"
        Me.Lbl_NOCOLEC.Appearance = Appearance10
        Me.Lbl_NOCOLEC.Location = New System.Drawing.Point(128, 78)
        Me.Lbl_NOCOLEC.Name = "Lbl_NOCOLEC"
        Me.Lbl_NOCOLEC.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_NOCOLEC.TabIndex = 8
        Me.Lbl_NOCOLEC.Text = "NOCOLEC"
        ToolTipInfo19.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_NOCOLEC, ToolTipInfo19)
        '
        'Lbl_LOCALNAME
        '
        Appearance11.TextVAlignAsString = "Middle"
        Me.Lbl_LOCALNAME.Appearance = Appearance11
        Me.Lbl_LOCALNAME.Location = New System.Drawing.Point(128, 30)
        Me.Lbl_LOCALNAME.Name = "Lbl_LOCALNAME"
        Me.Lbl_LOCALNAME.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_LOCALNAME.TabIndex = 1
        Me.Lbl_LOCALNAME.Text = "LOCALNAME"
        ToolTipInfo20.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_LOCALNAME, ToolTipInfo20)
        '
        'Lbl_NOCOLON
        '
        Appearance12.TextVAlignAsString = "Middle"
        Me.Lbl_NOCOLON.Appearance = Appearance12
        Me.Lbl_NOCOLON.Location = New System.Drawing.Point(128, 54)
        Me.Lbl_NOCOLON.Name = "Lbl_NOCOLON"
        Me.Lbl_NOCOLON.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_NOCOLON.TabIndex = 4
        Me.Lbl_NOCOLON.Text = "NOCOLON"
        ToolTipInfo21.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_NOCOLON, ToolTipInfo21)
        '
        'LblLocal
        '
        Me.LblLocal.BackColor = System.Drawing.Color.Transparent
        Me.LblLocal.Location = New System.Drawing.Point(16, 31)
        Me.LblLocal.Name = "LblLocal"
        Me.LblLocal.Size = New System.Drawing.Size(106, 15)
        Me.LblLocal.TabIndex = 0
        Me.LblLocal.Text = "Local"
        '
        'LblNoColonne
        '
        Me.LblNoColonne.BackColor = System.Drawing.Color.Transparent
        Me.LblNoColonne.Location = New System.Drawing.Point(16, 52)
        Me.LblNoColonne.Name = "LblNoColonne"
        Me.LblNoColonne.Size = New System.Drawing.Size(106, 15)
        Me.LblNoColonne.TabIndex = 3
        Me.LblNoColonne.Text = "No de Colonne"
        '
        'LblNoColonneUnit
        '
        Me.LblNoColonneUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblNoColonneUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblNoColonneUnit.Location = New System.Drawing.Point(353, 55)
        Me.LblNoColonneUnit.Name = "LblNoColonneUnit"
        Me.LblNoColonneUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblNoColonneUnit.TabIndex = 6
        Me.LblNoColonneUnit.Text = "[-]"
        '
        'LblNoCollecteur
        '
        Me.LblNoCollecteur.BackColor = System.Drawing.Color.Transparent
        Me.LblNoCollecteur.Location = New System.Drawing.Point(16, 76)
        Me.LblNoCollecteur.Name = "LblNoCollecteur"
        Me.LblNoCollecteur.Size = New System.Drawing.Size(106, 15)
        Me.LblNoCollecteur.TabIndex = 7
        Me.LblNoCollecteur.Text = "No de Collecteur"
        '
        'LblNoCollecteurUnit
        '
        Me.LblNoCollecteurUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblNoCollecteurUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblNoCollecteurUnit.Location = New System.Drawing.Point(353, 79)
        Me.LblNoCollecteurUnit.Name = "LblNoCollecteurUnit"
        Me.LblNoCollecteurUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblNoCollecteurUnit.TabIndex = 10
        Me.LblNoCollecteurUnit.Text = "[-]"
        '
        'LblEcartZI
        '
        Me.LblEcartZI.BackColor = System.Drawing.Color.Transparent
        Me.LblEcartZI.Location = New System.Drawing.Point(16, 125)
        Me.LblEcartZI.Name = "LblEcartZI"
        Me.LblEcartZI.Size = New System.Drawing.Size(106, 15)
        Me.LblEcartZI.TabIndex = 15
        Me.LblEcartZI.Text = "Ecartement ZI"
        '
        'LblEcartZIUnit
        '
        Me.LblEcartZIUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblEcartZIUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblEcartZIUnit.Location = New System.Drawing.Point(353, 128)
        Me.LblEcartZIUnit.Name = "LblEcartZIUnit"
        Me.LblEcartZIUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblEcartZIUnit.TabIndex = 18
        Me.LblEcartZIUnit.Text = "[cm]"
        '
        'LblEcartZE
        '
        Me.LblEcartZE.BackColor = System.Drawing.Color.Transparent
        Me.LblEcartZE.Location = New System.Drawing.Point(16, 149)
        Me.LblEcartZE.Name = "LblEcartZE"
        Me.LblEcartZE.Size = New System.Drawing.Size(106, 15)
        Me.LblEcartZE.TabIndex = 19
        Me.LblEcartZE.Text = "Ecartement ZE"
        '
        'LblEcartZEUnit
        '
        Me.LblEcartZEUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblEcartZEUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblEcartZEUnit.Location = New System.Drawing.Point(353, 152)
        Me.LblEcartZEUnit.Name = "LblEcartZEUnit"
        Me.LblEcartZEUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblEcartZEUnit.TabIndex = 22
        Me.LblEcartZEUnit.Text = "[cm]"
        '
        'LblLongueurZI
        '
        Me.LblLongueurZI.BackColor = System.Drawing.Color.Transparent
        Me.LblLongueurZI.Location = New System.Drawing.Point(16, 173)
        Me.LblLongueurZI.Name = "LblLongueurZI"
        Me.LblLongueurZI.Size = New System.Drawing.Size(106, 15)
        Me.LblLongueurZI.TabIndex = 23
        Me.LblLongueurZI.Text = "Longueur ZI"
        '
        'LblLongueurZIUnit
        '
        Me.LblLongueurZIUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblLongueurZIUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongueurZIUnit.Location = New System.Drawing.Point(353, 176)
        Me.LblLongueurZIUnit.Name = "LblLongueurZIUnit"
        Me.LblLongueurZIUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongueurZIUnit.TabIndex = 26
        Me.LblLongueurZIUnit.Text = "[m]"
        '
        'LblLongueurZE
        '
        Me.LblLongueurZE.BackColor = System.Drawing.Color.Transparent
        Me.LblLongueurZE.Location = New System.Drawing.Point(16, 197)
        Me.LblLongueurZE.Name = "LblLongueurZE"
        Me.LblLongueurZE.Size = New System.Drawing.Size(106, 15)
        Me.LblLongueurZE.TabIndex = 27
        Me.LblLongueurZE.Text = "Longueur ZE"
        '
        'LblLongueurZEUnit
        '
        Me.LblLongueurZEUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblLongueurZEUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongueurZEUnit.Location = New System.Drawing.Point(353, 200)
        Me.LblLongueurZEUnit.Name = "LblLongueurZEUnit"
        Me.LblLongueurZEUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongueurZEUnit.TabIndex = 30
        Me.LblLongueurZEUnit.Text = "[m]"
        '
        'LblDébit
        '
        Me.LblDébit.BackColor = System.Drawing.Color.Transparent
        Me.LblDébit.Location = New System.Drawing.Point(16, 222)
        Me.LblDébit.Name = "LblDébit"
        Me.LblDébit.Size = New System.Drawing.Size(106, 15)
        Me.LblDébit.TabIndex = 31
        Me.LblDébit.Text = "Débit"
        '
        'LblDébitUnit
        '
        Me.LblDébitUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDébitUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblDébitUnit.Location = New System.Drawing.Point(353, 225)
        Me.LblDébitUnit.Name = "LblDébitUnit"
        Me.LblDébitUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblDébitUnit.TabIndex = 34
        Me.LblDébitUnit.Text = "[Kg/h]"
        '
        'LblRéglage
        '
        Me.LblRéglage.BackColor = System.Drawing.Color.Transparent
        Me.LblRéglage.Location = New System.Drawing.Point(16, 246)
        Me.LblRéglage.Name = "LblRéglage"
        Me.LblRéglage.Size = New System.Drawing.Size(106, 15)
        Me.LblRéglage.TabIndex = 35
        Me.LblRéglage.Text = "Réglage"
        '
        'LblRéglageUnit
        '
        Me.LblRéglageUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblRéglageUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblRéglageUnit.Location = New System.Drawing.Point(353, 249)
        Me.LblRéglageUnit.Name = "LblRéglageUnit"
        Me.LblRéglageUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblRéglageUnit.TabIndex = 38
        Me.LblRéglageUnit.Text = "[l/min]"
        '
        'Grp2
        '
        Me.Grp2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grp2.BackColorInternal = System.Drawing.Color.Transparent
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.Grp2.ContentAreaAppearance = Appearance13
        Me.Grp2.Controls.Add(Me.ChpLTOTALE)
        Me.Grp2.Controls.Add(Me.ChpLHORIZONTAL)
        Me.Grp2.Controls.Add(Me.ChpLFIN)
        Me.Grp2.Controls.Add(Me.ChpLDEPART)
        Me.Grp2.Controls.Add(Me.Lbl_DIEXT)
        Me.Grp2.Controls.Add(Me.Lbl_LTOTALE)
        Me.Grp2.Controls.Add(Me.Lbl_LHORIZONTAL)
        Me.Grp2.Controls.Add(Me.Lbl_LFIN)
        Me.Grp2.Controls.Add(Me.Lbl_LDEPART)
        Me.Grp2.Controls.Add(Me.LstDiamètre)
        Me.Grp2.Controls.Add(Me.UltraLabel1)
        Me.Grp2.Controls.Add(Me.LblLongTotalUnit)
        Me.Grp2.Controls.Add(Me.LblLongueurTot)
        Me.Grp2.Controls.Add(Me.LblDiamètreUnit)
        Me.Grp2.Controls.Add(Me.LblDiamètre)
        Me.Grp2.Controls.Add(Me.LblLongHorizontalUnit)
        Me.Grp2.Controls.Add(Me.LblLHorizontal)
        Me.Grp2.Controls.Add(Me.LblLongFinUnit)
        Me.Grp2.Controls.Add(Me.LblLFIN)
        Me.Grp2.Controls.Add(Me.LblLongdépartUnit)
        Me.Grp2.Controls.Add(Me.LblLDEPART)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Grp2.HeaderAppearance = Appearance14
        Me.Grp2.Location = New System.Drawing.Point(5, 283)
        Me.Grp2.Name = "Grp2"
        Me.Grp2.Size = New System.Drawing.Size(406, 179)
        Me.Grp2.TabIndex = 3
        Me.Grp2.Text = "Propriétés de longueur"
        Me.Grp2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ChpLTOTALE
        '
        Me.ChpLTOTALE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLTOTALE.FormatString = ""
        Me.ChpLTOTALE.Location = New System.Drawing.Point(290, 93)
        Me.ChpLTOTALE.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLTOTALE.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLTOTALE.MaxValue = 9999.0R
        Me.ChpLTOTALE.MinValue = 0
        Me.ChpLTOTALE.Name = "ChpLTOTALE"
        Me.ChpLTOTALE.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLTOTALE.ReadOnly = True
        Me.ChpLTOTALE.Size = New System.Drawing.Size(60, 21)
        Me.ChpLTOTALE.TabIndex = 14
        '
        'ChpLHORIZONTAL
        '
        Me.ChpLHORIZONTAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLHORIZONTAL.FormatString = ""
        Me.ChpLHORIZONTAL.Location = New System.Drawing.Point(290, 69)
        Me.ChpLHORIZONTAL.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLHORIZONTAL.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLHORIZONTAL.MaxValue = 9999.0R
        Me.ChpLHORIZONTAL.MinValue = 0
        Me.ChpLHORIZONTAL.Name = "ChpLHORIZONTAL"
        Me.ChpLHORIZONTAL.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLHORIZONTAL.ReadOnly = True
        Me.ChpLHORIZONTAL.Size = New System.Drawing.Size(60, 21)
        Me.ChpLHORIZONTAL.TabIndex = 10
        '
        'ChpLFIN
        '
        Me.ChpLFIN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLFIN.FormatString = ""
        Me.ChpLFIN.Location = New System.Drawing.Point(290, 45)
        Me.ChpLFIN.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLFIN.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLFIN.MaxValue = 9999.0R
        Me.ChpLFIN.MinValue = 0
        Me.ChpLFIN.Name = "ChpLFIN"
        Me.ChpLFIN.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLFIN.Size = New System.Drawing.Size(60, 21)
        Me.ChpLFIN.TabIndex = 6
        ToolTipInfo22.ToolTipText = "Entrez une longueur de fin"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpLFIN, ToolTipInfo22)
        '
        'ChpLDEPART
        '
        Me.ChpLDEPART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLDEPART.FormatString = ""
        Me.ChpLDEPART.Location = New System.Drawing.Point(290, 21)
        Me.ChpLDEPART.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpLDEPART.MaskInput = "{LOC}nnnn.nn"
        Me.ChpLDEPART.MaxValue = 9999.0R
        Me.ChpLDEPART.MinValue = 0
        Me.ChpLDEPART.Name = "ChpLDEPART"
        Me.ChpLDEPART.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLDEPART.Size = New System.Drawing.Size(60, 21)
        Me.ChpLDEPART.TabIndex = 2
        ToolTipInfo23.ToolTipText = "Entrez une longueur de départ"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpLDEPART, ToolTipInfo23)
        '
        'Lbl_DIEXT
        '
        Appearance15.TextVAlignAsString = "Middle"
        Me.Lbl_DIEXT.Appearance = Appearance15
        Me.Lbl_DIEXT.Location = New System.Drawing.Point(128, 122)
        Me.Lbl_DIEXT.Name = "Lbl_DIEXT"
        Me.Lbl_DIEXT.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_DIEXT.TabIndex = 17
        Me.Lbl_DIEXT.Text = "DIEXT"
        ToolTipInfo24.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_DIEXT, ToolTipInfo24)
        '
        'Lbl_LTOTALE
        '
        Appearance16.TextVAlignAsString = "Middle"
        Me.Lbl_LTOTALE.Appearance = Appearance16
        Me.Lbl_LTOTALE.Location = New System.Drawing.Point(128, 97)
        Me.Lbl_LTOTALE.Name = "Lbl_LTOTALE"
        Me.Lbl_LTOTALE.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_LTOTALE.TabIndex = 13
        Me.Lbl_LTOTALE.Text = "LTOTALE"
        ToolTipInfo25.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_LTOTALE, ToolTipInfo25)
        '
        'Lbl_LHORIZONTAL
        '
        Appearance17.TextVAlignAsString = "Middle"
        Me.Lbl_LHORIZONTAL.Appearance = Appearance17
        Me.Lbl_LHORIZONTAL.Location = New System.Drawing.Point(128, 73)
        Me.Lbl_LHORIZONTAL.Name = "Lbl_LHORIZONTAL"
        Me.Lbl_LHORIZONTAL.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_LHORIZONTAL.TabIndex = 9
        Me.Lbl_LHORIZONTAL.Text = "LHORIZONTAL"
        ToolTipInfo26.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_LHORIZONTAL, ToolTipInfo26)
        '
        'Lbl_LFIN
        '
        Appearance18.TextVAlignAsString = "Middle"
        Me.Lbl_LFIN.Appearance = Appearance18
        Me.Lbl_LFIN.Location = New System.Drawing.Point(128, 49)
        Me.Lbl_LFIN.Name = "Lbl_LFIN"
        Me.Lbl_LFIN.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_LFIN.TabIndex = 5
        Me.Lbl_LFIN.Text = "LFIN"
        ToolTipInfo27.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_LFIN, ToolTipInfo27)
        '
        'Lbl_LDEPART
        '
        Appearance19.TextVAlignAsString = "Middle"
        Me.Lbl_LDEPART.Appearance = Appearance19
        Me.Lbl_LDEPART.Location = New System.Drawing.Point(128, 25)
        Me.Lbl_LDEPART.Name = "Lbl_LDEPART"
        Me.Lbl_LDEPART.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_LDEPART.TabIndex = 1
        Me.Lbl_LDEPART.Text = "LDEPART"
        ToolTipInfo28.ToolTipText = "Attribut"
        Me.ToolTipManager.SetUltraToolTip(Me.Lbl_LDEPART, ToolTipInfo28)
        '
        'LstDiamètre
        '
        Me.LstDiamètre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstDiamètre.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem1.DataValue = 11
        ValueListItem1.DisplayText = "11mm"
        ValueListItem2.DataValue = 16
        ValueListItem2.DisplayText = "16mm"
        ValueListItem3.DataValue = 18
        ValueListItem3.DisplayText = "18mm"
        ValueListItem4.DataValue = 20
        ValueListItem4.DisplayText = "20mm"
        ValueListItem5.DataValue = 25
        ValueListItem5.DisplayText = "25mm"
        Me.LstDiamètre.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5})
        Me.LstDiamètre.LimitToList = True
        Me.LstDiamètre.Location = New System.Drawing.Point(224, 118)
        Me.LstDiamètre.Name = "LstDiamètre"
        Me.LstDiamètre.Nullable = False
        Me.LstDiamètre.NullText = "16mm"
        Me.LstDiamètre.Size = New System.Drawing.Size(126, 21)
        Me.LstDiamètre.TabIndex = 18
        ToolTipInfo29.ToolTipText = "Diamètre du tube de la boucle"
        Me.ToolTipManager.SetUltraToolTip(Me.LstDiamètre, ToolTipInfo29)
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Me.UltraLabel1.Appearance = Appearance20
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 148)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(391, 24)
        Me.UltraLabel1.TabIndex = 20
        '
        'LblLongTotalUnit
        '
        Me.LblLongTotalUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblLongTotalUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongTotalUnit.Location = New System.Drawing.Point(353, 97)
        Me.LblLongTotalUnit.Name = "LblLongTotalUnit"
        Me.LblLongTotalUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongTotalUnit.TabIndex = 15
        Me.LblLongTotalUnit.Text = "[m]"
        '
        'LblLongueurTot
        '
        Me.LblLongueurTot.BackColor = System.Drawing.Color.Transparent
        Me.LblLongueurTot.Location = New System.Drawing.Point(16, 97)
        Me.LblLongueurTot.Name = "LblLongueurTot"
        Me.LblLongueurTot.Size = New System.Drawing.Size(106, 15)
        Me.LblLongueurTot.TabIndex = 12
        Me.LblLongueurTot.Text = "Longueur Totale"
        '
        'LblDiamètreUnit
        '
        Me.LblDiamètreUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDiamètreUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblDiamètreUnit.Location = New System.Drawing.Point(353, 122)
        Me.LblDiamètreUnit.Name = "LblDiamètreUnit"
        Me.LblDiamètreUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblDiamètreUnit.TabIndex = 19
        Me.LblDiamètreUnit.Text = "[mm]"
        '
        'LblDiamètre
        '
        Me.LblDiamètre.BackColor = System.Drawing.Color.Transparent
        Me.LblDiamètre.Location = New System.Drawing.Point(16, 122)
        Me.LblDiamètre.Name = "LblDiamètre"
        Me.LblDiamètre.Size = New System.Drawing.Size(106, 15)
        Me.LblDiamètre.TabIndex = 16
        Me.LblDiamètre.Text = "Diamètre extérieur"
        '
        'LblLongHorizontalUnit
        '
        Me.LblLongHorizontalUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblLongHorizontalUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongHorizontalUnit.Location = New System.Drawing.Point(353, 73)
        Me.LblLongHorizontalUnit.Name = "LblLongHorizontalUnit"
        Me.LblLongHorizontalUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongHorizontalUnit.TabIndex = 11
        Me.LblLongHorizontalUnit.Text = "[m]"
        '
        'LblLHorizontal
        '
        Me.LblLHorizontal.BackColor = System.Drawing.Color.Transparent
        Me.LblLHorizontal.Location = New System.Drawing.Point(16, 73)
        Me.LblLHorizontal.Name = "LblLHorizontal"
        Me.LblLHorizontal.Size = New System.Drawing.Size(106, 15)
        Me.LblLHorizontal.TabIndex = 8
        Me.LblLHorizontal.Text = "Longueur Horizontal"
        '
        'LblLongFinUnit
        '
        Me.LblLongFinUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblLongFinUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongFinUnit.Location = New System.Drawing.Point(353, 49)
        Me.LblLongFinUnit.Name = "LblLongFinUnit"
        Me.LblLongFinUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongFinUnit.TabIndex = 7
        Me.LblLongFinUnit.Text = "[m]"
        '
        'LblLFIN
        '
        Me.LblLFIN.BackColor = System.Drawing.Color.Transparent
        Me.LblLFIN.Location = New System.Drawing.Point(16, 49)
        Me.LblLFIN.Name = "LblLFIN"
        Me.LblLFIN.Size = New System.Drawing.Size(106, 15)
        Me.LblLFIN.TabIndex = 4
        Me.LblLFIN.Text = "Longueur de Fin"
        '
        'LblLongdépartUnit
        '
        Me.LblLongdépartUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblLongdépartUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongdépartUnit.Location = New System.Drawing.Point(353, 25)
        Me.LblLongdépartUnit.Name = "LblLongdépartUnit"
        Me.LblLongdépartUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongdépartUnit.TabIndex = 3
        Me.LblLongdépartUnit.Text = "[m]"
        '
        'LblLDEPART
        '
        Me.LblLDEPART.BackColor = System.Drawing.Color.Transparent
        Me.LblLDEPART.Location = New System.Drawing.Point(16, 25)
        Me.LblLDEPART.Name = "LblLDEPART"
        Me.LblLDEPART.Size = New System.Drawing.Size(106, 15)
        Me.LblLDEPART.TabIndex = 0
        Me.LblLDEPART.Text = "Longueur de départ"
        '
        'LblRemarque
        '
        Me.LblRemarque.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Me.LblRemarque.Appearance = Appearance21
        Me.LblRemarque.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LblRemarque.Location = New System.Drawing.Point(5, 468)
        Me.LblRemarque.Name = "LblRemarque"
        Me.LblRemarque.Size = New System.Drawing.Size(406, 39)
        Me.LblRemarque.TabIndex = 4
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 513)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        ToolTipInfo30.ToolTipText = "Annuler"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnAnnuler, ToolTipInfo30)
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(315, 513)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        ToolTipInfo31.ToolTipText = "Sauvegarde les informations et ferme"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnOk, ToolTipInfo31)
        '
        'ToolTipManager
        '
        Me.ToolTipManager.ContainingControl = Me
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(269, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 15)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "X"
        '
        'ChpNbInt
        '
        Me.ChpNbInt.Location = New System.Drawing.Point(224, 121)
        Me.ChpNbInt.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.ChpNbInt.MaskInput = "nnn"
        Me.ChpNbInt.MaxValue = 999
        Me.ChpNbInt.MinValue = 0
        Me.ChpNbInt.Name = "ChpNbInt"
        Me.ChpNbInt.Size = New System.Drawing.Size(39, 21)
        Me.ChpNbInt.TabIndex = 41
        ToolTipInfo32.ToolTipText = "Nombre de boubles intérieurs"
        Me.ToolTipManager.SetUltraToolTip(Me.ChpNbInt, ToolTipInfo32)
        '
        'CFChSolProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(414, 561)
        Me.Controls.Add(Me.Grp1)
        Me.Controls.Add(Me.Grp2)
        Me.Controls.Add(Me.LblRemarque)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(430, 600)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(430, 600)
        Me.Name = "CFChSolProperties"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propriétés d'une boucle sol"
        CType(Me.Grp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp1.ResumeLayout(False)
        Me.Grp1.PerformLayout()
        CType(Me.ChpNbExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpReglage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLongueurZE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLongueurZI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpEcartZE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpEcartZI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoBoucle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoCollecteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoColonne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp2.ResumeLayout(False)
        Me.Grp2.PerformLayout()
        CType(Me.ChpLTOTALE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLHORIZONTAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLFIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLDEPART, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstDiamètre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNbInt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grp1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblLocal As System.Windows.Forms.Label
    Friend WithEvents LblNoColonne As System.Windows.Forms.Label
    Friend WithEvents LblNoColonneUnit As System.Windows.Forms.Label
    Friend WithEvents LblNoCollecteur As System.Windows.Forms.Label
    Friend WithEvents LblNoCollecteurUnit As System.Windows.Forms.Label
    Friend WithEvents LblEcartZI As System.Windows.Forms.Label
    Friend WithEvents LblEcartZIUnit As System.Windows.Forms.Label
    Friend WithEvents LblEcartZE As System.Windows.Forms.Label
    Friend WithEvents LblEcartZEUnit As System.Windows.Forms.Label
    Friend WithEvents LblLongueurZI As System.Windows.Forms.Label
    Friend WithEvents LblLongueurZIUnit As System.Windows.Forms.Label
    Friend WithEvents LblLongueurZE As System.Windows.Forms.Label
    Friend WithEvents LblLongueurZEUnit As System.Windows.Forms.Label
    Friend WithEvents LblDébit As System.Windows.Forms.Label
    Friend WithEvents LblDébitUnit As System.Windows.Forms.Label
    Friend WithEvents LblRéglage As System.Windows.Forms.Label
    Friend WithEvents LblRéglageUnit As System.Windows.Forms.Label
    Friend WithEvents Grp2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblLongTotalUnit As System.Windows.Forms.Label
    Friend WithEvents LblLongueurTot As System.Windows.Forms.Label
    Friend WithEvents LblDiamètreUnit As System.Windows.Forms.Label
    Friend WithEvents LblDiamètre As System.Windows.Forms.Label
    Friend WithEvents LblLongHorizontalUnit As System.Windows.Forms.Label
    Friend WithEvents LblLHorizontal As System.Windows.Forms.Label
    Friend WithEvents LblLongFinUnit As System.Windows.Forms.Label
    Friend WithEvents LblLFIN As System.Windows.Forms.Label
    Friend WithEvents LblLongdépartUnit As System.Windows.Forms.Label
    Friend WithEvents LblLDEPART As System.Windows.Forms.Label
    Friend WithEvents LblRemarque As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LstDiamètre As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Lbl_NOCOLON As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_LOCALNAME As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents Lbl_REGLAGE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_DEBIT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_LONG_ZE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_LONG_ZI As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_ECART_ZE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_ECART_ZI As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_NOCOLEC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_NOBOUCLE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblNoBoucle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_LDEPART As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_DIEXT As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_LTOTALE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_LHORIZONTAL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Lbl_LFIN As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpEcartZI As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpNoColonne As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpNoBoucle As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpNoCollecteur As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpReglage As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpDebit As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpLongueurZE As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpLongueurZI As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpEcartZE As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpLTOTALE As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpLHORIZONTAL As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpLFIN As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpLDEPART As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpLocal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpNbExt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LblNbBoucle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChpNbInt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
