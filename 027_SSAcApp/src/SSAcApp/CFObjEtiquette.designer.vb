Namespace SSAcApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFObjEtiquette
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem25 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem26 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem27 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem28 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem29 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem30 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem31 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem32 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem33 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem34 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem35 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem36 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem37 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem38 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem39 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim GenCursor As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFObjEtiquette))
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.GrpProperties = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.ChpLandingGap = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ChpDoglegLength = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ChpArrowSize = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ChpTextHeight = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.LblDoglegLength = New System.Windows.Forms.Label()
        Me.LblLandingGap = New System.Windows.Forms.Label()
        Me.LblArrowSize = New System.Windows.Forms.Label()
        Me.LblTextHeight = New System.Windows.Forms.Label()
        Me.LstFrame = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblFrame = New System.Windows.Forms.Label()
        Me.LstLayer = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblCalque = New System.Windows.Forms.Label()
        Me.LstCache = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblCache = New System.Windows.Forms.Label()
        Me.LstTypeLine = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblTypeLine = New System.Windows.Forms.Label()
        Me.LstColor = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblColor = New System.Windows.Forms.Label()
        Me.LstLineType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblLineType = New System.Windows.Forms.Label()
        Me.TextBoxPlus2 = New GaldaNex.TextBoxPlus()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxPlus3 = New GaldaNex.TextBoxPlus()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UltraComboEditor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.UltraComboEditor2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UltraComboEditor3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.UltraComboEditor4 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.UltraComboEditor5 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.UltraComboEditor6 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxPlus4 = New GaldaNex.TextBoxPlus()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxPlus5 = New GaldaNex.TextBoxPlus()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.UltraComboEditor7 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.UltraComboEditor8 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.UltraComboEditor9 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.UltraComboEditor10 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.UltraComboEditor11 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.UltraComboEditor12 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label17 = New System.Windows.Forms.Label()
        CType(Me.GrpProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpProperties.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
        CType(Me.ChpLandingGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDoglegLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpArrowSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpTextHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstCache, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstTypeLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLineType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 283)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(221, 283)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAppliquer.Location = New System.Drawing.Point(119, 283)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "&Appliquer"
        '
        'GrpProperties
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.GrpProperties.ContentAreaAppearance = Appearance1
        Me.GrpProperties.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.GrpProperties.Cursor = System.Windows.Forms.Cursors.Default
        Me.GrpProperties.ExpandedSize = New System.Drawing.Size(320, 200)
        Me.GrpProperties.Location = New System.Drawing.Point(5, 5)
        Me.GrpProperties.Name = "GrpProperties"
        Me.GrpProperties.Size = New System.Drawing.Size(312, 272)
        Me.GrpProperties.TabIndex = 3
        Me.GrpProperties.Text = " Général"
        Me.GrpProperties.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GrpProperties.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpLandingGap)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpDoglegLength)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpArrowSize)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.ChpTextHeight)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblDoglegLength)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLandingGap)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblArrowSize)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblTextHeight)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LstFrame)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblFrame)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LstLayer)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblCalque)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LstCache)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblCache)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LstTypeLine)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblTypeLine)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LstColor)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblColor)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LstLineType)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.LblLineType)
        Me.UltraExpandableGroupBoxPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(2, 22)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(308, 248)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        '
        'ChpLandingGap
        '
        Me.ChpLandingGap.Location = New System.Drawing.Point(165, 221)
        Me.ChpLandingGap.MaskInput = "nnnn"
        Me.ChpLandingGap.Name = "ChpLandingGap"
        Me.ChpLandingGap.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpLandingGap.Size = New System.Drawing.Size(138, 21)
        Me.ChpLandingGap.TabIndex = 19
        Me.ChpLandingGap.Value = 75
        '
        'ChpDoglegLength
        '
        Me.ChpDoglegLength.Location = New System.Drawing.Point(165, 198)
        Me.ChpDoglegLength.MaskInput = "nnnn"
        Me.ChpDoglegLength.Name = "ChpDoglegLength"
        Me.ChpDoglegLength.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpDoglegLength.Size = New System.Drawing.Size(138, 21)
        Me.ChpDoglegLength.TabIndex = 17
        Me.ChpDoglegLength.Value = 50
        '
        'ChpArrowSize
        '
        Me.ChpArrowSize.Location = New System.Drawing.Point(165, 174)
        Me.ChpArrowSize.MaskInput = "nnnn"
        Me.ChpArrowSize.Name = "ChpArrowSize"
        Me.ChpArrowSize.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpArrowSize.Size = New System.Drawing.Size(138, 21)
        Me.ChpArrowSize.TabIndex = 15
        Me.ChpArrowSize.Value = 25
        '
        'ChpTextHeight
        '
        Me.ChpTextHeight.Location = New System.Drawing.Point(165, 150)
        Me.ChpTextHeight.MaskInput = "nnnn"
        Me.ChpTextHeight.Name = "ChpTextHeight"
        Me.ChpTextHeight.NullText = "75"
        Me.ChpTextHeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpTextHeight.Size = New System.Drawing.Size(138, 21)
        Me.ChpTextHeight.TabIndex = 13
        Me.ChpTextHeight.Value = 75
        '
        'LblDoglegLength
        '
        Me.LblDoglegLength.BackColor = System.Drawing.Color.Transparent
        Me.LblDoglegLength.Location = New System.Drawing.Point(6, 201)
        Me.LblDoglegLength.Name = "LblDoglegLength"
        Me.LblDoglegLength.Size = New System.Drawing.Size(135, 22)
        Me.LblDoglegLength.TabIndex = 16
        Me.LblDoglegLength.Text = "Distance ligne de guidage"
        '
        'LblLandingGap
        '
        Me.LblLandingGap.BackColor = System.Drawing.Color.Transparent
        Me.LblLandingGap.Location = New System.Drawing.Point(6, 225)
        Me.LblLandingGap.Name = "LblLandingGap"
        Me.LblLandingGap.Size = New System.Drawing.Size(135, 22)
        Me.LblLandingGap.TabIndex = 18
        Me.LblLandingGap.Text = "Espace ligne de guidage"
        '
        'LblArrowSize
        '
        Me.LblArrowSize.BackColor = System.Drawing.Color.Transparent
        Me.LblArrowSize.Location = New System.Drawing.Point(6, 177)
        Me.LblArrowSize.Name = "LblArrowSize"
        Me.LblArrowSize.Size = New System.Drawing.Size(135, 20)
        Me.LblArrowSize.TabIndex = 14
        Me.LblArrowSize.Text = "Taille de la flèche"
        '
        'LblTextHeight
        '
        Me.LblTextHeight.BackColor = System.Drawing.Color.Transparent
        Me.LblTextHeight.Location = New System.Drawing.Point(6, 153)
        Me.LblTextHeight.Name = "LblTextHeight"
        Me.LblTextHeight.Size = New System.Drawing.Size(135, 20)
        Me.LblTextHeight.TabIndex = 12
        Me.LblTextHeight.Text = "Hauteur du Texte"
        '
        'LstFrame
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.LstFrame.Appearance = Appearance2
        Me.LstFrame.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.LstFrame.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.LstFrame.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstFrame.HideSelection = False
        ValueListItem1.DataValue = CType(False, Object)
        ValueListItem1.DisplayText = "Non"
        ValueListItem2.DataValue = CType(True, Object)
        ValueListItem2.DisplayText = "Oui"
        Me.LstFrame.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.LstFrame.LimitToList = True
        Me.LstFrame.Location = New System.Drawing.Point(165, 126)
        Me.LstFrame.MaxDropDownItems = 2
        Me.LstFrame.Name = "LstFrame"
        Me.LstFrame.Nullable = False
        Me.LstFrame.NullText = "Oui"
        Me.LstFrame.Size = New System.Drawing.Size(138, 21)
        Me.LstFrame.TabIndex = 11
        Me.LstFrame.Text = "Oui"
        '
        'LblFrame
        '
        Me.LblFrame.BackColor = System.Drawing.Color.Transparent
        Me.LblFrame.Location = New System.Drawing.Point(6, 129)
        Me.LblFrame.Name = "LblFrame"
        Me.LblFrame.Size = New System.Drawing.Size(135, 20)
        Me.LblFrame.TabIndex = 10
        Me.LblFrame.Text = "Texte encadré"
        '
        'LstLayer
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.LstLayer.Appearance = Appearance3
        Me.LstLayer.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.LstLayer.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.LstLayer.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstLayer.HideSelection = False
        ValueListItem3.DataValue = CType(0, Object)
        ValueListItem3.DisplayText = "Courant"
        ValueListItem4.DataValue = CType(1, Object)
        ValueListItem4.DisplayText = "de l'Objet"
        Me.LstLayer.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4})
        Me.LstLayer.LimitToList = True
        Me.LstLayer.Location = New System.Drawing.Point(165, 6)
        Me.LstLayer.MaxDropDownItems = 2
        Me.LstLayer.Name = "LstLayer"
        Me.LstLayer.Nullable = False
        Me.LstLayer.NullText = "Courant"
        Me.LstLayer.Size = New System.Drawing.Size(138, 21)
        Me.LstLayer.TabIndex = 1
        Me.LstLayer.Text = "Courant"
        '
        'LblCalque
        '
        Me.LblCalque.BackColor = System.Drawing.Color.Transparent
        Me.LblCalque.Location = New System.Drawing.Point(6, 9)
        Me.LblCalque.Name = "LblCalque"
        Me.LblCalque.Size = New System.Drawing.Size(135, 20)
        Me.LblCalque.TabIndex = 0
        Me.LblCalque.Text = "Calque"
        '
        'LstCache
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.LstCache.Appearance = Appearance4
        Me.LstCache.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.LstCache.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.LstCache.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstCache.HideSelection = False
        ValueListItem5.DataValue = CType(False, Object)
        ValueListItem5.DisplayText = "Non"
        ValueListItem6.DataValue = CType(True, Object)
        ValueListItem6.DisplayText = "Oui"
        Me.LstCache.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem5, ValueListItem6})
        Me.LstCache.LimitToList = True
        Me.LstCache.Location = New System.Drawing.Point(165, 102)
        Me.LstCache.MaxDropDownItems = 2
        Me.LstCache.Name = "LstCache"
        Me.LstCache.Nullable = False
        Me.LstCache.NullText = "Oui"
        Me.LstCache.Size = New System.Drawing.Size(138, 21)
        Me.LstCache.TabIndex = 9
        Me.LstCache.Text = "Oui"
        '
        'LblCache
        '
        Me.LblCache.BackColor = System.Drawing.Color.Transparent
        Me.LblCache.Location = New System.Drawing.Point(6, 105)
        Me.LblCache.Name = "LblCache"
        Me.LblCache.Size = New System.Drawing.Size(135, 20)
        Me.LblCache.TabIndex = 8
        Me.LblCache.Text = "Masque d'arrière plan"
        '
        'LstTypeLine
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.LstTypeLine.Appearance = Appearance5
        Me.LstTypeLine.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.LstTypeLine.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.LstTypeLine.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstTypeLine.HideSelection = False
        ValueListItem7.DataValue = CType(False, Object)
        ValueListItem7.DisplayText = "Ligne"
        ValueListItem8.DataValue = CType(True, Object)
        ValueListItem8.DisplayText = "Spline"
        Me.LstTypeLine.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem7, ValueListItem8})
        Me.LstTypeLine.LimitToList = True
        Me.LstTypeLine.Location = New System.Drawing.Point(165, 78)
        Me.LstTypeLine.MaxDropDownItems = 2
        Me.LstTypeLine.Name = "LstTypeLine"
        Me.LstTypeLine.Nullable = False
        Me.LstTypeLine.NullText = "Ligne"
        Me.LstTypeLine.Size = New System.Drawing.Size(138, 21)
        Me.LstTypeLine.TabIndex = 7
        Me.LstTypeLine.Text = "Ligne"
        '
        'LblTypeLine
        '
        Me.LblTypeLine.BackColor = System.Drawing.Color.Transparent
        Me.LblTypeLine.Location = New System.Drawing.Point(6, 81)
        Me.LblTypeLine.Name = "LblTypeLine"
        Me.LblTypeLine.Size = New System.Drawing.Size(135, 20)
        Me.LblTypeLine.TabIndex = 6
        Me.LblTypeLine.Text = "Ligne / Spline"
        '
        'LstColor
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.LstColor.Appearance = Appearance6
        Me.LstColor.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.LstColor.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.LstColor.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstColor.HideSelection = False
        ValueListItem9.DataValue = CType(0, Object)
        ValueListItem9.DisplayText = "DuCalque"
        ValueListItem10.DataValue = CType(1, Object)
        ValueListItem10.DisplayText = "de l'Objet"
        Me.LstColor.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem9, ValueListItem10})
        Me.LstColor.LimitToList = True
        Me.LstColor.Location = New System.Drawing.Point(165, 54)
        Me.LstColor.MaxDropDownItems = 3
        Me.LstColor.Name = "LstColor"
        Me.LstColor.Nullable = False
        Me.LstColor.NullText = "de l'Objet"
        Me.LstColor.Size = New System.Drawing.Size(138, 21)
        Me.LstColor.TabIndex = 5
        Me.LstColor.Text = "de l'Objet"
        '
        'LblColor
        '
        Me.LblColor.BackColor = System.Drawing.Color.Transparent
        Me.LblColor.Location = New System.Drawing.Point(6, 57)
        Me.LblColor.Name = "LblColor"
        Me.LblColor.Size = New System.Drawing.Size(135, 20)
        Me.LblColor.TabIndex = 4
        Me.LblColor.Text = "Couleur"
        '
        'LstLineType
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.LstLineType.Appearance = Appearance7
        Me.LstLineType.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.LstLineType.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.LstLineType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstLineType.HideSelection = False
        ValueListItem11.DataValue = CType(0, Object)
        ValueListItem11.DisplayText = "DuCalque"
        ValueListItem12.DataValue = CType(1, Object)
        ValueListItem12.DisplayText = "Continu"
        ValueListItem13.DataValue = CType(2, Object)
        ValueListItem13.DisplayText = "de l'Objet"
        Me.LstLineType.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem11, ValueListItem12, ValueListItem13})
        Me.LstLineType.LimitToList = True
        Me.LstLineType.Location = New System.Drawing.Point(165, 30)
        Me.LstLineType.MaxDropDownItems = 3
        Me.LstLineType.Name = "LstLineType"
        Me.LstLineType.Nullable = False
        Me.LstLineType.NullText = "Continu"
        Me.LstLineType.Size = New System.Drawing.Size(138, 21)
        Me.LstLineType.TabIndex = 3
        Me.LstLineType.Text = "Continu"
        '
        'LblLineType
        '
        Me.LblLineType.BackColor = System.Drawing.Color.Transparent
        Me.LblLineType.Location = New System.Drawing.Point(6, 33)
        Me.LblLineType.Name = "LblLineType"
        Me.LblLineType.Size = New System.Drawing.Size(135, 20)
        Me.LblLineType.TabIndex = 2
        Me.LblLineType.Text = "Type de Ligne"
        '
        'TextBoxPlus2
        '
        Me.TextBoxPlus2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxPlus2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxPlus2.CustomNumFormat = ""
        Me.TextBoxPlus2.EnabledBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus2.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxPlus2.EnterForeColor = System.Drawing.Color.Empty
        Me.TextBoxPlus2.FileFolder = Nothing
        Me.TextBoxPlus2.Format = GaldaNex.TextBoxPlus.FormatType.EnterLeave
        Me.TextBoxPlus2.FormatNumType = GaldaNex.TextBoxPlus.NumType.Reel
        Me.TextBoxPlus2.FullfilePath = Nothing
        Me.TextBoxPlus2.FullFolderPath = Nothing
        Me.TextBoxPlus2.Location = New System.Drawing.Point(165, 176)
        Me.TextBoxPlus2.Name = "TextBoxPlus2"
        Me.TextBoxPlus2.PrefixFolder = Nothing
        Me.TextBoxPlus2.PrefixFolderName = Nothing
        Me.TextBoxPlus2.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus2.Size = New System.Drawing.Size(138, 20)
        Me.TextBoxPlus2.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.TextBoxPlus2.TabIndex = 18
        Me.TextBoxPlus2.Text = "75"
        Me.TextBoxPlus2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPlus2.TextHold = "75"
        Me.TextBoxPlus2.Value = 75
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(6, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 15)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Hauteur du Texte"
        '
        'TextBoxPlus3
        '
        Me.TextBoxPlus3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxPlus3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxPlus3.CustomNumFormat = ""
        Me.TextBoxPlus3.EnabledBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus3.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxPlus3.EnterForeColor = System.Drawing.Color.Empty
        Me.TextBoxPlus3.FileFolder = Nothing
        Me.TextBoxPlus3.Format = GaldaNex.TextBoxPlus.FormatType.EnterLeave
        Me.TextBoxPlus3.FormatNumType = GaldaNex.TextBoxPlus.NumType.Reel
        Me.TextBoxPlus3.FullfilePath = Nothing
        Me.TextBoxPlus3.FullFolderPath = Nothing
        Me.TextBoxPlus3.Location = New System.Drawing.Point(165, 150)
        Me.TextBoxPlus3.Name = "TextBoxPlus3"
        Me.TextBoxPlus3.PrefixFolder = Nothing
        Me.TextBoxPlus3.PrefixFolderName = Nothing
        Me.TextBoxPlus3.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus3.Size = New System.Drawing.Size(138, 20)
        Me.TextBoxPlus3.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.TextBoxPlus3.TabIndex = 16
        Me.TextBoxPlus3.Text = "75"
        Me.TextBoxPlus3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPlus3.TextHold = "75"
        Me.TextBoxPlus3.Value = 75
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Hauteur du Texte"
        '
        'UltraComboEditor1
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraComboEditor1.Appearance = Appearance8
        Me.UltraComboEditor1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor1.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor1.HideSelection = False
        ValueListItem14.DataValue = CType(False, Object)
        ValueListItem14.DisplayText = "Non"
        ValueListItem15.DataValue = CType(True, Object)
        ValueListItem15.DisplayText = "Oui"
        Me.UltraComboEditor1.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem14, ValueListItem15})
        Me.UltraComboEditor1.LimitToList = True
        Me.UltraComboEditor1.Location = New System.Drawing.Point(165, 126)
        Me.UltraComboEditor1.MaxDropDownItems = 2
        Me.UltraComboEditor1.Name = "UltraComboEditor1"
        Me.UltraComboEditor1.Nullable = False
        Me.UltraComboEditor1.NullText = "Oui"
        Me.UltraComboEditor1.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor1.TabIndex = 11
        Me.UltraComboEditor1.Text = "Oui"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Texte encadré"
        '
        'UltraComboEditor2
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.UltraComboEditor2.Appearance = Appearance9
        Me.UltraComboEditor2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor2.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor2.HideSelection = False
        ValueListItem16.DataValue = CType(0, Object)
        ValueListItem16.DisplayText = "Courant"
        ValueListItem17.DataValue = CType(1, Object)
        ValueListItem17.DisplayText = "de l'Objet"
        Me.UltraComboEditor2.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem16, ValueListItem17})
        Me.UltraComboEditor2.LimitToList = True
        Me.UltraComboEditor2.Location = New System.Drawing.Point(165, 6)
        Me.UltraComboEditor2.MaxDropDownItems = 2
        Me.UltraComboEditor2.Name = "UltraComboEditor2"
        Me.UltraComboEditor2.Nullable = False
        Me.UltraComboEditor2.NullText = "Courant"
        Me.UltraComboEditor2.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor2.TabIndex = 1
        Me.UltraComboEditor2.Text = "Courant"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Calque"
        '
        'UltraComboEditor3
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.UltraComboEditor3.Appearance = Appearance10
        Me.UltraComboEditor3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor3.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor3.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor3.HideSelection = False
        ValueListItem18.DataValue = CType(False, Object)
        ValueListItem18.DisplayText = "Non"
        ValueListItem19.DataValue = CType(True, Object)
        ValueListItem19.DisplayText = "Oui"
        Me.UltraComboEditor3.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem18, ValueListItem19})
        Me.UltraComboEditor3.LimitToList = True
        Me.UltraComboEditor3.Location = New System.Drawing.Point(165, 102)
        Me.UltraComboEditor3.MaxDropDownItems = 2
        Me.UltraComboEditor3.Name = "UltraComboEditor3"
        Me.UltraComboEditor3.Nullable = False
        Me.UltraComboEditor3.NullText = "Oui"
        Me.UltraComboEditor3.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor3.TabIndex = 9
        Me.UltraComboEditor3.Text = "Oui"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Caché l'arrière plan"
        '
        'UltraComboEditor4
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.UltraComboEditor4.Appearance = Appearance11
        Me.UltraComboEditor4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor4.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor4.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor4.HideSelection = False
        ValueListItem20.DataValue = CType(0, Object)
        ValueListItem20.DisplayText = "Ligne"
        ValueListItem21.DataValue = CType(1, Object)
        ValueListItem21.DisplayText = "Spline"
        Me.UltraComboEditor4.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem20, ValueListItem21})
        Me.UltraComboEditor4.LimitToList = True
        Me.UltraComboEditor4.Location = New System.Drawing.Point(165, 78)
        Me.UltraComboEditor4.MaxDropDownItems = 2
        Me.UltraComboEditor4.Name = "UltraComboEditor4"
        Me.UltraComboEditor4.Nullable = False
        Me.UltraComboEditor4.NullText = "Ligne"
        Me.UltraComboEditor4.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor4.TabIndex = 7
        Me.UltraComboEditor4.Text = "Ligne"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(6, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 15)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Type de ligne"
        '
        'UltraComboEditor5
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.UltraComboEditor5.Appearance = Appearance12
        Me.UltraComboEditor5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor5.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor5.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor5.HideSelection = False
        ValueListItem22.DataValue = CType(0, Object)
        ValueListItem22.DisplayText = "DuCalque"
        ValueListItem23.DataValue = CType(1, Object)
        ValueListItem23.DisplayText = "de l'Objet"
        Me.UltraComboEditor5.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem22, ValueListItem23})
        Me.UltraComboEditor5.LimitToList = True
        Me.UltraComboEditor5.Location = New System.Drawing.Point(165, 54)
        Me.UltraComboEditor5.MaxDropDownItems = 3
        Me.UltraComboEditor5.Name = "UltraComboEditor5"
        Me.UltraComboEditor5.Nullable = False
        Me.UltraComboEditor5.NullText = "de l'Objet"
        Me.UltraComboEditor5.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor5.TabIndex = 5
        Me.UltraComboEditor5.Text = "de l'Objet"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(6, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Couleur"
        '
        'UltraComboEditor6
        '
        Appearance13.TextHAlignAsString = "Right"
        Me.UltraComboEditor6.Appearance = Appearance13
        Me.UltraComboEditor6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor6.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor6.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor6.HideSelection = False
        ValueListItem24.DataValue = CType(0, Object)
        ValueListItem24.DisplayText = "DuCalque"
        ValueListItem25.DataValue = CType(1, Object)
        ValueListItem25.DisplayText = "Continu"
        ValueListItem26.DataValue = CType(2, Object)
        ValueListItem26.DisplayText = "de l'Objet"
        Me.UltraComboEditor6.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem24, ValueListItem25, ValueListItem26})
        Me.UltraComboEditor6.LimitToList = True
        Me.UltraComboEditor6.Location = New System.Drawing.Point(165, 30)
        Me.UltraComboEditor6.MaxDropDownItems = 3
        Me.UltraComboEditor6.Name = "UltraComboEditor6"
        Me.UltraComboEditor6.Nullable = False
        Me.UltraComboEditor6.NullText = "Continu"
        Me.UltraComboEditor6.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor6.TabIndex = 3
        Me.UltraComboEditor6.Text = "Continu"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(6, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Type de Ligne"
        '
        'TextBoxPlus4
        '
        Me.TextBoxPlus4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxPlus4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxPlus4.CustomNumFormat = ""
        Me.TextBoxPlus4.EnabledBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus4.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxPlus4.EnterForeColor = System.Drawing.Color.Empty
        Me.TextBoxPlus4.FileFolder = Nothing
        Me.TextBoxPlus4.Format = GaldaNex.TextBoxPlus.FormatType.EnterLeave
        Me.TextBoxPlus4.FormatNumType = GaldaNex.TextBoxPlus.NumType.Reel
        Me.TextBoxPlus4.FullfilePath = Nothing
        Me.TextBoxPlus4.FullFolderPath = Nothing
        Me.TextBoxPlus4.Location = New System.Drawing.Point(165, 176)
        Me.TextBoxPlus4.Name = "TextBoxPlus4"
        Me.TextBoxPlus4.PrefixFolder = Nothing
        Me.TextBoxPlus4.PrefixFolderName = Nothing
        Me.TextBoxPlus4.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus4.Size = New System.Drawing.Size(138, 20)
        Me.TextBoxPlus4.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.TextBoxPlus4.TabIndex = 18
        Me.TextBoxPlus4.Text = "75"
        Me.TextBoxPlus4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPlus4.TextHold = "75"
        Me.TextBoxPlus4.Value = 75
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(6, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 15)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Hauteur du Texte"
        '
        'TextBoxPlus5
        '
        Me.TextBoxPlus5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxPlus5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxPlus5.CustomNumFormat = ""
        Me.TextBoxPlus5.EnabledBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus5.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxPlus5.EnterForeColor = System.Drawing.Color.Empty
        Me.TextBoxPlus5.FileFolder = Nothing
        Me.TextBoxPlus5.Format = GaldaNex.TextBoxPlus.FormatType.EnterLeave
        Me.TextBoxPlus5.FormatNumType = GaldaNex.TextBoxPlus.NumType.Reel
        Me.TextBoxPlus5.FullfilePath = Nothing
        Me.TextBoxPlus5.FullFolderPath = Nothing
        Me.TextBoxPlus5.Location = New System.Drawing.Point(165, 150)
        Me.TextBoxPlus5.Name = "TextBoxPlus5"
        Me.TextBoxPlus5.PrefixFolder = Nothing
        Me.TextBoxPlus5.PrefixFolderName = Nothing
        Me.TextBoxPlus5.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus5.Size = New System.Drawing.Size(138, 20)
        Me.TextBoxPlus5.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.TextBoxPlus5.TabIndex = 16
        Me.TextBoxPlus5.Text = "75"
        Me.TextBoxPlus5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPlus5.TextHold = "75"
        Me.TextBoxPlus5.Value = 75
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(6, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(135, 15)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Hauteur du Texte"
        '
        'UltraComboEditor7
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.UltraComboEditor7.Appearance = Appearance14
        Me.UltraComboEditor7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor7.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor7.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor7.HideSelection = False
        ValueListItem27.DataValue = CType(False, Object)
        ValueListItem27.DisplayText = "Non"
        ValueListItem28.DataValue = CType(True, Object)
        ValueListItem28.DisplayText = "Oui"
        Me.UltraComboEditor7.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem27, ValueListItem28})
        Me.UltraComboEditor7.LimitToList = True
        Me.UltraComboEditor7.Location = New System.Drawing.Point(165, 126)
        Me.UltraComboEditor7.MaxDropDownItems = 2
        Me.UltraComboEditor7.Name = "UltraComboEditor7"
        Me.UltraComboEditor7.Nullable = False
        Me.UltraComboEditor7.NullText = "Oui"
        Me.UltraComboEditor7.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor7.TabIndex = 11
        Me.UltraComboEditor7.Text = "Oui"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(6, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Texte encadré"
        '
        'UltraComboEditor8
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.UltraComboEditor8.Appearance = Appearance15
        Me.UltraComboEditor8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor8.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor8.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor8.HideSelection = False
        ValueListItem29.DataValue = CType(0, Object)
        ValueListItem29.DisplayText = "Courant"
        ValueListItem30.DataValue = CType(1, Object)
        ValueListItem30.DisplayText = "de l'Objet"
        Me.UltraComboEditor8.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem29, ValueListItem30})
        Me.UltraComboEditor8.LimitToList = True
        Me.UltraComboEditor8.Location = New System.Drawing.Point(165, 6)
        Me.UltraComboEditor8.MaxDropDownItems = 2
        Me.UltraComboEditor8.Name = "UltraComboEditor8"
        Me.UltraComboEditor8.Nullable = False
        Me.UltraComboEditor8.NullText = "Courant"
        Me.UltraComboEditor8.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor8.TabIndex = 1
        Me.UltraComboEditor8.Text = "Courant"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(6, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(135, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Calque"
        '
        'UltraComboEditor9
        '
        Appearance16.TextHAlignAsString = "Right"
        Me.UltraComboEditor9.Appearance = Appearance16
        Me.UltraComboEditor9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor9.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor9.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor9.HideSelection = False
        ValueListItem31.DataValue = CType(False, Object)
        ValueListItem31.DisplayText = "Non"
        ValueListItem32.DataValue = CType(True, Object)
        ValueListItem32.DisplayText = "Oui"
        Me.UltraComboEditor9.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem31, ValueListItem32})
        Me.UltraComboEditor9.LimitToList = True
        Me.UltraComboEditor9.Location = New System.Drawing.Point(165, 102)
        Me.UltraComboEditor9.MaxDropDownItems = 2
        Me.UltraComboEditor9.Name = "UltraComboEditor9"
        Me.UltraComboEditor9.Nullable = False
        Me.UltraComboEditor9.NullText = "Oui"
        Me.UltraComboEditor9.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor9.TabIndex = 9
        Me.UltraComboEditor9.Text = "Oui"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(6, 105)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(135, 15)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Caché l'arrière plan"
        '
        'UltraComboEditor10
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.UltraComboEditor10.Appearance = Appearance17
        Me.UltraComboEditor10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor10.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor10.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor10.HideSelection = False
        ValueListItem33.DataValue = CType(0, Object)
        ValueListItem33.DisplayText = "Ligne"
        ValueListItem34.DataValue = CType(1, Object)
        ValueListItem34.DisplayText = "Spline"
        Me.UltraComboEditor10.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem33, ValueListItem34})
        Me.UltraComboEditor10.LimitToList = True
        Me.UltraComboEditor10.Location = New System.Drawing.Point(165, 78)
        Me.UltraComboEditor10.MaxDropDownItems = 2
        Me.UltraComboEditor10.Name = "UltraComboEditor10"
        Me.UltraComboEditor10.Nullable = False
        Me.UltraComboEditor10.NullText = "Ligne"
        Me.UltraComboEditor10.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor10.TabIndex = 7
        Me.UltraComboEditor10.Text = "Ligne"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(6, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(135, 15)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Type de ligne"
        '
        'UltraComboEditor11
        '
        Appearance18.TextHAlignAsString = "Right"
        Me.UltraComboEditor11.Appearance = Appearance18
        Me.UltraComboEditor11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor11.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor11.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor11.HideSelection = False
        ValueListItem35.DataValue = CType(0, Object)
        ValueListItem35.DisplayText = "DuCalque"
        ValueListItem36.DataValue = CType(1, Object)
        ValueListItem36.DisplayText = "de l'Objet"
        Me.UltraComboEditor11.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem35, ValueListItem36})
        Me.UltraComboEditor11.LimitToList = True
        Me.UltraComboEditor11.Location = New System.Drawing.Point(165, 54)
        Me.UltraComboEditor11.MaxDropDownItems = 3
        Me.UltraComboEditor11.Name = "UltraComboEditor11"
        Me.UltraComboEditor11.Nullable = False
        Me.UltraComboEditor11.NullText = "de l'Objet"
        Me.UltraComboEditor11.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor11.TabIndex = 5
        Me.UltraComboEditor11.Text = "de l'Objet"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(6, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(135, 15)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Couleur"
        '
        'UltraComboEditor12
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.UltraComboEditor12.Appearance = Appearance19
        Me.UltraComboEditor12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor12.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor12.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor12.HideSelection = False
        ValueListItem37.DataValue = CType(0, Object)
        ValueListItem37.DisplayText = "DuCalque"
        ValueListItem38.DataValue = CType(1, Object)
        ValueListItem38.DisplayText = "Continu"
        ValueListItem39.DataValue = CType(2, Object)
        ValueListItem39.DisplayText = "de l'Objet"
        Me.UltraComboEditor12.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem37, ValueListItem38, ValueListItem39})
        Me.UltraComboEditor12.LimitToList = True
        Me.UltraComboEditor12.Location = New System.Drawing.Point(165, 30)
        Me.UltraComboEditor12.MaxDropDownItems = 3
        Me.UltraComboEditor12.Name = "UltraComboEditor12"
        Me.UltraComboEditor12.Nullable = False
        Me.UltraComboEditor12.NullText = "Continu"
        Me.UltraComboEditor12.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor12.TabIndex = 3
        Me.UltraComboEditor12.Text = "Continu"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(6, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 15)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Type de Ligne"
        '
        'CFObjEtiquette
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(322, 321)
        Me.Controls.Add(Me.GrpProperties)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFObjEtiquette"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propriétés d'une étiquette Objet"
        CType(Me.GrpProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpProperties.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.PerformLayout()
        CType(Me.ChpLandingGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDoglegLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpArrowSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpTextHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstCache, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstTypeLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLineType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpProperties As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel2 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents LblTextHeight As Label
    Friend WithEvents LstFrame As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblFrame As Label
    Friend WithEvents LstLayer As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblCalque As Label
    Friend WithEvents LstCache As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblCache As Label
    Friend WithEvents LstTypeLine As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblTypeLine As Label
    Friend WithEvents LstColor As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblColor As Label
    Friend WithEvents LstLineType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblLineType As Label
    Friend WithEvents LblLandingGap As Label
    Friend WithEvents LblArrowSize As Label
    Friend WithEvents TextBoxPlus2 As GaldaNex.TextBoxPlus
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxPlus3 As GaldaNex.TextBoxPlus
    Friend WithEvents Label3 As Label
    Friend WithEvents UltraComboEditor1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label4 As Label
    Friend WithEvents UltraComboEditor2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label5 As Label
    Friend WithEvents UltraComboEditor3 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label6 As Label
    Friend WithEvents UltraComboEditor4 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label7 As Label
    Friend WithEvents UltraComboEditor5 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label8 As Label
    Friend WithEvents UltraComboEditor6 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBoxPlus4 As GaldaNex.TextBoxPlus
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBoxPlus5 As GaldaNex.TextBoxPlus
    Friend WithEvents Label11 As Label
    Friend WithEvents UltraComboEditor7 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label12 As Label
    Friend WithEvents UltraComboEditor8 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label13 As Label
    Friend WithEvents UltraComboEditor9 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label14 As Label
    Friend WithEvents UltraComboEditor10 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label15 As Label
    Friend WithEvents UltraComboEditor11 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label16 As Label
    Friend WithEvents UltraComboEditor12 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label17 As Label
    Friend WithEvents LblDoglegLength As Label
    Friend WithEvents ChpTextHeight As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpLandingGap As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpDoglegLength As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpArrowSize As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
