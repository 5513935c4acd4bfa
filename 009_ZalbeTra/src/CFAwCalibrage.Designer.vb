<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAwCalibrage
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAwCalibrage))
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand8 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Prp_ObjectsTypes", -1)
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypesToType")
        Dim UltraGridBand9 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TypesToType", 0)
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeName")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Prefix")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstDiamètre")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeToCalibrage")
        Dim UltraGridBand10 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TypeToCalibrage", 1)
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeName")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Diamètre")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Débit")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim EditorButton6 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ListTarif")
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand11 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblListCatalogue", -1)
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Information")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataBaseName")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarif")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("URL")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdList")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdYear")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Loaded")
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton7 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ListTarif")
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand12 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblListCatalogue", -1)
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Information")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataBaseName")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarif")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("URL")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdList")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdYear")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Loaded")
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.CbType = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.GrpCalibrage = New Infragistics.Win.Misc.UltraGroupBox
        Me.GridCalibre = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.GridCtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxDel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxTarif = New System.Windows.Forms.ToolStripMenuItem
        Me.BdsCalibrage = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsType = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridObjectType = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.GrpTypes = New Infragistics.Win.Misc.UltraGroupBox
        Me.CbTypes = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.CbTarif = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Ds_Catalogue = New TelreNex.DsCatalogue
        Me.CbDefTarif = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.BdsTypes = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_AcDatas = New TelreNex.DsAcDatas
        Me.BdsTarif = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.CbType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpCalibrage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCalibrage.SuspendLayout()
        CType(Me.GridCalibre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridCtxMenuStrip.SuspendLayout()
        CType(Me.BdsCalibrage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridObjectType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        CType(Me.GrpTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTypes.SuspendLayout()
        CType(Me.CbTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbDefTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcDatas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CbType
        '
        Me.CbType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ValueListItem15.DataValue = "SSBWSOL"
        ValueListItem15.DisplayText = "SSBWSOL"
        ValueListItem16.DataValue = "SSTBACGALV"
        ValueListItem16.DisplayText = "SSTBACGALV"
        ValueListItem17.DataValue = "SSTBCMP"
        ValueListItem17.DisplayText = "SSTBCMP"
        ValueListItem18.DataValue = "SSTBCUIVRE"
        ValueListItem18.DisplayText = "SSTBCUIVRE"
        ValueListItem19.DataValue = "SSTBEUFT"
        ValueListItem19.DisplayText = "SSTBEUFT"
        ValueListItem20.DataValue = "SSTBEUPE"
        ValueListItem20.DisplayText = "SSTBEUPE"
        ValueListItem21.DataValue = "SSTBEUPESILENT"
        ValueListItem21.DisplayText = "SSTBEUPESILENT"
        ValueListItem22.DataValue = "SSTBINOX"
        ValueListItem22.DisplayText = "SSTBINOX"
        ValueListItem23.DataValue = "SSTBPEX"
        ValueListItem23.DisplayText = "SSTBPEX"
        Me.CbType.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem15, ValueListItem16, ValueListItem17, ValueListItem18, ValueListItem19, ValueListItem20, ValueListItem21, ValueListItem22, ValueListItem23})
        Me.CbType.LimitToList = True
        Me.CbType.Location = New System.Drawing.Point(105, 326)
        Me.CbType.MaxDropDownItems = 15
        Me.CbType.Name = "CbType"
        Me.CbType.Size = New System.Drawing.Size(89, 21)
        Me.CbType.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbType.TabIndex = 4
        Me.CbType.Text = "Types"
        Me.CbType.Visible = False
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(3, 320)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 3
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(636, 321)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "O&k"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAppliquer.Location = New System.Drawing.Point(534, 321)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "&Appliquer"
        '
        'GrpCalibrage
        '
        Me.GrpCalibrage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpCalibrage.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GrpCalibrage.ContentAreaAppearance = Appearance1
        Me.GrpCalibrage.Controls.Add(Me.GridCalibre)
        Me.GrpCalibrage.Controls.Add(Me.GridObjectType)
        Appearance2.TextHAlignAsString = "Center"
        Me.GrpCalibrage.HeaderAppearance = Appearance2
        Me.GrpCalibrage.Location = New System.Drawing.Point(5, 69)
        Me.GrpCalibrage.Name = "GrpCalibrage"
        Me.GrpCalibrage.Size = New System.Drawing.Size(727, 245)
        Me.GrpCalibrage.TabIndex = 0
        Me.GrpCalibrage.Text = "Liste des Calibres par type de Matériaux"
        Me.GrpCalibrage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'GridCalibre
        '
        Me.GridCalibre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridCalibre.ContextMenuStrip = Me.GridCtxMenuStrip
        Me.GridCalibre.DataSource = Me.BdsCalibrage
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridCalibre.DisplayLayout.Appearance = Appearance3
        Me.GridCalibre.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.GridCalibre.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.GridCalibre.DisplayLayout.CaptionAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.BorderColor = System.Drawing.SystemColors.Window
        Me.GridCalibre.DisplayLayout.GroupByBox.Appearance = Appearance5
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridCalibre.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance6
        Me.GridCalibre.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridCalibre.DisplayLayout.GroupByBox.PromptAppearance = Appearance7
        Me.GridCalibre.DisplayLayout.MaxColScrollRegions = 1
        Me.GridCalibre.DisplayLayout.MaxRowScrollRegions = 1
        Appearance8.BackColor = System.Drawing.Color.LightYellow
        Appearance8.ForeColor = System.Drawing.Color.Blue
        Me.GridCalibre.DisplayLayout.Override.AddRowAppearance = Appearance8
        Me.GridCalibre.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.GridCalibre.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridCalibre.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridCalibre.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridCalibre.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridCalibre.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.GridCalibre.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridCalibre.DisplayLayout.Override.CellAppearance = Appearance10
        Me.GridCalibre.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridCalibre.DisplayLayout.Override.CellPadding = 0
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.GridCalibre.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance12.TextHAlignAsString = "Left"
        Me.GridCalibre.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.GridCalibre.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridCalibre.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridCalibre.DisplayLayout.Override.RowAlternateAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.GridCalibre.DisplayLayout.Override.RowAppearance = Appearance14
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridCalibre.DisplayLayout.Override.SelectedRowAppearance = Appearance15
        Me.GridCalibre.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridCalibre.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.GridCalibre.DisplayLayout.Override.SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.TemplateAddRow
        Appearance16.BackColor = System.Drawing.Color.Maroon
        Me.GridCalibre.DisplayLayout.Override.SpecialRowSeparatorAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridCalibre.DisplayLayout.Override.TemplateAddRowAppearance = Appearance17
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridCalibre.DisplayLayout.Override.TemplateAddRowPromptAppearance = Appearance18
        Me.GridCalibre.DisplayLayout.Override.TemplateAddRowSpacingBefore = 2
        Me.GridCalibre.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridCalibre.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridCalibre.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.GridCalibre.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridCalibre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCalibre.Location = New System.Drawing.Point(421, 22)
        Me.GridCalibre.Name = "GridCalibre"
        Me.GridCalibre.Size = New System.Drawing.Size(300, 217)
        Me.GridCalibre.TabIndex = 1
        Me.GridCalibre.Text = "Liste des Calibres"
        Me.GridCalibre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GridCtxMenuStrip
        '
        Me.GridCtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxDel, Me.ToolStripSeparator1, Me.CtxTarif})
        Me.GridCtxMenuStrip.Name = "ContextMenuStrip"
        Me.GridCtxMenuStrip.Size = New System.Drawing.Size(130, 54)
        '
        'CtxDel
        '
        Me.CtxDel.Image = CType(resources.GetObject("CtxDel.Image"), System.Drawing.Image)
        Me.CtxDel.Name = "CtxDel"
        Me.CtxDel.Size = New System.Drawing.Size(129, 22)
        Me.CtxDel.Text = "Supprimer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(126, 6)
        '
        'CtxTarif
        '
        Me.CtxTarif.Image = CType(resources.GetObject("CtxTarif.Image"), System.Drawing.Image)
        Me.CtxTarif.Name = "CtxTarif"
        Me.CtxTarif.ShowShortcutKeys = False
        Me.CtxTarif.Size = New System.Drawing.Size(129, 22)
        Me.CtxTarif.Text = "Tarif"
        '
        'BdsCalibrage
        '
        ' DataSource before DataMember (here and in BdsType): Mono's BindingSource drops a DataMember that its DataSource does not list yet.
        Me.BdsCalibrage.DataSource = Me.BdsType
        Me.BdsCalibrage.DataMember = "TypeToCalibrage"
        '
        'BdsType
        '
        Me.BdsType.DataSource = Me.BdsTypes
        Me.BdsType.DataMember = "TypesToType"
        '
        'GridObjectType
        '
        Me.GridObjectType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridObjectType.ContextMenuStrip = Me.GridCtxMenuStrip
        Me.GridObjectType.DataSource = Me.BdsType
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridObjectType.DisplayLayout.Appearance = Appearance19
        Me.GridObjectType.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.GridObjectType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.GridObjectType.DisplayLayout.CaptionAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.BorderColor = System.Drawing.SystemColors.Window
        Me.GridObjectType.DisplayLayout.GroupByBox.Appearance = Appearance21
        Appearance22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridObjectType.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance22
        Me.GridObjectType.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance23.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance23.BackColor2 = System.Drawing.SystemColors.Control
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridObjectType.DisplayLayout.GroupByBox.PromptAppearance = Appearance23
        Appearance24.BackColor = System.Drawing.Color.LightYellow
        Appearance24.ForeColor = System.Drawing.Color.Blue
        Me.GridObjectType.DisplayLayout.Override.AddRowAppearance = Appearance24
        Me.GridObjectType.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.GridObjectType.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridObjectType.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridObjectType.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridObjectType.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridObjectType.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Me.GridObjectType.DisplayLayout.Override.CardAreaAppearance = Appearance25
        Appearance26.BorderColor = System.Drawing.Color.Silver
        Appearance26.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridObjectType.DisplayLayout.Override.CellAppearance = Appearance26
        Me.GridObjectType.DisplayLayout.Override.CellPadding = 0
        Appearance27.BackColor = System.Drawing.SystemColors.Control
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance27.BorderColor = System.Drawing.SystemColors.Window
        Me.GridObjectType.DisplayLayout.Override.GroupByRowAppearance = Appearance27
        Appearance28.TextHAlignAsString = "Left"
        Me.GridObjectType.DisplayLayout.Override.HeaderAppearance = Appearance28
        Me.GridObjectType.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridObjectType.DisplayLayout.Override.RowAlternateAppearance = Appearance29
        Appearance30.BackColor = System.Drawing.SystemColors.Window
        Appearance30.BorderColor = System.Drawing.Color.Silver
        Me.GridObjectType.DisplayLayout.Override.RowAppearance = Appearance30
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridObjectType.DisplayLayout.Override.SelectedRowAppearance = Appearance31
        Me.GridObjectType.DisplayLayout.Override.SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.TemplateAddRow
        Appearance32.BackColor = System.Drawing.Color.Maroon
        Me.GridObjectType.DisplayLayout.Override.SpecialRowSeparatorAppearance = Appearance32
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridObjectType.DisplayLayout.Override.TemplateAddRowAppearance = Appearance33
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.ForeColor = System.Drawing.Color.Maroon
        Me.GridObjectType.DisplayLayout.Override.TemplateAddRowPromptAppearance = Appearance34
        Me.GridObjectType.DisplayLayout.Override.TemplateAddRowSpacingBefore = 2
        Me.GridObjectType.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridObjectType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridObjectType.Location = New System.Drawing.Point(5, 22)
        Me.GridObjectType.Name = "GridObjectType"
        Me.GridObjectType.Size = New System.Drawing.Size(410, 217)
        Me.GridObjectType.TabIndex = 0
        Me.GridObjectType.Text = "Liste des Types de Matériaux"
        Me.GridObjectType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 358)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Image
        UltraStatusPanel1.Width = 20
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Appearance35.Image = CType(resources.GetObject("Appearance35.Image"), Object)
        Appearance35.TextHAlignAsString = "Right"
        UltraStatusPanel3.Appearance = Appearance35
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel3.Key = "Updated"
        UltraStatusPanel3.ToolTipText = "Enregistrement modifiés"
        UltraStatusPanel3.Width = 75
        Appearance36.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        Appearance36.TextHAlignAsString = "Right"
        UltraStatusPanel4.Appearance = Appearance36
        UltraStatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel4.Key = "Deleted"
        UltraStatusPanel4.ToolTipText = "Enregistrement supprimés"
        UltraStatusPanel4.Width = 75
        Appearance37.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        Appearance37.TextHAlignAsString = "Right"
        UltraStatusPanel5.Appearance = Appearance37
        UltraStatusPanel5.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel5.Key = "Added"
        UltraStatusPanel5.ToolTipText = "Enregistrement additionnés"
        UltraStatusPanel5.Width = 75
        UltraStatusPanel6.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel6.Key = "ProgressBar"
        Appearance38.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel6.ProgressBarInfo.Appearance = Appearance38
        UltraStatusPanel6.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        UltraStatusPanel6.ProgressBarInfo.Value = 50
        UltraStatusPanel6.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
        UltraStatusPanel6.Width = 150
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6})
        Me.StatusBar.Size = New System.Drawing.Size(737, 23)
        Me.StatusBar.TabIndex = 34
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'GrpTypes
        '
        Me.GrpTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpTypes.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpTypes.ContentAreaAppearance = Appearance39
        Me.GrpTypes.Controls.Add(Me.CbTypes)
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance40.BackColor2 = System.Drawing.Color.Silver
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Me.GrpTypes.HeaderAppearance = Appearance40
        Me.GrpTypes.Location = New System.Drawing.Point(5, 5)
        Me.GrpTypes.Name = "GrpTypes"
        Me.GrpTypes.Size = New System.Drawing.Size(727, 58)
        Me.GrpTypes.TabIndex = 35
        Me.GrpTypes.Text = "Types d'objets SELREVEL ( Lecture seule )"
        Me.GrpTypes.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CbTypes
        '
        Me.CbTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbTypes.DataSource = Me.BdsTypes
        Me.CbTypes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn15.Header.VisiblePosition = 0
        UltraGridColumn16.Header.VisiblePosition = 1
        UltraGridBand8.Columns.AddRange(New Object() {UltraGridColumn15, UltraGridColumn16})
        UltraGridColumn17.Header.VisiblePosition = 0
        UltraGridColumn18.Header.VisiblePosition = 1
        UltraGridColumn19.Header.VisiblePosition = 2
        UltraGridColumn20.Header.VisiblePosition = 3
        UltraGridColumn21.Header.VisiblePosition = 4
        UltraGridColumn22.Header.VisiblePosition = 5
        UltraGridColumn23.Header.VisiblePosition = 6
        UltraGridBand9.Columns.AddRange(New Object() {UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23})
        UltraGridColumn24.Header.VisiblePosition = 0
        UltraGridColumn25.Header.VisiblePosition = 1
        UltraGridColumn26.Header.VisiblePosition = 2
        UltraGridColumn27.Header.VisiblePosition = 3
        UltraGridBand10.Columns.AddRange(New Object() {UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27})
        Me.CbTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand8)
        Me.CbTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand9)
        Me.CbTypes.DisplayLayout.BandsSerializer.Add(UltraGridBand10)
        Me.CbTypes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CbTypes.DisplayMember = "ObjectType"
        Me.CbTypes.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbTypes.Location = New System.Drawing.Point(7, 25)
        Me.CbTypes.Name = "CbTypes"
        Me.CbTypes.Size = New System.Drawing.Size(713, 22)
        Me.CbTypes.SyncWithCurrencyManager = True
        Me.CbTypes.TabIndex = 0
        Me.CbTypes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbTypes.ValueMember = "ObjectType"
        '
        'CbTarif
        '
        Me.CbTarif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        EditorButton6.Appearance = Appearance41
        EditorButton6.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        EditorButton6.Key = "ListTarif"
        Me.CbTarif.ButtonsRight.Add(EditorButton6)
        Me.CbTarif.DataMember = "TblListCatalogue"
        Me.CbTarif.DataSource = Me.Ds_Catalogue
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Appearance42.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbTarif.DisplayLayout.Appearance = Appearance42
        Me.CbTarif.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn28.Header.VisiblePosition = 0
        UltraGridColumn29.Header.VisiblePosition = 1
        UltraGridColumn30.Header.VisiblePosition = 2
        UltraGridColumn31.Header.VisiblePosition = 3
        UltraGridColumn32.Header.VisiblePosition = 4
        UltraGridColumn33.Header.VisiblePosition = 5
        UltraGridColumn34.Header.VisiblePosition = 6
        UltraGridColumn35.Header.VisiblePosition = 7
        UltraGridBand11.Columns.AddRange(New Object() {UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35})
        Me.CbTarif.DisplayLayout.BandsSerializer.Add(UltraGridBand11)
        Me.CbTarif.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbTarif.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance43.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.GroupByBox.Appearance = Appearance43
        Appearance44.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance44
        Me.CbTarif.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance45.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance45.BackColor2 = System.Drawing.SystemColors.Control
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance45.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.PromptAppearance = Appearance45
        Me.CbTarif.DisplayLayout.MaxColScrollRegions = 1
        Me.CbTarif.DisplayLayout.MaxRowScrollRegions = 1
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Appearance46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbTarif.DisplayLayout.Override.ActiveCellAppearance = Appearance46
        Appearance47.BackColor = System.Drawing.SystemColors.Highlight
        Appearance47.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbTarif.DisplayLayout.Override.ActiveRowAppearance = Appearance47
        Me.CbTarif.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbTarif.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance48.BackColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.CardAreaAppearance = Appearance48
        Appearance49.BorderColor = System.Drawing.Color.Silver
        Appearance49.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbTarif.DisplayLayout.Override.CellAppearance = Appearance49
        Me.CbTarif.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbTarif.DisplayLayout.Override.CellPadding = 0
        Appearance50.BackColor = System.Drawing.SystemColors.Control
        Appearance50.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance50.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.GroupByRowAppearance = Appearance50
        Appearance51.TextHAlignAsString = "Left"
        Me.CbTarif.DisplayLayout.Override.HeaderAppearance = Appearance51
        Me.CbTarif.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CbTarif.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbTarif.DisplayLayout.Override.RowAlternateAppearance = Appearance52
        Appearance53.BackColor = System.Drawing.SystemColors.Window
        Appearance53.BorderColor = System.Drawing.Color.Silver
        Me.CbTarif.DisplayLayout.Override.RowAppearance = Appearance53
        Me.CbTarif.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance54.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbTarif.DisplayLayout.Override.TemplateAddRowAppearance = Appearance54
        Me.CbTarif.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbTarif.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbTarif.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbTarif.DisplayMember = "Tarif"
        Me.CbTarif.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbTarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbTarif.Location = New System.Drawing.Point(377, 326)
        Me.CbTarif.MaxDropDownItems = 15
        Me.CbTarif.Name = "CbTarif"
        Me.CbTarif.Size = New System.Drawing.Size(125, 22)
        Me.CbTarif.TabIndex = 37
        Me.CbTarif.ValueMember = "Tarif"
        Me.CbTarif.Visible = False
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CbDefTarif
        '
        Me.CbDefTarif.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        EditorButton7.Appearance = Appearance55
        EditorButton7.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        EditorButton7.Key = "ListTarif"
        Me.CbDefTarif.ButtonsRight.Add(EditorButton7)
        Me.CbDefTarif.DataMember = "TblListCatalogue"
        Me.CbDefTarif.DataSource = Me.Ds_Catalogue
        Appearance56.BackColor = System.Drawing.SystemColors.Window
        Appearance56.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbDefTarif.DisplayLayout.Appearance = Appearance56
        Me.CbDefTarif.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn36.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn36.Header.VisiblePosition = 0
        UltraGridColumn36.Width = 100
        UltraGridColumn37.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn37.Header.VisiblePosition = 2
        UltraGridColumn38.Header.VisiblePosition = 3
        UltraGridColumn38.Hidden = True
        UltraGridColumn39.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn39.Header.VisiblePosition = 5
        UltraGridColumn39.Hidden = True
        UltraGridColumn40.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn40.Header.VisiblePosition = 7
        UltraGridColumn40.Hidden = True
        UltraGridColumn41.Header.VisiblePosition = 4
        UltraGridColumn41.Hidden = True
        UltraGridColumn42.Header.VisiblePosition = 6
        UltraGridColumn42.Hidden = True
        UltraGridColumn43.Header.VisiblePosition = 1
        UltraGridBand12.Columns.AddRange(New Object() {UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43})
        Me.CbDefTarif.DisplayLayout.BandsSerializer.Add(UltraGridBand12)
        Me.CbDefTarif.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbDefTarif.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance57.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance57.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance57.BorderColor = System.Drawing.SystemColors.Window
        Me.CbDefTarif.DisplayLayout.GroupByBox.Appearance = Appearance57
        Appearance58.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbDefTarif.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance58
        Me.CbDefTarif.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance59.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance59.BackColor2 = System.Drawing.SystemColors.Control
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance59.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbDefTarif.DisplayLayout.GroupByBox.PromptAppearance = Appearance59
        Me.CbDefTarif.DisplayLayout.MaxColScrollRegions = 1
        Me.CbDefTarif.DisplayLayout.MaxRowScrollRegions = 1
        Appearance60.BackColor = System.Drawing.SystemColors.Window
        Appearance60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbDefTarif.DisplayLayout.Override.ActiveCellAppearance = Appearance60
        Appearance61.BackColor = System.Drawing.SystemColors.Highlight
        Appearance61.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbDefTarif.DisplayLayout.Override.ActiveRowAppearance = Appearance61
        Me.CbDefTarif.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbDefTarif.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance62.BackColor = System.Drawing.SystemColors.Window
        Me.CbDefTarif.DisplayLayout.Override.CardAreaAppearance = Appearance62
        Appearance63.BorderColor = System.Drawing.Color.Silver
        Appearance63.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbDefTarif.DisplayLayout.Override.CellAppearance = Appearance63
        Me.CbDefTarif.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbDefTarif.DisplayLayout.Override.CellPadding = 0
        Appearance64.BackColor = System.Drawing.SystemColors.Control
        Appearance64.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance64.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance64.BorderColor = System.Drawing.SystemColors.Window
        Me.CbDefTarif.DisplayLayout.Override.GroupByRowAppearance = Appearance64
        Appearance65.TextHAlignAsString = "Left"
        Me.CbDefTarif.DisplayLayout.Override.HeaderAppearance = Appearance65
        Me.CbDefTarif.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CbDefTarif.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbDefTarif.DisplayLayout.Override.RowAlternateAppearance = Appearance66
        Appearance67.BackColor = System.Drawing.SystemColors.Window
        Appearance67.BorderColor = System.Drawing.Color.Silver
        Me.CbDefTarif.DisplayLayout.Override.RowAppearance = Appearance67
        Me.CbDefTarif.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance68.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbDefTarif.DisplayLayout.Override.TemplateAddRowAppearance = Appearance68
        Me.CbDefTarif.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbDefTarif.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbDefTarif.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbDefTarif.DisplayMember = "Tarif"
        Me.CbDefTarif.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbDefTarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDefTarif.Location = New System.Drawing.Point(200, 326)
        Me.CbDefTarif.MaxDropDownItems = 15
        Me.CbDefTarif.Name = "CbDefTarif"
        Me.CbDefTarif.Size = New System.Drawing.Size(158, 22)
        Me.CbDefTarif.TabIndex = 36
        Me.CbDefTarif.ValueMember = "Tarif"
        Me.CbDefTarif.Visible = False
        '
        'BdsTypes
        '
        Me.BdsTypes.DataMember = "Prp_ObjectsTypes"
        Me.BdsTypes.DataSource = Me.Ds_AcDatas
        '
        'Ds_AcDatas
        '
        Me.Ds_AcDatas.DataSetName = "DsAcDatas"
        Me.Ds_AcDatas.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BdsTarif
        '
        Me.BdsTarif.AllowNew = False
        Me.BdsTarif.DataMember = "Article Tarifs"
        Me.BdsTarif.DataSource = Me.Ds_Catalogue
        '
        'CFAwCalibrage
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(745, 385)
        Me.Controls.Add(Me.CbTarif)
        Me.Controls.Add(Me.CbDefTarif)
        Me.Controls.Add(Me.GrpTypes)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.GrpCalibrage)
        Me.Controls.Add(Me.CbType)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(745, 415)
        Me.Name = "CFAwCalibrage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calibrage"
        CType(Me.CbType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpCalibrage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCalibrage.ResumeLayout(False)
        CType(Me.GridCalibre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridCtxMenuStrip.ResumeLayout(False)
        CType(Me.BdsCalibrage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridObjectType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        CType(Me.GrpTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTypes.ResumeLayout(False)
        Me.GrpTypes.PerformLayout()
        CType(Me.CbTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbDefTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcDatas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTarif, System.ComponentModel.ISupportInitialize).EndInit()
        ' Set after EndInit: Mono's BindingSource checks a sort while it is initialising and rejects it.
        Me.BdsTarif.Sort = "Tarif"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpCalibrage As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GridCalibre As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GridObjectType As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Ds_AcDatas As TelreNex.DsAcDatas
    Friend WithEvents GridCtxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxTarif As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CbType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents BdsTypes As System.Windows.Forms.BindingSource
    Friend WithEvents BdsType As System.Windows.Forms.BindingSource
    Friend WithEvents BdsCalibrage As System.Windows.Forms.BindingSource
    Friend WithEvents GrpTypes As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CbTypes As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Ds_Catalogue As TelreNex.DsCatalogue
    Friend WithEvents CbDefTarif As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents CbTarif As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents BdsTarif As System.Windows.Forms.BindingSource
End Class
