<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcInsScale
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcInsScale))
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Facteur d'échelle qui sera appliqué au facteur d'échelle global des types de L" & _
                "ignes", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Facteur d'échelle qui sera appliqué au facteur genéral des styles de Cotes", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Facteur d'échelle qui sera appliqué au dessin", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ChpDistance = New GaldaNex.TextBoxPlus()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GrpEchelle = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LstInsUnits = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnDefUnits = New Infragistics.Win.Misc.UltraButton()
        Me.LblInsUnits = New System.Windows.Forms.Label()
        Me.GrpPickEchelle = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblScaleFactor = New Infragistics.Win.Misc.UltraLabel()
        Me.LblEgal = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpMesure = New GaldaNex.TextBoxPlus()
        Me.BtnAddUR = New Infragistics.Win.Misc.UltraButton()
        Me.LblDwgScale = New System.Windows.Forms.Label()
        Me.GrpScale = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblLtGlobalScale = New System.Windows.Forms.Label()
        Me.ChpLtGlobaleScale = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.LblDimStyleScale = New System.Windows.Forms.Label()
        Me.ChpDimStyleScale = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ChpDwgScale = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.GrpConvertUnits = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkConvertTo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.LstConvertInsUnits = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        CType(Me.GrpEchelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpEchelle.SuspendLayout()
        CType(Me.LstInsUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpPickEchelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpPickEchelle.SuspendLayout()
        CType(Me.GrpScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpScale.SuspendLayout()
        CType(Me.ChpLtGlobaleScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDimStyleScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDwgScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpConvertUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpConvertUnits.SuspendLayout()
        CType(Me.CkConvertTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstConvertInsUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChpDistance
        '
        Me.ChpDistance.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDistance.CustomNumFormat = ""
        Me.ChpDistance.DecRound = 6
        Me.ChpDistance.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDistance.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDistance.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDistance.FormatNumType = GaldaNex.TextBoxPlus.NumType.NumberDouble
        Me.ChpDistance.Location = New System.Drawing.Point(144, 27)
        Me.ChpDistance.Name = "ChpDistance"
        Me.ChpDistance.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDistance.Size = New System.Drawing.Size(105, 20)
        Me.ChpDistance.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDistance.TabIndex = 10
        Me.ChpDistance.Text = "1"
        Me.ChpDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDistance.TextHold = "1"
        Me.ChpDistance.Value = "1"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonFlat
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(4, 363)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 5
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonFlat
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(272, 363)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "O&k"
        '
        'GrpEchelle
        '
        Me.GrpEchelle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpEchelle.BackColorInternal = System.Drawing.Color.Transparent
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpEchelle.ContentAreaAppearance = Appearance1
        Me.GrpEchelle.Controls.Add(Me.LstInsUnits)
        Me.GrpEchelle.Controls.Add(Me.BtnDefUnits)
        Me.GrpEchelle.Controls.Add(Me.LblInsUnits)
        Appearance2.BackColor = System.Drawing.Color.Silver
        Appearance2.BackColor2 = System.Drawing.Color.Gray
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.GrpEchelle.HeaderAppearance = Appearance2
        Me.GrpEchelle.Location = New System.Drawing.Point(4, 5)
        Me.GrpEchelle.Name = "GrpEchelle"
        Me.GrpEchelle.Size = New System.Drawing.Size(364, 101)
        Me.GrpEchelle.TabIndex = 7
        Me.GrpEchelle.Text = "Echelle / Unit"
        Me.GrpEchelle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LstInsUnits
        '
        Me.LstInsUnits.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstInsUnits.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstInsUnits.Location = New System.Drawing.Point(156, 27)
        Me.LstInsUnits.Name = "LstInsUnits"
        Me.LstInsUnits.Size = New System.Drawing.Size(200, 21)
        Me.LstInsUnits.TabIndex = 16
        '
        'BtnDefUnits
        '
        Me.BtnDefUnits.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDefUnits.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonFlat
        Me.BtnDefUnits.Location = New System.Drawing.Point(11, 58)
        Me.BtnDefUnits.Name = "BtnDefUnits"
        Me.BtnDefUnits.Size = New System.Drawing.Size(345, 32)
        Me.BtnDefUnits.TabIndex = 15
        Me.BtnDefUnits.Text = "&Valeur par défaut"
        '
        'LblInsUnits
        '
        Me.LblInsUnits.Location = New System.Drawing.Point(8, 30)
        Me.LblInsUnits.Name = "LblInsUnits"
        Me.LblInsUnits.Size = New System.Drawing.Size(142, 18)
        Me.LblInsUnits.TabIndex = 11
        Me.LblInsUnits.Text = "Echelle du dessin"
        '
        'GrpPickEchelle
        '
        Me.GrpPickEchelle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpPickEchelle.BackColorInternal = System.Drawing.Color.Transparent
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.GrpPickEchelle.ContentAreaAppearance = Appearance3
        Me.GrpPickEchelle.Controls.Add(Me.LblScaleFactor)
        Me.GrpPickEchelle.Controls.Add(Me.LblEgal)
        Me.GrpPickEchelle.Controls.Add(Me.ChpMesure)
        Me.GrpPickEchelle.Controls.Add(Me.ChpDistance)
        Me.GrpPickEchelle.Controls.Add(Me.BtnAddUR)
        Appearance4.BackColor = System.Drawing.Color.Silver
        Appearance4.BackColor2 = System.Drawing.Color.Gray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.GrpPickEchelle.HeaderAppearance = Appearance4
        Me.GrpPickEchelle.Location = New System.Drawing.Point(4, 179)
        Me.GrpPickEchelle.Name = "GrpPickEchelle"
        Me.GrpPickEchelle.Size = New System.Drawing.Size(364, 59)
        Me.GrpPickEchelle.TabIndex = 8
        Me.GrpPickEchelle.Text = "Pick Echelle / Mesure"
        Me.GrpPickEchelle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LblScaleFactor
        '
        Me.LblScaleFactor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblScaleFactor.Appearance = Appearance5
        Me.LblScaleFactor.Location = New System.Drawing.Point(255, 29)
        Me.LblScaleFactor.Name = "LblScaleFactor"
        Me.LblScaleFactor.Size = New System.Drawing.Size(71, 18)
        Me.LblScaleFactor.TabIndex = 13
        Me.LblScaleFactor.Text = "mm"
        '
        'LblEgal
        '
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.TextHAlignAsString = "Center"
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblEgal.Appearance = Appearance6
        Me.LblEgal.Location = New System.Drawing.Point(117, 27)
        Me.LblEgal.Name = "LblEgal"
        Me.LblEgal.Size = New System.Drawing.Size(21, 18)
        Me.LblEgal.TabIndex = 12
        Me.LblEgal.Text = "="
        '
        'ChpMesure
        '
        Me.ChpMesure.BackColor = System.Drawing.SystemColors.Window
        Me.ChpMesure.CustomNumFormat = ""
        Me.ChpMesure.DecRound = 6
        Me.ChpMesure.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpMesure.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpMesure.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpMesure.FormatNumType = GaldaNex.TextBoxPlus.NumType.NumberDouble
        Me.ChpMesure.Location = New System.Drawing.Point(11, 27)
        Me.ChpMesure.Name = "ChpMesure"
        Me.ChpMesure.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpMesure.Size = New System.Drawing.Size(105, 20)
        Me.ChpMesure.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpMesure.TabIndex = 11
        Me.ChpMesure.Text = "1"
        Me.ChpMesure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpMesure.TextHold = "1"
        Me.ChpMesure.Value = "1"
        '
        'BtnAddUR
        '
        Me.BtnAddUR.AcceptsFocus = False
        Me.BtnAddUR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnAddUR.Appearance = Appearance7
        Me.BtnAddUR.BackColorInternal = System.Drawing.Color.Gainsboro
        Me.BtnAddUR.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonFlat
        Me.BtnAddUR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddUR.DialogResult = System.Windows.Forms.DialogResult.Retry
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance8.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnAddUR.HotTrackAppearance = Appearance8
        Me.BtnAddUR.Location = New System.Drawing.Point(332, 25)
        Me.BtnAddUR.Name = "BtnAddUR"
        Appearance9.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Me.BtnAddUR.PressedAppearance = Appearance9
        Me.BtnAddUR.ShowFocusRect = False
        Me.BtnAddUR.ShowOutline = False
        Me.BtnAddUR.Size = New System.Drawing.Size(24, 24)
        Me.BtnAddUR.TabIndex = 9
        Me.BtnAddUR.TabStop = False
        Me.BtnAddUR.Tag = "3"
        Me.BtnAddUR.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'LblDwgScale
        '
        Me.LblDwgScale.Location = New System.Drawing.Point(8, 29)
        Me.LblDwgScale.Name = "LblDwgScale"
        Me.LblDwgScale.Size = New System.Drawing.Size(197, 18)
        Me.LblDwgScale.TabIndex = 15
        Me.LblDwgScale.Text = "Dessin"
        '
        'GrpScale
        '
        Me.GrpScale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpScale.BackColorInternal = System.Drawing.Color.Transparent
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.GrpScale.ContentAreaAppearance = Appearance10
        Me.GrpScale.Controls.Add(Me.LblLtGlobalScale)
        Me.GrpScale.Controls.Add(Me.ChpLtGlobaleScale)
        Me.GrpScale.Controls.Add(Me.LblDimStyleScale)
        Me.GrpScale.Controls.Add(Me.ChpDimStyleScale)
        Me.GrpScale.Controls.Add(Me.LblDwgScale)
        Me.GrpScale.Controls.Add(Me.ChpDwgScale)
        Appearance11.BackColor = System.Drawing.Color.Silver
        Appearance11.BackColor2 = System.Drawing.Color.Gray
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.GrpScale.HeaderAppearance = Appearance11
        Me.GrpScale.Location = New System.Drawing.Point(4, 244)
        Me.GrpScale.Name = "GrpScale"
        Me.GrpScale.Size = New System.Drawing.Size(364, 113)
        Me.GrpScale.TabIndex = 9
        Me.GrpScale.Text = "Facteurs d'échelle"
        Me.GrpScale.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LblLtGlobalScale
        '
        Me.LblLtGlobalScale.Location = New System.Drawing.Point(8, 80)
        Me.LblLtGlobalScale.Name = "LblLtGlobalScale"
        Me.LblLtGlobalScale.Size = New System.Drawing.Size(197, 18)
        Me.LblLtGlobalScale.TabIndex = 19
        Me.LblLtGlobalScale.Text = "Echelle globale des types de lignes"
        '
        'ChpLtGlobaleScale
        '
        Me.ChpLtGlobaleScale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLtGlobaleScale.FormatString = "#0.00######"
        Me.ChpLtGlobaleScale.Location = New System.Drawing.Point(211, 80)
        Me.ChpLtGlobaleScale.Name = "ChpLtGlobaleScale"
        Me.ChpLtGlobaleScale.NullText = "1"
        Me.ChpLtGlobaleScale.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpLtGlobaleScale.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpLtGlobaleScale.Size = New System.Drawing.Size(145, 21)
        Me.ChpLtGlobaleScale.TabIndex = 18
        UltraToolTipInfo1.ToolTipText = "Facteur d'échelle qui sera appliqué au facteur d'échelle global des types de Lign" & _
            "es"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpLtGlobaleScale, UltraToolTipInfo1)
        Me.ChpLtGlobaleScale.Value = 1.0R
        '
        'LblDimStyleScale
        '
        Me.LblDimStyleScale.Location = New System.Drawing.Point(8, 53)
        Me.LblDimStyleScale.Name = "LblDimStyleScale"
        Me.LblDimStyleScale.Size = New System.Drawing.Size(197, 18)
        Me.LblDimStyleScale.TabIndex = 17
        Me.LblDimStyleScale.Text = "Styles de cotes et repères"
        '
        'ChpDimStyleScale
        '
        Me.ChpDimStyleScale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDimStyleScale.FormatString = "#0.00######"
        Me.ChpDimStyleScale.Location = New System.Drawing.Point(211, 53)
        Me.ChpDimStyleScale.Name = "ChpDimStyleScale"
        Me.ChpDimStyleScale.NullText = "1"
        Me.ChpDimStyleScale.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpDimStyleScale.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpDimStyleScale.Size = New System.Drawing.Size(145, 21)
        Me.ChpDimStyleScale.TabIndex = 16
        UltraToolTipInfo2.ToolTipText = "Facteur d'échelle qui sera appliqué au facteur genéral des styles de Cotes"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDimStyleScale, UltraToolTipInfo2)
        Me.ChpDimStyleScale.Value = 1.0R
        '
        'ChpDwgScale
        '
        Me.ChpDwgScale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDwgScale.Enabled = False
        Me.ChpDwgScale.FormatString = "#0.00######"
        Me.ChpDwgScale.Location = New System.Drawing.Point(211, 26)
        Me.ChpDwgScale.Name = "ChpDwgScale"
        Me.ChpDwgScale.NullText = "1"
        Me.ChpDwgScale.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpDwgScale.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpDwgScale.Size = New System.Drawing.Size(145, 21)
        Me.ChpDwgScale.TabIndex = 14
        UltraToolTipInfo3.ToolTipText = "Facteur d'échelle qui sera appliqué au dessin"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDwgScale, UltraToolTipInfo3)
        Me.ChpDwgScale.Value = 1.0R
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'GrpConvertUnits
        '
        Me.GrpConvertUnits.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpConvertUnits.BackColorInternal = System.Drawing.Color.Transparent
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.GrpConvertUnits.ContentAreaAppearance = Appearance12
        Me.GrpConvertUnits.Controls.Add(Me.CkConvertTo)
        Me.GrpConvertUnits.Controls.Add(Me.LstConvertInsUnits)
        Appearance13.BackColor = System.Drawing.Color.Silver
        Appearance13.BackColor2 = System.Drawing.Color.Gray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.GrpConvertUnits.HeaderAppearance = Appearance13
        Me.GrpConvertUnits.Location = New System.Drawing.Point(4, 112)
        Me.GrpConvertUnits.Name = "GrpConvertUnits"
        Me.GrpConvertUnits.Size = New System.Drawing.Size(364, 61)
        Me.GrpConvertUnits.TabIndex = 10
        Me.GrpConvertUnits.Text = "Convertion Echelle / Unit"
        Me.GrpConvertUnits.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CkConvertTo
        '
        Me.CkConvertTo.Location = New System.Drawing.Point(11, 27)
        Me.CkConvertTo.Name = "CkConvertTo"
        Me.CkConvertTo.Size = New System.Drawing.Size(139, 21)
        Me.CkConvertTo.TabIndex = 17
        Me.CkConvertTo.Text = "Convertir en >>"
        '
        'LstConvertInsUnits
        '
        Me.LstConvertInsUnits.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstConvertInsUnits.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.LstConvertInsUnits.Location = New System.Drawing.Point(156, 27)
        Me.LstConvertInsUnits.Name = "LstConvertInsUnits"
        Me.LstConvertInsUnits.Size = New System.Drawing.Size(200, 21)
        Me.LstConvertInsUnits.TabIndex = 16
        '
        'CFAcInsScale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(372, 398)
        Me.Controls.Add(Me.GrpConvertUnits)
        Me.Controls.Add(Me.GrpScale)
        Me.Controls.Add(Me.GrpPickEchelle)
        Me.Controls.Add(Me.GrpEchelle)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(450, 437)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(380, 437)
        Me.Name = "CFAcInsScale"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Echelle / Unités"
        Me.TopMost = True
        CType(Me.GrpEchelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpEchelle.ResumeLayout(False)
        Me.GrpEchelle.PerformLayout()
        CType(Me.LstInsUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpPickEchelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpPickEchelle.ResumeLayout(False)
        Me.GrpPickEchelle.PerformLayout()
        CType(Me.GrpScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpScale.ResumeLayout(False)
        Me.GrpScale.PerformLayout()
        CType(Me.ChpLtGlobaleScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDimStyleScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpConvertUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpConvertUnits.ResumeLayout(False)
        Me.GrpConvertUnits.PerformLayout()
        CType(Me.CkConvertTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstConvertInsUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpEchelle As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblInsUnits As System.Windows.Forms.Label
    Friend WithEvents GrpPickEchelle As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnAddUR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpMesure As GaldaNex.TextBoxPlus
    Friend WithEvents LblScaleFactor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblEgal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpDistance As GaldaNex.TextBoxPlus
    Friend WithEvents BtnDefUnits As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LstInsUnits As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents GrpConvertUnits As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CkConvertTo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LstConvertInsUnits As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblLtGlobalScale As System.Windows.Forms.Label
    Friend WithEvents ChpLtGlobaleScale As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LblDimStyleScale As System.Windows.Forms.Label
    Friend WithEvents ChpDimStyleScale As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents GrpScale As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpDwgScale As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LblDwgScale As System.Windows.Forms.Label
End Class
