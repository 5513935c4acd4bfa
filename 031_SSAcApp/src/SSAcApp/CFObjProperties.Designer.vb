Namespace SSAcApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFObjProperties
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFObjProperties))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TypeToCalibrage", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeName")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Diamètre")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Débit")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem25 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem26 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Prp_ObjectType", -1)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeName")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Prefix")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstDiamètre")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeToCalibrage")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TypeToCalibrage", 0)
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeName")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Diamètre")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Débit")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StatusBarPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim StatusBarPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Me.BtnRemoveUR = New Infragistics.Win.Misc.UltraButton()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.OptIdemLayer = New System.Windows.Forms.CheckBox()
        Me.BtnAddUR = New Infragistics.Win.Misc.UltraButton()
        Me.GrpEtiquette = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.LstDiamètre_ETI = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LstUR_ETI = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblUR_ETI = New System.Windows.Forms.Label()
        Me.LblDiamètre_ETI = New System.Windows.Forms.Label()
        Me.ChpPrefixe_ETI = New GaldaNex.TextBoxPlus()
        Me.LblPrefix_ETI = New System.Windows.Forms.Label()
        Me.LblRemarque = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GrpProperties = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.LstDiametre = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.BdsTypeToCalibrage = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsPrpObjectType = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_AcDatas = New TelreNex.DsAcDatas()
        Me.LstLongFin = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LstLongdépart = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptHoldValues = New System.Windows.Forms.CheckBox()
        Me.ChpLongTotal = New GaldaNex.TextBoxPlus()
        Me.LblLongTotalUnit = New System.Windows.Forms.Label()
        Me.LblLongTotal = New System.Windows.Forms.Label()
        Me.ChpUR = New GaldaNex.TextBoxPlus()
        Me.ChpLongHorizontal = New GaldaNex.TextBoxPlus()
        Me.ChpLongFin = New GaldaNex.TextBoxPlus()
        Me.ChpLongdépart = New GaldaNex.TextBoxPlus()
        Me.LblDiamètreUnit = New System.Windows.Forms.Label()
        Me.LblDiamètre = New System.Windows.Forms.Label()
        Me.LblURUnit = New System.Windows.Forms.Label()
        Me.LblUR = New System.Windows.Forms.Label()
        Me.LblLongHorizontalUnit = New System.Windows.Forms.Label()
        Me.LblLongHorizontal = New System.Windows.Forms.Label()
        Me.LblLongFinUnit = New System.Windows.Forms.Label()
        Me.LblLongFin = New System.Windows.Forms.Label()
        Me.LblLongdépartUnit = New System.Windows.Forms.Label()
        Me.LblLongdépart = New System.Windows.Forms.Label()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblObjectType = New System.Windows.Forms.Label()
        Me.CbObjectType = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Ds_Catalogue = New TelreNex.DsCatalogue()
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        CType(Me.GrpEtiquette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpEtiquette.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.LstDiamètre_ETI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstUR_ETI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpProperties.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
        CType(Me.LstDiametre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTypeToCalibrage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsPrpObjectType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcDatas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLongFin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLongdépart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbObjectType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnRemoveUR
        '
        Me.BtnRemoveUR.AcceptsFocus = False
        Appearance1.Image = 3
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnRemoveUR.Appearance = Appearance1
        Me.BtnRemoveUR.BackColorInternal = System.Drawing.Color.Gainsboro
        Me.BtnRemoveUR.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnRemoveUR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRemoveUR.DialogResult = System.Windows.Forms.DialogResult.Retry
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance2.Image = 4
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnRemoveUR.HotTrackAppearance = Appearance2
        Me.BtnRemoveUR.ImageList = Me.ImageList
        Me.BtnRemoveUR.Location = New System.Drawing.Point(333, 34)
        Me.BtnRemoveUR.Name = "BtnRemoveUR"
        Appearance3.Image = 4
        Me.BtnRemoveUR.PressedAppearance = Appearance3
        Me.BtnRemoveUR.ShowFocusRect = False
        Me.BtnRemoveUR.ShowOutline = False
        Me.BtnRemoveUR.Size = New System.Drawing.Size(24, 24)
        Me.BtnRemoveUR.TabIndex = 7
        Me.BtnRemoveUR.TabStop = False
        Me.BtnRemoveUR.Tag = "3"
        Me.BtnRemoveUR.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        Me.ImageList.Images.SetKeyName(2, "")
        Me.ImageList.Images.SetKeyName(3, "")
        Me.ImageList.Images.SetKeyName(4, "")
        Me.ImageList.Images.SetKeyName(5, "")
        '
        'OptIdemLayer
        '
        Me.OptIdemLayer.BackColor = System.Drawing.Color.Transparent
        Me.OptIdemLayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OptIdemLayer.Location = New System.Drawing.Point(8, 40)
        Me.OptIdemLayer.Name = "OptIdemLayer"
        Me.OptIdemLayer.Size = New System.Drawing.Size(201, 15)
        Me.OptIdemLayer.TabIndex = 6
        Me.OptIdemLayer.TabStop = False
        Me.OptIdemLayer.Text = "Seulement dans le même Calque"
        Me.OptIdemLayer.UseVisualStyleBackColor = False
        '
        'BtnAddUR
        '
        Me.BtnAddUR.AcceptsFocus = False
        Appearance4.Image = 0
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnAddUR.Appearance = Appearance4
        Me.BtnAddUR.BackColorInternal = System.Drawing.Color.Gainsboro
        Me.BtnAddUR.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAddUR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddUR.DialogResult = System.Windows.Forms.DialogResult.Retry
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance5.Image = 1
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnAddUR.HotTrackAppearance = Appearance5
        Me.BtnAddUR.ImageList = Me.ImageList
        Me.BtnAddUR.Location = New System.Drawing.Point(359, 34)
        Me.BtnAddUR.Name = "BtnAddUR"
        Appearance6.Image = 1
        Me.BtnAddUR.PressedAppearance = Appearance6
        Me.BtnAddUR.ShowFocusRect = False
        Me.BtnAddUR.ShowOutline = False
        Me.BtnAddUR.Size = New System.Drawing.Size(24, 24)
        Me.BtnAddUR.TabIndex = 8
        Me.BtnAddUR.TabStop = False
        Me.BtnAddUR.Tag = "3"
        Me.BtnAddUR.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'GrpEtiquette
        '
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Me.GrpEtiquette.ContentAreaAppearance = Appearance7
        Me.GrpEtiquette.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.GrpEtiquette.Cursor = System.Windows.Forms.Cursors.Default
        Me.GrpEtiquette.ExpandedSize = New System.Drawing.Size(288, 132)
        Me.GrpEtiquette.Location = New System.Drawing.Point(2, 265)
        Me.GrpEtiquette.Name = "GrpEtiquette"
        Me.GrpEtiquette.Size = New System.Drawing.Size(384, 132)
        Me.GrpEtiquette.TabIndex = 9
        Me.GrpEtiquette.TabStop = False
        Me.GrpEtiquette.Text = " Etiquette"
        Me.GrpEtiquette.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GrpEtiquette.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.LstDiamètre_ETI)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.LstUR_ETI)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.LblUR_ETI)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.LblDiamètre_ETI)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.ChpPrefixe_ETI)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.LblPrefix_ETI)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(2, 22)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(380, 108)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        '
        'LstDiamètre_ETI
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.LstDiamètre_ETI.Appearance = Appearance8
        Me.LstDiamètre_ETI.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.LstDiamètre_ETI.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.LstDiamètre_ETI.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstDiamètre_ETI.HideSelection = False
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Non"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Oui"
        Me.LstDiamètre_ETI.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.LstDiamètre_ETI.LimitToList = True
        Me.LstDiamètre_ETI.Location = New System.Drawing.Point(219, 57)
        Me.LstDiamètre_ETI.MaxDropDownItems = 2
        Me.LstDiamètre_ETI.Name = "LstDiamètre_ETI"
        Me.LstDiamètre_ETI.Nullable = False
        Me.LstDiamètre_ETI.NullText = "Oui"
        Me.LstDiamètre_ETI.Size = New System.Drawing.Size(114, 21)
        Me.LstDiamètre_ETI.TabIndex = 5
        Me.LstDiamètre_ETI.Text = "Oui"
        Me.LstDiamètre_ETI.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LstUR_ETI
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.LstUR_ETI.Appearance = Appearance9
        Me.LstUR_ETI.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.LstUR_ETI.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.LstUR_ETI.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstUR_ETI.HideSelection = False
        ValueListItem3.DataValue = 0
        ValueListItem3.DisplayText = "Non"
        ValueListItem4.DataValue = 1
        ValueListItem4.DisplayText = "Oui"
        Me.LstUR_ETI.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4})
        Me.LstUR_ETI.LimitToList = True
        Me.LstUR_ETI.Location = New System.Drawing.Point(219, 33)
        Me.LstUR_ETI.MaxDropDownItems = 2
        Me.LstUR_ETI.Name = "LstUR_ETI"
        Me.LstUR_ETI.Nullable = False
        Me.LstUR_ETI.NullText = "Oui"
        Me.LstUR_ETI.Size = New System.Drawing.Size(114, 21)
        Me.LstUR_ETI.TabIndex = 3
        Me.LstUR_ETI.Text = "Oui"
        Me.LstUR_ETI.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LblUR_ETI
        '
        Me.LblUR_ETI.BackColor = System.Drawing.Color.Transparent
        Me.LblUR_ETI.Location = New System.Drawing.Point(6, 33)
        Me.LblUR_ETI.Name = "LblUR_ETI"
        Me.LblUR_ETI.Size = New System.Drawing.Size(156, 15)
        Me.LblUR_ETI.TabIndex = 2
        Me.LblUR_ETI.Text = "Unité de Raccordement"
        '
        'LblDiamètre_ETI
        '
        Me.LblDiamètre_ETI.BackColor = System.Drawing.Color.Transparent
        Me.LblDiamètre_ETI.Location = New System.Drawing.Point(6, 57)
        Me.LblDiamètre_ETI.Name = "LblDiamètre_ETI"
        Me.LblDiamètre_ETI.Size = New System.Drawing.Size(156, 15)
        Me.LblDiamètre_ETI.TabIndex = 4
        Me.LblDiamètre_ETI.Text = "Diamètre extérieur"
        '
        'ChpPrefixe_ETI
        '
        Me.ChpPrefixe_ETI.BackColor = System.Drawing.SystemColors.Window
        Me.ChpPrefixe_ETI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChpPrefixe_ETI.CustomNumFormat = ""
        Me.ChpPrefixe_ETI.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpPrefixe_ETI.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChpPrefixe_ETI.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpPrefixe_ETI.FileFolder = Nothing
        Me.ChpPrefixe_ETI.FormatNumType = GaldaNex.TextBoxPlus.NumType.Auto
        Me.ChpPrefixe_ETI.FullfilePath = Nothing
        Me.ChpPrefixe_ETI.FullFolderPath = Nothing
        Me.ChpPrefixe_ETI.Location = New System.Drawing.Point(219, 9)
        Me.ChpPrefixe_ETI.Name = "ChpPrefixe_ETI"
        Me.ChpPrefixe_ETI.PrefixFolder = Nothing
        Me.ChpPrefixe_ETI.PrefixFolderName = Nothing
        Me.ChpPrefixe_ETI.ReadOnlyBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChpPrefixe_ETI.Size = New System.Drawing.Size(114, 20)
        Me.ChpPrefixe_ETI.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpPrefixe_ETI.TabIndex = 1
        Me.ChpPrefixe_ETI.Text = "PEX"
        Me.ChpPrefixe_ETI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpPrefixe_ETI.TextHold = "PEX"
        Me.ChpPrefixe_ETI.Value = "PEX"
        '
        'LblPrefix_ETI
        '
        Me.LblPrefix_ETI.BackColor = System.Drawing.Color.Transparent
        Me.LblPrefix_ETI.Location = New System.Drawing.Point(6, 9)
        Me.LblPrefix_ETI.Name = "LblPrefix_ETI"
        Me.LblPrefix_ETI.Size = New System.Drawing.Size(156, 15)
        Me.LblPrefix_ETI.TabIndex = 0
        Me.LblPrefix_ETI.Text = "Prefixe"
        '
        'LblRemarque
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.LblRemarque.Appearance = Appearance10
        Me.LblRemarque.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LblRemarque.Location = New System.Drawing.Point(2, 403)
        Me.LblRemarque.Name = "LblRemarque"
        Me.LblRemarque.Size = New System.Drawing.Size(384, 39)
        Me.LblRemarque.TabIndex = 10
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(2, 448)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 3
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(290, 448)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "O&k"
        '
        'GrpProperties
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.GrpProperties.ContentAreaAppearance = Appearance11
        Me.GrpProperties.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.GrpProperties.Cursor = System.Windows.Forms.Cursors.Default
        Me.GrpProperties.ExpandedSize = New System.Drawing.Size(288, 195)
        Me.GrpProperties.Location = New System.Drawing.Point(2, 64)
        Me.GrpProperties.Name = "GrpProperties"
        Me.GrpProperties.Size = New System.Drawing.Size(384, 195)
        Me.GrpProperties.TabIndex = 1
        Me.GrpProperties.TabStop = False
        Me.GrpProperties.Text = " Général"
        Me.GrpProperties.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GrpProperties.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LstDiametre)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LstLongFin)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LstLongdépart)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.OptHoldValues)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpLongTotal)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLongTotalUnit)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLongTotal)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpUR)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpLongHorizontal)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpLongFin)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpLongdépart)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblDiamètreUnit)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblDiamètre)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblURUnit)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblUR)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLongHorizontalUnit)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLongHorizontal)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLongFinUnit)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLongFin)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLongdépartUnit)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLongdépart)
        Me.UltraExpandableGroupBoxPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(2, 22)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(380, 171)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        '
        'LstDiametre
        '
        Me.LstDiametre.AllowNull = Infragistics.Win.DefaultableBoolean.[True]
        Me.LstDiametre.DataSource = Me.BdsTypeToCalibrage
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.LstDiametre.DisplayLayout.Appearance = Appearance12
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn19.Header.VisiblePosition = 1
        UltraGridColumn20.Header.VisiblePosition = 2
        UltraGridColumn2.Header.VisiblePosition = 3
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn19, UltraGridColumn20, UltraGridColumn2})
        Me.LstDiametre.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.LstDiametre.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LstDiametre.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.LstDiametre.DisplayLayout.GroupByBox.Appearance = Appearance13
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LstDiametre.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance14
        Me.LstDiametre.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance15.BackColor2 = System.Drawing.SystemColors.Control
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LstDiametre.DisplayLayout.GroupByBox.PromptAppearance = Appearance15
        Me.LstDiametre.DisplayLayout.MaxColScrollRegions = 1
        Me.LstDiametre.DisplayLayout.MaxRowScrollRegions = 1
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LstDiametre.DisplayLayout.Override.ActiveCellAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.SystemColors.Highlight
        Appearance17.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LstDiametre.DisplayLayout.Override.ActiveRowAppearance = Appearance17
        Me.LstDiametre.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.LstDiametre.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Me.LstDiametre.DisplayLayout.Override.CardAreaAppearance = Appearance18
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Appearance19.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.LstDiametre.DisplayLayout.Override.CellAppearance = Appearance19
        Me.LstDiametre.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.LstDiametre.DisplayLayout.Override.CellPadding = 0
        Appearance20.BackColor = System.Drawing.SystemColors.Control
        Appearance20.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance20.BorderColor = System.Drawing.SystemColors.Window
        Me.LstDiametre.DisplayLayout.Override.GroupByRowAppearance = Appearance20
        Appearance21.TextHAlignAsString = "Left"
        Me.LstDiametre.DisplayLayout.Override.HeaderAppearance = Appearance21
        Me.LstDiametre.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.LstDiametre.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Me.LstDiametre.DisplayLayout.Override.RowAppearance = Appearance22
        Me.LstDiametre.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance23.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LstDiametre.DisplayLayout.Override.TemplateAddRowAppearance = Appearance23
        Me.LstDiametre.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.LstDiametre.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.LstDiametre.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.LstDiametre.DisplayMember = "Diamètre"
        Me.LstDiametre.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.LstDiametre.LimitToList = True
        Me.LstDiametre.Location = New System.Drawing.Point(264, 125)
        Me.LstDiametre.MaxDropDownItems = 20
        Me.LstDiametre.Name = "LstDiametre"
        Me.LstDiametre.NullText = "-"
        Me.LstDiametre.Size = New System.Drawing.Size(69, 22)
        Me.LstDiametre.TabIndex = 18
        Me.LstDiametre.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.LstDiametre.ValueMember = "Diamètre"
        '
        'BdsTypeToCalibrage
        '
        Me.BdsTypeToCalibrage.DataMember = "TypeToCalibrage"
        Me.BdsTypeToCalibrage.DataSource = Me.BdsPrpObjectType
        '
        'BdsPrpObjectType
        '
        Me.BdsPrpObjectType.DataMember = "Prp_ObjectType"
        Me.BdsPrpObjectType.DataSource = Me.Ds_AcDatas
        '
        'Ds_AcDatas
        '
        Me.Ds_AcDatas.DataSetName = "DsAcDatas"
        Me.Ds_AcDatas.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'LstLongFin
        '
        Me.LstLongFin.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Appearance24.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        EditorButton1.Appearance = Appearance24
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.LstLongFin.ButtonsLeft.Add(EditorButton1)
        Me.LstLongFin.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstLongFin.HideSelection = False
        ValueListItem5.DataValue = 0
        ValueListItem5.DisplayText = "*Autre*"
        ValueListItem6.DataValue = 0.7R
        ValueListItem6.DisplayText = "Baignoire"
        ValueListItem7.DataValue = 1.5R
        ValueListItem7.DisplayText = "Bassin"
        ValueListItem8.DataValue = 1.5R
        ValueListItem8.DisplayText = "Batterie Murale"
        ValueListItem9.DataValue = 0.5R
        ValueListItem9.DisplayText = "Bidet"
        ValueListItem10.DataValue = 0.5R
        ValueListItem10.DisplayText = "Collecteur"
        ValueListItem11.DataValue = 0.6R
        ValueListItem11.DisplayText = "Cuisine"
        ValueListItem12.DataValue = 1.5R
        ValueListItem12.DisplayText = "Douche"
        ValueListItem13.DataValue = 0.6R
        ValueListItem13.DisplayText = "Lavabo"
        ValueListItem14.DataValue = 1.2R
        ValueListItem14.DisplayText = "M.a.l"
        ValueListItem15.DataValue = 1.5R
        ValueListItem15.DisplayText = "Wc"
        Me.LstLongFin.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15})
        Me.LstLongFin.LimitToList = True
        Me.LstLongFin.Location = New System.Drawing.Point(140, 30)
        Me.LstLongFin.MaxDropDownItems = 20
        Me.LstLongFin.Name = "LstLongFin"
        Me.LstLongFin.Nullable = False
        Me.LstLongFin.NullText = "Lavabo"
        Me.LstLongFin.Size = New System.Drawing.Size(124, 21)
        Me.LstLongFin.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.LstLongFin.TabIndex = 5
        Me.LstLongFin.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LstLongdépart
        '
        Me.LstLongdépart.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        EditorButton2.Appearance = Appearance25
        EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.LstLongdépart.ButtonsLeft.Add(EditorButton2)
        Me.LstLongdépart.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstLongdépart.HideSelection = False
        ValueListItem16.DataValue = 0
        ValueListItem16.DisplayText = "*Autre*"
        ValueListItem17.DataValue = 0.7R
        ValueListItem17.DisplayText = "Baignoire"
        ValueListItem18.DataValue = 1.5R
        ValueListItem18.DisplayText = "Bassin"
        ValueListItem19.DataValue = 1.5R
        ValueListItem19.DisplayText = "Batterie Murale"
        ValueListItem20.DataValue = 0.5R
        ValueListItem20.DisplayText = "Bidet"
        ValueListItem21.DataValue = 0.5R
        ValueListItem21.DisplayText = "Collecteur"
        ValueListItem22.DataValue = 0.6R
        ValueListItem22.DisplayText = "Cuisine"
        ValueListItem23.DataValue = 1.5R
        ValueListItem23.DisplayText = "Douche"
        ValueListItem24.DataValue = 0.6R
        ValueListItem24.DisplayText = "Lavabo"
        ValueListItem25.DataValue = 1.2R
        ValueListItem25.DisplayText = "M.a.l"
        ValueListItem26.DataValue = 1.5R
        ValueListItem26.DisplayText = "Wc"
        Me.LstLongdépart.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem16, ValueListItem17, ValueListItem18, ValueListItem19, ValueListItem20, ValueListItem21, ValueListItem22, ValueListItem23, ValueListItem24, ValueListItem25, ValueListItem26})
        Me.LstLongdépart.LimitToList = True
        Me.LstLongdépart.Location = New System.Drawing.Point(140, 6)
        Me.LstLongdépart.MaxDropDownItems = 20
        Me.LstLongdépart.Name = "LstLongdépart"
        Me.LstLongdépart.Nullable = False
        Me.LstLongdépart.NullText = "Collecteur"
        Me.LstLongdépart.Size = New System.Drawing.Size(124, 21)
        Me.LstLongdépart.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.LstLongdépart.TabIndex = 1
        Me.LstLongdépart.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'OptHoldValues
        '
        Me.OptHoldValues.BackColor = System.Drawing.Color.Transparent
        Me.OptHoldValues.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OptHoldValues.Location = New System.Drawing.Point(3, 150)
        Me.OptHoldValues.Name = "OptHoldValues"
        Me.OptHoldValues.Size = New System.Drawing.Size(273, 15)
        Me.OptHoldValues.TabIndex = 20
        Me.OptHoldValues.TabStop = False
        Me.OptHoldValues.Text = "Rappeler les dernières valeurs"
        Me.OptHoldValues.UseVisualStyleBackColor = False
        '
        'ChpLongTotal
        '
        Me.ChpLongTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChpLongTotal.Cursor = System.Windows.Forms.Cursors.No
        Me.ChpLongTotal.CustomNumFormat = "{0:0.00}"
        Me.ChpLongTotal.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLongTotal.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpLongTotal.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpLongTotal.FileFolder = Nothing
        Me.ChpLongTotal.Format = GaldaNex.TextBoxPlus.FormatType.WithDecimals
        Me.ChpLongTotal.FormatNumType = GaldaNex.TextBoxPlus.NumType.Double
        Me.ChpLongTotal.FullfilePath = Nothing
        Me.ChpLongTotal.FullFolderPath = Nothing
        Me.ChpLongTotal.Location = New System.Drawing.Point(264, 78)
        Me.ChpLongTotal.Name = "ChpLongTotal"
        Me.ChpLongTotal.PrefixFolder = Nothing
        Me.ChpLongTotal.PrefixFolderName = Nothing
        Me.ChpLongTotal.ReadOnly = True
        Me.ChpLongTotal.ReadOnlyBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChpLongTotal.Size = New System.Drawing.Size(69, 20)
        Me.ChpLongTotal.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLongTotal.TabIndex = 12
        Me.ChpLongTotal.TabStop = False
        Me.ChpLongTotal.Text = "0.00"
        Me.ChpLongTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLongTotal.TextHold = "0.00"
        Me.ChpLongTotal.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'LblLongTotalUnit
        '
        Me.LblLongTotalUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongTotalUnit.Location = New System.Drawing.Point(336, 81)
        Me.LblLongTotalUnit.Name = "LblLongTotalUnit"
        Me.LblLongTotalUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongTotalUnit.TabIndex = 13
        Me.LblLongTotalUnit.Text = "[m]"
        '
        'LblLongTotal
        '
        Me.LblLongTotal.BackColor = System.Drawing.Color.Transparent
        Me.LblLongTotal.Location = New System.Drawing.Point(6, 81)
        Me.LblLongTotal.Name = "LblLongTotal"
        Me.LblLongTotal.Size = New System.Drawing.Size(156, 15)
        Me.LblLongTotal.TabIndex = 11
        Me.LblLongTotal.Text = "Longueur Totale"
        '
        'ChpUR
        '
        Me.ChpUR.BackColor = System.Drawing.SystemColors.Window
        Me.ChpUR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChpUR.CustomNumFormat = ""
        Me.ChpUR.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpUR.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChpUR.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpUR.FileFolder = Nothing
        Me.ChpUR.Format = GaldaNex.TextBoxPlus.FormatType.WithDecimals
        Me.ChpUR.FormatNumType = GaldaNex.TextBoxPlus.NumType.[Integer]
        Me.ChpUR.FullfilePath = Nothing
        Me.ChpUR.FullFolderPath = Nothing
        Me.ChpUR.Location = New System.Drawing.Point(264, 102)
        Me.ChpUR.Name = "ChpUR"
        Me.ChpUR.PrefixFolder = Nothing
        Me.ChpUR.PrefixFolderName = Nothing
        Me.ChpUR.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpUR.Size = New System.Drawing.Size(69, 20)
        Me.ChpUR.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpUR.TabIndex = 15
        Me.ChpUR.Text = "0"
        Me.ChpUR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpUR.TextHold = "0"
        Me.ChpUR.Value = CType(0, Object)
        '
        'ChpLongHorizontal
        '
        Me.ChpLongHorizontal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChpLongHorizontal.Cursor = System.Windows.Forms.Cursors.No
        Me.ChpLongHorizontal.CustomNumFormat = "{0:0.00}"
        Me.ChpLongHorizontal.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLongHorizontal.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpLongHorizontal.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpLongHorizontal.FileFolder = Nothing
        Me.ChpLongHorizontal.Format = GaldaNex.TextBoxPlus.FormatType.WithDecimals
        Me.ChpLongHorizontal.FormatNumType = GaldaNex.TextBoxPlus.NumType.Double
        Me.ChpLongHorizontal.FullfilePath = Nothing
        Me.ChpLongHorizontal.FullFolderPath = Nothing
        Me.ChpLongHorizontal.Location = New System.Drawing.Point(264, 54)
        Me.ChpLongHorizontal.Name = "ChpLongHorizontal"
        Me.ChpLongHorizontal.PrefixFolder = Nothing
        Me.ChpLongHorizontal.PrefixFolderName = Nothing
        Me.ChpLongHorizontal.ReadOnly = True
        Me.ChpLongHorizontal.ReadOnlyBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChpLongHorizontal.Size = New System.Drawing.Size(69, 20)
        Me.ChpLongHorizontal.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLongHorizontal.TabIndex = 9
        Me.ChpLongHorizontal.TabStop = False
        Me.ChpLongHorizontal.Text = "0.00"
        Me.ChpLongHorizontal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLongHorizontal.TextHold = "0.00"
        Me.ChpLongHorizontal.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'ChpLongFin
        '
        Me.ChpLongFin.BackColor = System.Drawing.SystemColors.Window
        Me.ChpLongFin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChpLongFin.CustomNumFormat = "{0:0.00}"
        Me.ChpLongFin.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLongFin.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChpLongFin.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpLongFin.FileFolder = Nothing
        Me.ChpLongFin.Format = GaldaNex.TextBoxPlus.FormatType.WithDecimals
        Me.ChpLongFin.FormatNumType = GaldaNex.TextBoxPlus.NumType.Double
        Me.ChpLongFin.FullfilePath = Nothing
        Me.ChpLongFin.FullFolderPath = Nothing
        Me.ChpLongFin.Location = New System.Drawing.Point(264, 30)
        Me.ChpLongFin.Name = "ChpLongFin"
        Me.ChpLongFin.PrefixFolder = Nothing
        Me.ChpLongFin.PrefixFolderName = Nothing
        Me.ChpLongFin.ReadOnlyBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChpLongFin.Size = New System.Drawing.Size(69, 20)
        Me.ChpLongFin.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLongFin.TabIndex = 6
        Me.ChpLongFin.Text = "0.00"
        Me.ChpLongFin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLongFin.TextHold = "0.00"
        Me.ChpLongFin.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'ChpLongdépart
        '
        Me.ChpLongdépart.BackColor = System.Drawing.SystemColors.Window
        Me.ChpLongdépart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChpLongdépart.CustomNumFormat = "{0:0.00}"
        Me.ChpLongdépart.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLongdépart.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChpLongdépart.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpLongdépart.FileFolder = Nothing
        Me.ChpLongdépart.Format = GaldaNex.TextBoxPlus.FormatType.WithDecimals
        Me.ChpLongdépart.FormatNumType = GaldaNex.TextBoxPlus.NumType.Double
        Me.ChpLongdépart.FullfilePath = Nothing
        Me.ChpLongdépart.FullFolderPath = Nothing
        Me.ChpLongdépart.Location = New System.Drawing.Point(264, 6)
        Me.ChpLongdépart.Name = "ChpLongdépart"
        Me.ChpLongdépart.PrefixFolder = Nothing
        Me.ChpLongdépart.PrefixFolderName = Nothing
        Me.ChpLongdépart.ReadOnlyBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChpLongdépart.Size = New System.Drawing.Size(69, 20)
        Me.ChpLongdépart.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLongdépart.TabIndex = 2
        Me.ChpLongdépart.Text = "0.00"
        Me.ChpLongdépart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLongdépart.TextHold = "0.00"
        Me.ChpLongdépart.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'LblDiamètreUnit
        '
        Me.LblDiamètreUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblDiamètreUnit.Location = New System.Drawing.Point(336, 129)
        Me.LblDiamètreUnit.Name = "LblDiamètreUnit"
        Me.LblDiamètreUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblDiamètreUnit.TabIndex = 19
        Me.LblDiamètreUnit.Text = "[mm]"
        '
        'LblDiamètre
        '
        Me.LblDiamètre.BackColor = System.Drawing.Color.Transparent
        Me.LblDiamètre.Location = New System.Drawing.Point(6, 129)
        Me.LblDiamètre.Name = "LblDiamètre"
        Me.LblDiamètre.Size = New System.Drawing.Size(255, 15)
        Me.LblDiamètre.TabIndex = 17
        Me.LblDiamètre.Text = "Diamètre extérieur"
        '
        'LblURUnit
        '
        Me.LblURUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblURUnit.Location = New System.Drawing.Point(336, 105)
        Me.LblURUnit.Name = "LblURUnit"
        Me.LblURUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblURUnit.TabIndex = 16
        Me.LblURUnit.Text = "[UR]"
        '
        'LblUR
        '
        Me.LblUR.BackColor = System.Drawing.Color.Transparent
        Me.LblUR.Location = New System.Drawing.Point(6, 105)
        Me.LblUR.Name = "LblUR"
        Me.LblUR.Size = New System.Drawing.Size(156, 15)
        Me.LblUR.TabIndex = 14
        Me.LblUR.Text = "Unité de Raccordement"
        '
        'LblLongHorizontalUnit
        '
        Me.LblLongHorizontalUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongHorizontalUnit.Location = New System.Drawing.Point(336, 57)
        Me.LblLongHorizontalUnit.Name = "LblLongHorizontalUnit"
        Me.LblLongHorizontalUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongHorizontalUnit.TabIndex = 10
        Me.LblLongHorizontalUnit.Text = "[m]"
        '
        'LblLongHorizontal
        '
        Me.LblLongHorizontal.BackColor = System.Drawing.Color.Transparent
        Me.LblLongHorizontal.Location = New System.Drawing.Point(6, 57)
        Me.LblLongHorizontal.Name = "LblLongHorizontal"
        Me.LblLongHorizontal.Size = New System.Drawing.Size(156, 15)
        Me.LblLongHorizontal.TabIndex = 8
        Me.LblLongHorizontal.Text = "Longueur Horizontal"
        '
        'LblLongFinUnit
        '
        Me.LblLongFinUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongFinUnit.Location = New System.Drawing.Point(336, 33)
        Me.LblLongFinUnit.Name = "LblLongFinUnit"
        Me.LblLongFinUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongFinUnit.TabIndex = 7
        Me.LblLongFinUnit.Text = "[m]"
        '
        'LblLongFin
        '
        Me.LblLongFin.BackColor = System.Drawing.Color.Transparent
        Me.LblLongFin.Location = New System.Drawing.Point(6, 33)
        Me.LblLongFin.Name = "LblLongFin"
        Me.LblLongFin.Size = New System.Drawing.Size(156, 15)
        Me.LblLongFin.TabIndex = 4
        Me.LblLongFin.Text = "Longueur de Fin"
        '
        'LblLongdépartUnit
        '
        Me.LblLongdépartUnit.BackColor = System.Drawing.Color.Transparent
        Me.LblLongdépartUnit.Location = New System.Drawing.Point(336, 9)
        Me.LblLongdépartUnit.Name = "LblLongdépartUnit"
        Me.LblLongdépartUnit.Size = New System.Drawing.Size(39, 15)
        Me.LblLongdépartUnit.TabIndex = 3
        Me.LblLongdépartUnit.Text = "[m]"
        '
        'LblLongdépart
        '
        Me.LblLongdépart.BackColor = System.Drawing.Color.Transparent
        Me.LblLongdépart.Location = New System.Drawing.Point(6, 9)
        Me.LblLongdépart.Name = "LblLongdépart"
        Me.LblLongdépart.Size = New System.Drawing.Size(156, 15)
        Me.LblLongdépart.TabIndex = 0
        Me.LblLongdépart.Text = "Longueur de départ"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel3.Location = New System.Drawing.Point(2, 31)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Padding = New System.Drawing.Size(10, 0)
        Me.UltraLabel3.Size = New System.Drawing.Size(384, 30)
        Me.UltraLabel3.TabIndex = 5
        '
        'LblObjectType
        '
        Me.LblObjectType.BackColor = System.Drawing.Color.Transparent
        Me.LblObjectType.Location = New System.Drawing.Point(1, 3)
        Me.LblObjectType.Name = "LblObjectType"
        Me.LblObjectType.Size = New System.Drawing.Size(115, 22)
        Me.LblObjectType.TabIndex = 4
        Me.LblObjectType.Text = "Type d'objet"
        Me.LblObjectType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbObjectType
        '
        Me.CbObjectType.AllowNull = Infragistics.Win.DefaultableBoolean.[True]
        Appearance26.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        EditorButton3.Appearance = Appearance26
        EditorButton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CbObjectType.ButtonsLeft.Add(EditorButton3)
        Me.CbObjectType.DataSource = Me.BdsPrpObjectType
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance27.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbObjectType.DisplayLayout.Appearance = Appearance27
        Me.CbObjectType.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn22.Header.VisiblePosition = 0
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn3.Hidden = True
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn4.Hidden = True
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn5.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 4
        UltraGridColumn15.Hidden = True
        UltraGridColumn24.Header.VisiblePosition = 5
        UltraGridColumn24.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 6
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn22, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn15, UltraGridColumn24, UltraGridColumn23})
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraGridBand2.Override.RowAlternateAppearance = Appearance28
        UltraGridColumn18.Header.VisiblePosition = 0
        UltraGridColumn25.Header.VisiblePosition = 1
        UltraGridColumn21.Header.VisiblePosition = 2
        UltraGridColumn17.Header.VisiblePosition = 3
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn18, UltraGridColumn25, UltraGridColumn21, UltraGridColumn17})
        Me.CbObjectType.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.CbObjectType.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.CbObjectType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbObjectType.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance29.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance29.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.BorderColor = System.Drawing.SystemColors.Window
        Me.CbObjectType.DisplayLayout.GroupByBox.Appearance = Appearance29
        Appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbObjectType.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance30
        Me.CbObjectType.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance31.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance31.BackColor2 = System.Drawing.SystemColors.Control
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance31.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbObjectType.DisplayLayout.GroupByBox.PromptAppearance = Appearance31
        Me.CbObjectType.DisplayLayout.MaxColScrollRegions = 1
        Me.CbObjectType.DisplayLayout.MaxRowScrollRegions = 1
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Appearance32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbObjectType.DisplayLayout.Override.ActiveCellAppearance = Appearance32
        Appearance33.BackColor = System.Drawing.SystemColors.Highlight
        Appearance33.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbObjectType.DisplayLayout.Override.ActiveRowAppearance = Appearance33
        Me.CbObjectType.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.CbObjectType.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbObjectType.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbObjectType.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbObjectType.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance34.BackColor = System.Drawing.SystemColors.Window
        Me.CbObjectType.DisplayLayout.Override.CardAreaAppearance = Appearance34
        Appearance35.BorderColor = System.Drawing.Color.Silver
        Appearance35.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbObjectType.DisplayLayout.Override.CellAppearance = Appearance35
        Me.CbObjectType.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CbObjectType.DisplayLayout.Override.CellPadding = 0
        Appearance36.BackColor = System.Drawing.SystemColors.Control
        Appearance36.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance36.BorderColor = System.Drawing.SystemColors.Window
        Me.CbObjectType.DisplayLayout.Override.GroupByRowAppearance = Appearance36
        Appearance37.TextHAlignAsString = "Left"
        Me.CbObjectType.DisplayLayout.Override.HeaderAppearance = Appearance37
        Me.CbObjectType.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CbObjectType.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance38.BackColor = System.Drawing.SystemColors.Window
        Appearance38.BorderColor = System.Drawing.Color.Silver
        Appearance38.TextVAlignAsString = "Middle"
        Me.CbObjectType.DisplayLayout.Override.RowAppearance = Appearance38
        Me.CbObjectType.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbObjectType.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.CbObjectType.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.CbObjectType.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance39.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbObjectType.DisplayLayout.Override.TemplateAddRowAppearance = Appearance39
        Me.CbObjectType.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbObjectType.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbObjectType.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.CbObjectType.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbObjectType.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CbObjectType.DisplayMember = "TypeName"
        Me.CbObjectType.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbObjectType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbObjectType.LimitToList = True
        Me.CbObjectType.Location = New System.Drawing.Point(124, 6)
        Me.CbObjectType.MaxDropDownItems = 15
        Me.CbObjectType.Name = "CbObjectType"
        Me.CbObjectType.NullText = "- Aucun -"
        Me.CbObjectType.Size = New System.Drawing.Size(262, 22)
        Me.CbObjectType.SyncWithCurrencyManager = True
        Me.CbObjectType.TabIndex = 11
        Me.CbObjectType.TabStop = False
        Me.CbObjectType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbObjectType.ValueMember = "TypeName"
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 484)
        Me.StatusBar.Name = "StatusBar"
        StatusBarPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        StatusBarPanel1.Key = "Tarif"
        StatusBarPanel1.MinWidth = 100
        StatusBarPanel1.Width = 200
        StatusBarPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        StatusBarPanel2.Key = "NoArticle"
        StatusBarPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {StatusBarPanel1, StatusBarPanel2})
        Me.StatusBar.ShowToolTips = False
        Me.StatusBar.Size = New System.Drawing.Size(391, 23)
        Me.StatusBar.TabIndex = 12
        Me.StatusBar.Text = "StatusBar"
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2003
        '
        'CFObjProperties
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(391, 507)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.CbObjectType)
        Me.Controls.Add(Me.LblObjectType)
        Me.Controls.Add(Me.BtnRemoveUR)
        Me.Controls.Add(Me.OptIdemLayer)
        Me.Controls.Add(Me.BtnAddUR)
        Me.Controls.Add(Me.GrpEtiquette)
        Me.Controls.Add(Me.LblRemarque)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.GrpProperties)
        Me.Controls.Add(Me.UltraLabel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "CFObjProperties"
        Me.Text = "Propriétés d'Objets"
        CType(Me.GrpEtiquette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpEtiquette.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.LstDiamètre_ETI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstUR_ETI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpProperties.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.PerformLayout()
        CType(Me.LstDiametre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTypeToCalibrage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsPrpObjectType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcDatas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLongFin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLongdépart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbObjectType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnRemoveUR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptIdemLayer As System.Windows.Forms.CheckBox
    Friend WithEvents BtnAddUR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpEtiquette As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents LstDiamètre_ETI As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LstUR_ETI As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblUR_ETI As System.Windows.Forms.Label
    Friend WithEvents LblDiamètre_ETI As System.Windows.Forms.Label
    Friend WithEvents ChpPrefixe_ETI As GaldaNex.TextBoxPlus
    Friend WithEvents LblPrefix_ETI As System.Windows.Forms.Label
    Friend WithEvents LblRemarque As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpProperties As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel2 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents LstLongFin As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LstLongdépart As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptHoldValues As System.Windows.Forms.CheckBox
    Friend WithEvents ChpLongTotal As GaldaNex.TextBoxPlus
    Friend WithEvents LblLongTotalUnit As System.Windows.Forms.Label
    Friend WithEvents LblLongTotal As System.Windows.Forms.Label
    Friend WithEvents ChpUR As GaldaNex.TextBoxPlus
    Friend WithEvents ChpLongHorizontal As GaldaNex.TextBoxPlus
    Friend WithEvents ChpLongFin As GaldaNex.TextBoxPlus
    Friend WithEvents ChpLongdépart As GaldaNex.TextBoxPlus
    Friend WithEvents LblDiamètreUnit As System.Windows.Forms.Label
    Friend WithEvents LblDiamètre As System.Windows.Forms.Label
    Friend WithEvents LblURUnit As System.Windows.Forms.Label
    Friend WithEvents LblUR As System.Windows.Forms.Label
    Friend WithEvents LblLongHorizontalUnit As System.Windows.Forms.Label
    Friend WithEvents LblLongHorizontal As System.Windows.Forms.Label
    Friend WithEvents LblLongFinUnit As System.Windows.Forms.Label
    Friend WithEvents LblLongFin As System.Windows.Forms.Label
    Friend WithEvents LblLongdépartUnit As System.Windows.Forms.Label
    Friend WithEvents LblLongdépart As System.Windows.Forms.Label
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents LstDiametre As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents LblObjectType As System.Windows.Forms.Label
    Friend WithEvents CbObjectType As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Ds_AcDatas As TelreNex.DsAcDatas
    Friend WithEvents Ds_Catalogue As TelreNex.DsCatalogue
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents BdsTypeToCalibrage As System.Windows.Forms.BindingSource
    Friend WithEvents BdsPrpObjectType As System.Windows.Forms.BindingSource

End Class
End Namespace
