<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CFAcRectangle
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcRectangle))
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Capture d'un rectangle par une Fenêtre", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Saisir une largeur à l'écran", Infragistics.Win.ToolTipImage.Info, "Pick une distance :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Saisir une longueur à l'écran", Infragistics.Win.ToolTipImage.Info, "Pick une distance :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Dessiner le Rectangle avec une Polyligne", Infragistics.Win.ToolTipImage.Info, "Options lignes :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Dessiner le Rectangle avec des lignes", Infragistics.Win.ToolTipImage.Info, "Options Lignes :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Dessiner directement le rectangle", Infragistics.Win.ToolTipImage.Info, "Option Fenêtre :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Spécifier le point de base à l'écran", Infragistics.Win.ToolTipImage.Info, "Point de base :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Saisir un Point de base à l'écran", Infragistics.Win.ToolTipImage.Info, "Pick un Point :", Infragistics.Win.DefaultableBoolean.[Default])
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GrpRectangle = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptCE = New System.Windows.Forms.RadioButton()
        Me.OptMD = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.OptBG = New System.Windows.Forms.RadioButton()
        Me.OptBD = New System.Windows.Forms.RadioButton()
        Me.OptHD = New System.Windows.Forms.RadioButton()
        Me.OptHG = New System.Windows.Forms.RadioButton()
        Me.BtnFenêtre = New Infragistics.Win.Misc.UltraButton()
        Me.OptMG = New System.Windows.Forms.RadioButton()
        Me.OptMB = New System.Windows.Forms.RadioButton()
        Me.OptMH = New System.Windows.Forms.RadioButton()
        Me.BtnPickLargeur = New Infragistics.Win.Misc.UltraButton()
        Me.ChpLargeur = New GaldaNex.TextBoxPlus()
        Me.LblLargeur = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnPickLongueur = New Infragistics.Win.Misc.UltraButton()
        Me.ChpLongueur = New GaldaNex.TextBoxPlus()
        Me.LblLongueur = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPanel = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpOptLigne = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptPolyLine = New System.Windows.Forms.RadioButton()
        Me.OptLine = New System.Windows.Forms.RadioButton()
        Me.GrpOptFenêtre = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptFenêtre = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpOptPointBase = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpZ = New GaldaNex.TextBoxPlus()
        Me.LblZ = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpY = New GaldaNex.TextBoxPlus()
        Me.LblY = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpX = New GaldaNex.TextBoxPlus()
        Me.LblX = New Infragistics.Win.Misc.UltraLabel()
        Me.OptInsBase = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnPickPointBase = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.GrpRectangle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpRectangle.SuspendLayout()
        CType(Me.GrpOptLigne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptLigne.SuspendLayout()
        CType(Me.GrpOptFenêtre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptFenêtre.SuspendLayout()
        CType(Me.OptFenêtre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptPointBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptPointBase.SuspendLayout()
        CType(Me.OptInsBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 325)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(509, 325)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        '
        'GrpRectangle
        '
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.GrpRectangle.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpRectangle.ContentAreaAppearance = Appearance2
        Me.GrpRectangle.Controls.Add(Me.OptCE)
        Me.GrpRectangle.Controls.Add(Me.OptMD)
        Me.GrpRectangle.Controls.Add(Me.Panel1)
        Me.GrpRectangle.Controls.Add(Me.OptBG)
        Me.GrpRectangle.Controls.Add(Me.OptBD)
        Me.GrpRectangle.Controls.Add(Me.OptHD)
        Me.GrpRectangle.Controls.Add(Me.OptHG)
        Me.GrpRectangle.Controls.Add(Me.BtnFenêtre)
        Me.GrpRectangle.Controls.Add(Me.OptMG)
        Me.GrpRectangle.Controls.Add(Me.OptMB)
        Me.GrpRectangle.Controls.Add(Me.OptMH)
        Me.GrpRectangle.Controls.Add(Me.BtnPickLargeur)
        Me.GrpRectangle.Controls.Add(Me.ChpLargeur)
        Me.GrpRectangle.Controls.Add(Me.LblLargeur)
        Me.GrpRectangle.Controls.Add(Me.BtnPickLongueur)
        Me.GrpRectangle.Controls.Add(Me.ChpLongueur)
        Me.GrpRectangle.Controls.Add(Me.LblLongueur)
        Me.GrpRectangle.Controls.Add(Me.LblPanel)
        Appearance10.BackColor = System.Drawing.Color.Silver
        Appearance10.BackColor2 = System.Drawing.Color.Gray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalUpward
        Me.GrpRectangle.HeaderAppearance = Appearance10
        Me.GrpRectangle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GrpRectangle.Location = New System.Drawing.Point(12, 12)
        Me.GrpRectangle.Name = "GrpRectangle"
        Me.GrpRectangle.Size = New System.Drawing.Size(406, 307)
        Me.GrpRectangle.TabIndex = 3
        Me.GrpRectangle.Text = "Dimensions / Points d'insertion"
        Me.GrpRectangle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio
        '
        'OptCE
        '
        Me.OptCE.AutoSize = True
        Me.OptCE.BackColor = System.Drawing.Color.White
        Me.OptCE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptCE.Location = New System.Drawing.Point(110, 181)
        Me.OptCE.Name = "OptCE"
        Me.OptCE.Size = New System.Drawing.Size(14, 13)
        Me.OptCE.TabIndex = 18
        Me.OptCE.UseVisualStyleBackColor = False
        '
        'OptMD
        '
        Me.OptMD.AutoSize = True
        Me.OptMD.BackColor = System.Drawing.Color.Transparent
        Me.OptMD.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptMD.Location = New System.Drawing.Point(208, 181)
        Me.OptMD.Name = "OptMD"
        Me.OptMD.Size = New System.Drawing.Size(14, 13)
        Me.OptMD.TabIndex = 14
        Me.OptMD.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(30, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(170, 170)
        Me.Panel1.TabIndex = 7
        '
        'OptBG
        '
        Me.OptBG.AutoSize = True
        Me.OptBG.BackColor = System.Drawing.Color.Transparent
        Me.OptBG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptBG.Location = New System.Drawing.Point(10, 278)
        Me.OptBG.Name = "OptBG"
        Me.OptBG.Size = New System.Drawing.Size(14, 13)
        Me.OptBG.TabIndex = 15
        Me.OptBG.UseVisualStyleBackColor = False
        '
        'OptBD
        '
        Me.OptBD.AutoSize = True
        Me.OptBD.BackColor = System.Drawing.Color.Transparent
        Me.OptBD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptBD.Location = New System.Drawing.Point(208, 278)
        Me.OptBD.Name = "OptBD"
        Me.OptBD.Size = New System.Drawing.Size(14, 13)
        Me.OptBD.TabIndex = 17
        Me.OptBD.UseVisualStyleBackColor = False
        '
        'OptHD
        '
        Me.OptHD.AutoSize = True
        Me.OptHD.BackColor = System.Drawing.Color.Transparent
        Me.OptHD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptHD.Location = New System.Drawing.Point(208, 80)
        Me.OptHD.Name = "OptHD"
        Me.OptHD.Size = New System.Drawing.Size(14, 13)
        Me.OptHD.TabIndex = 11
        Me.OptHD.UseVisualStyleBackColor = False
        '
        'OptHG
        '
        Me.OptHG.AutoSize = True
        Me.OptHG.BackColor = System.Drawing.Color.Transparent
        Me.OptHG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptHG.Location = New System.Drawing.Point(10, 80)
        Me.OptHG.Name = "OptHG"
        Me.OptHG.Size = New System.Drawing.Size(14, 13)
        Me.OptHG.TabIndex = 9
        Me.OptHG.UseVisualStyleBackColor = False
        '
        'BtnFenêtre
        '
        Me.BtnFenêtre.AcceptsFocus = False
        Appearance3.Image = resources.GetObject("Appearance3.Image")
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnFenêtre.Appearance = Appearance3
        Me.BtnFenêtre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnFenêtre.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnFenêtre.Location = New System.Drawing.Point(230, 202)
        Me.BtnFenêtre.Name = "BtnFenêtre"
        Me.BtnFenêtre.Size = New System.Drawing.Size(160, 29)
        Me.BtnFenêtre.TabIndex = 6
        Me.BtnFenêtre.TabStop = False
        Me.BtnFenêtre.Text = "Fenêtre"
        UltraToolTipInfo1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo1.ToolTipText = "Capture d'un rectangle par une Fenêtre"
        UltraToolTipInfo1.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnFenêtre, UltraToolTipInfo1)
        '
        'OptMG
        '
        Me.OptMG.AutoSize = True
        Me.OptMG.BackColor = System.Drawing.Color.Transparent
        Me.OptMG.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptMG.Location = New System.Drawing.Point(10, 181)
        Me.OptMG.Name = "OptMG"
        Me.OptMG.Size = New System.Drawing.Size(14, 13)
        Me.OptMG.TabIndex = 12
        Me.OptMG.UseVisualStyleBackColor = False
        '
        'OptMB
        '
        Me.OptMB.AutoSize = True
        Me.OptMB.BackColor = System.Drawing.Color.Transparent
        Me.OptMB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptMB.Location = New System.Drawing.Point(110, 278)
        Me.OptMB.Name = "OptMB"
        Me.OptMB.Size = New System.Drawing.Size(14, 13)
        Me.OptMB.TabIndex = 16
        Me.OptMB.UseVisualStyleBackColor = False
        '
        'OptMH
        '
        Me.OptMH.AutoSize = True
        Me.OptMH.BackColor = System.Drawing.Color.Transparent
        Me.OptMH.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptMH.Location = New System.Drawing.Point(110, 80)
        Me.OptMH.Name = "OptMH"
        Me.OptMH.Size = New System.Drawing.Size(14, 13)
        Me.OptMH.TabIndex = 10
        Me.OptMH.UseVisualStyleBackColor = False
        '
        'BtnPickLargeur
        '
        Me.BtnPickLargeur.AcceptsFocus = False
        Appearance14.Image = resources.GetObject("Appearance14.Image")
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickLargeur.Appearance = Appearance14
        Me.BtnPickLargeur.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnPickLargeur.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickLargeur.Location = New System.Drawing.Point(368, 174)
        Me.BtnPickLargeur.Name = "BtnPickLargeur"
        Me.BtnPickLargeur.Size = New System.Drawing.Size(22, 22)
        Me.BtnPickLargeur.TabIndex = 5
        Me.BtnPickLargeur.TabStop = False
        UltraToolTipInfo2.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo2.ToolTipText = "Saisir une largeur à l'écran"
        UltraToolTipInfo2.ToolTipTitle = "Pick une distance :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnPickLargeur, UltraToolTipInfo2)
        '
        'ChpLargeur
        '
        Me.ChpLargeur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpLargeur.CustomNumFormat = ""
        Me.ChpLargeur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLargeur.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpLargeur.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpLargeur.Format = GaldaNex.TextBoxPlus.FormatType.TypeNumerique
        Me.ChpLargeur.FormatNumType = GaldaNex.TextBoxPlus.NumType.TypeLong
        Me.ChpLargeur.Location = New System.Drawing.Point(230, 176)
        Me.ChpLargeur.Name = "ChpLargeur"
        Me.ChpLargeur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpLargeur.Size = New System.Drawing.Size(132, 20)
        Me.ChpLargeur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLargeur.TabIndex = 4
        Me.ChpLargeur.Text = "0"
        Me.ChpLargeur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLargeur.TextHold = "0"
        Me.ChpLargeur.Value = CType(0.0R, Object)
        '
        'LblLargeur
        '
        Me.LblLargeur.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLargeur.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded3
        Me.LblLargeur.Location = New System.Drawing.Point(230, 152)
        Me.LblLargeur.Name = "LblLargeur"
        Me.LblLargeur.Size = New System.Drawing.Size(160, 18)
        Me.LblLargeur.TabIndex = 3
        Me.LblLargeur.Text = "Largeur"
        '
        'BtnPickLongueur
        '
        Me.BtnPickLongueur.AcceptsFocus = False
        Appearance15.Image = resources.GetObject("Appearance15.Image")
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickLongueur.Appearance = Appearance15
        Me.BtnPickLongueur.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnPickLongueur.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickLongueur.Location = New System.Drawing.Point(193, 52)
        Me.BtnPickLongueur.Name = "BtnPickLongueur"
        Me.BtnPickLongueur.Size = New System.Drawing.Size(22, 22)
        Me.BtnPickLongueur.TabIndex = 2
        Me.BtnPickLongueur.TabStop = False
        UltraToolTipInfo4.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo4.ToolTipText = "Saisir une longueur à l'écran"
        UltraToolTipInfo4.ToolTipTitle = "Pick une distance :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnPickLongueur, UltraToolTipInfo4)
        '
        'ChpLongueur
        '
        Me.ChpLongueur.BackColor = System.Drawing.SystemColors.Window
        Me.ChpLongueur.CustomNumFormat = ""
        Me.ChpLongueur.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpLongueur.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpLongueur.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpLongueur.Format = GaldaNex.TextBoxPlus.FormatType.TypeNumerique
        Me.ChpLongueur.FormatNumType = GaldaNex.TextBoxPlus.NumType.TypeLong
        Me.ChpLongueur.Location = New System.Drawing.Point(14, 52)
        Me.ChpLongueur.Name = "ChpLongueur"
        Me.ChpLongueur.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpLongueur.Size = New System.Drawing.Size(173, 20)
        Me.ChpLongueur.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpLongueur.TabIndex = 1
        Me.ChpLongueur.Text = "0"
        Me.ChpLongueur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpLongueur.TextHold = "0"
        Me.ChpLongueur.Value = CType(0.0R, Object)
        '
        'LblLongueur
        '
        Me.LblLongueur.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLongueur.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded3
        Me.LblLongueur.Location = New System.Drawing.Point(14, 28)
        Me.LblLongueur.Name = "LblLongueur"
        Me.LblLongueur.Size = New System.Drawing.Size(201, 18)
        Me.LblLongueur.TabIndex = 0
        Me.LblLongueur.Text = "Longueur"
        '
        'LblPanel
        '
        Me.LblPanel.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPanel.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Rounded3
        Me.LblPanel.Location = New System.Drawing.Point(15, 85)
        Me.LblPanel.Name = "LblPanel"
        Me.LblPanel.Size = New System.Drawing.Size(200, 200)
        Me.LblPanel.TabIndex = 8
        '
        'GrpOptLigne
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptLigne.ContentAreaAppearance = Appearance5
        Me.GrpOptLigne.Controls.Add(Me.OptPolyLine)
        Me.GrpOptLigne.Controls.Add(Me.OptLine)
        Appearance7.BackColor = System.Drawing.Color.Silver
        Appearance7.BackColor2 = System.Drawing.Color.Gray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalUpward
        Me.GrpOptLigne.HeaderAppearance = Appearance7
        Me.GrpOptLigne.Location = New System.Drawing.Point(424, 12)
        Me.GrpOptLigne.Name = "GrpOptLigne"
        Me.GrpOptLigne.Size = New System.Drawing.Size(181, 74)
        Me.GrpOptLigne.TabIndex = 4
        Me.GrpOptLigne.Text = "Options lignes"
        Me.GrpOptLigne.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio
        '
        'OptPolyLine
        '
        Me.OptPolyLine.AutoSize = True
        Me.OptPolyLine.BackColor = System.Drawing.Color.Transparent
        Me.OptPolyLine.Location = New System.Drawing.Point(10, 50)
        Me.OptPolyLine.Name = "OptPolyLine"
        Me.OptPolyLine.Size = New System.Drawing.Size(67, 17)
        Me.OptPolyLine.TabIndex = 1
        Me.OptPolyLine.TabStop = True
        Me.OptPolyLine.Text = "Polyligne"
        UltraToolTipInfo11.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo11.ToolTipText = "Dessiner le Rectangle avec une Polyligne"
        UltraToolTipInfo11.ToolTipTitle = "Options lignes :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptPolyLine, UltraToolTipInfo11)
        Me.OptPolyLine.UseVisualStyleBackColor = False
        '
        'OptLine
        '
        Me.OptLine.AutoSize = True
        Me.OptLine.BackColor = System.Drawing.Color.Transparent
        Me.OptLine.Checked = True
        Me.OptLine.Location = New System.Drawing.Point(10, 27)
        Me.OptLine.Name = "OptLine"
        Me.OptLine.Size = New System.Drawing.Size(51, 17)
        Me.OptLine.TabIndex = 0
        Me.OptLine.TabStop = True
        Me.OptLine.Text = "Ligne"
        UltraToolTipInfo12.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo12.ToolTipText = "Dessiner le Rectangle avec des lignes"
        UltraToolTipInfo12.ToolTipTitle = "Options Lignes :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptLine, UltraToolTipInfo12)
        Me.OptLine.UseVisualStyleBackColor = False
        '
        'GrpOptFenêtre
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptFenêtre.ContentAreaAppearance = Appearance6
        Me.GrpOptFenêtre.Controls.Add(Me.OptFenêtre)
        Appearance12.BackColor = System.Drawing.Color.Silver
        Appearance12.BackColor2 = System.Drawing.Color.Gray
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalUpward
        Me.GrpOptFenêtre.HeaderAppearance = Appearance12
        Me.GrpOptFenêtre.Location = New System.Drawing.Point(424, 92)
        Me.GrpOptFenêtre.Name = "GrpOptFenêtre"
        Me.GrpOptFenêtre.Size = New System.Drawing.Size(181, 52)
        Me.GrpOptFenêtre.TabIndex = 5
        Me.GrpOptFenêtre.Text = "Option fenêtre"
        Me.GrpOptFenêtre.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio
        '
        'OptFenêtre
        '
        Me.OptFenêtre.BackColor = System.Drawing.Color.Transparent
        Me.OptFenêtre.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptFenêtre.Location = New System.Drawing.Point(10, 25)
        Me.OptFenêtre.Name = "OptFenêtre"
        Me.OptFenêtre.Size = New System.Drawing.Size(156, 22)
        Me.OptFenêtre.TabIndex = 0
        Me.OptFenêtre.Text = "Dessiner le Rectangle"
        UltraToolTipInfo13.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo13.ToolTipText = "Dessiner directement le rectangle"
        UltraToolTipInfo13.ToolTipTitle = "Option Fenêtre :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptFenêtre, UltraToolTipInfo13)
        '
        'GrpOptPointBase
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptPointBase.ContentAreaAppearance = Appearance9
        Me.GrpOptPointBase.Controls.Add(Me.ChpZ)
        Me.GrpOptPointBase.Controls.Add(Me.LblZ)
        Me.GrpOptPointBase.Controls.Add(Me.ChpY)
        Me.GrpOptPointBase.Controls.Add(Me.LblY)
        Me.GrpOptPointBase.Controls.Add(Me.ChpX)
        Me.GrpOptPointBase.Controls.Add(Me.LblX)
        Me.GrpOptPointBase.Controls.Add(Me.OptInsBase)
        Me.GrpOptPointBase.Controls.Add(Me.BtnPickPointBase)
        Appearance13.BackColor = System.Drawing.Color.Silver
        Appearance13.BackColor2 = System.Drawing.Color.Gray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalUpward
        Me.GrpOptPointBase.HeaderAppearance = Appearance13
        Me.GrpOptPointBase.Location = New System.Drawing.Point(424, 150)
        Me.GrpOptPointBase.Name = "GrpOptPointBase"
        Me.GrpOptPointBase.Size = New System.Drawing.Size(181, 169)
        Me.GrpOptPointBase.TabIndex = 6
        Me.GrpOptPointBase.Text = "Point de base"
        Me.GrpOptPointBase.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio
        '
        'ChpZ
        '
        Me.ChpZ.BackColor = System.Drawing.SystemColors.Window
        Me.ChpZ.CustomNumFormat = ""
        Me.ChpZ.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpZ.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpZ.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpZ.Format = GaldaNex.TextBoxPlus.FormatType.TypeNumerique
        Me.ChpZ.FormatNumType = GaldaNex.TextBoxPlus.NumType.TypeLong
        Me.ChpZ.Location = New System.Drawing.Point(25, 85)
        Me.ChpZ.Name = "ChpZ"
        Me.ChpZ.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpZ.Size = New System.Drawing.Size(119, 20)
        Me.ChpZ.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpZ.TabIndex = 3
        Me.ChpZ.Text = "0"
        Me.ChpZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpZ.TextHold = "0"
        Me.ChpZ.Value = CType(0.0R, Object)
        '
        'LblZ
        '
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Middle"
        Me.LblZ.Appearance = Appearance4
        Me.LblZ.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblZ.Location = New System.Drawing.Point(10, 82)
        Me.LblZ.Name = "LblZ"
        Me.LblZ.Size = New System.Drawing.Size(21, 21)
        Me.LblZ.TabIndex = 6
        Me.LblZ.Text = "Z"
        '
        'ChpY
        '
        Me.ChpY.BackColor = System.Drawing.SystemColors.Window
        Me.ChpY.CustomNumFormat = ""
        Me.ChpY.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpY.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpY.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpY.Format = GaldaNex.TextBoxPlus.FormatType.TypeNumerique
        Me.ChpY.FormatNumType = GaldaNex.TextBoxPlus.NumType.TypeLong
        Me.ChpY.Location = New System.Drawing.Point(25, 59)
        Me.ChpY.Name = "ChpY"
        Me.ChpY.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpY.Size = New System.Drawing.Size(119, 20)
        Me.ChpY.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpY.TabIndex = 2
        Me.ChpY.Text = "0"
        Me.ChpY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpY.TextHold = "0"
        Me.ChpY.Value = CType(0.0R, Object)
        '
        'LblY
        '
        Appearance11.TextHAlignAsString = "Left"
        Appearance11.TextVAlignAsString = "Middle"
        Me.LblY.Appearance = Appearance11
        Me.LblY.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblY.Location = New System.Drawing.Point(10, 56)
        Me.LblY.Name = "LblY"
        Me.LblY.Size = New System.Drawing.Size(21, 21)
        Me.LblY.TabIndex = 5
        Me.LblY.Text = "Y"
        '
        'ChpX
        '
        Me.ChpX.BackColor = System.Drawing.SystemColors.Window
        Me.ChpX.CustomNumFormat = ""
        Me.ChpX.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpX.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpX.Format = GaldaNex.TextBoxPlus.FormatType.TypeNumerique
        Me.ChpX.FormatNumType = GaldaNex.TextBoxPlus.NumType.TypeLong
        Me.ChpX.Location = New System.Drawing.Point(25, 33)
        Me.ChpX.Name = "ChpX"
        Me.ChpX.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX.Size = New System.Drawing.Size(119, 20)
        Me.ChpX.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX.TabIndex = 0
        Me.ChpX.Text = "0"
        Me.ChpX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX.TextHold = "0"
        Me.ChpX.Value = CType(0.0R, Object)
        '
        'LblX
        '
        Appearance16.TextHAlignAsString = "Left"
        Appearance16.TextVAlignAsString = "Middle"
        Me.LblX.Appearance = Appearance16
        Me.LblX.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblX.Location = New System.Drawing.Point(10, 30)
        Me.LblX.Name = "LblX"
        Me.LblX.Size = New System.Drawing.Size(21, 21)
        Me.LblX.TabIndex = 4
        Me.LblX.Text = "X"
        '
        'OptInsBase
        '
        Me.OptInsBase.BackColor = System.Drawing.Color.Transparent
        Me.OptInsBase.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptInsBase.Location = New System.Drawing.Point(10, 136)
        Me.OptInsBase.Name = "OptInsBase"
        Me.OptInsBase.Size = New System.Drawing.Size(156, 22)
        Me.OptInsBase.TabIndex = 7
        Me.OptInsBase.TabStop = False
        Me.OptInsBase.Text = "Spécifier à l'écran"
        UltraToolTipInfo6.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo6.ToolTipText = "Spécifier le point de base à l'écran"
        UltraToolTipInfo6.ToolTipTitle = "Point de base :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptInsBase, UltraToolTipInfo6)
        '
        'BtnPickPointBase
        '
        Me.BtnPickPointBase.AcceptsFocus = False
        Appearance8.Image = resources.GetObject("Appearance8.Image")
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickPointBase.Appearance = Appearance8
        Me.BtnPickPointBase.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnPickPointBase.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickPointBase.Location = New System.Drawing.Point(150, 31)
        Me.BtnPickPointBase.Name = "BtnPickPointBase"
        Me.BtnPickPointBase.Size = New System.Drawing.Size(22, 22)
        Me.BtnPickPointBase.TabIndex = 1
        Me.BtnPickPointBase.TabStop = False
        UltraToolTipInfo7.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo7.ToolTipText = "Saisir un Point de base à l'écran"
        UltraToolTipInfo7.ToolTipTitle = "Pick un Point :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnPickPointBase, UltraToolTipInfo7)
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAppliquer.Location = New System.Drawing.Point(407, 325)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "A&ppliquer"
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'CFAcRectangle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(616, 367)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.GrpOptPointBase)
        Me.Controls.Add(Me.GrpOptFenêtre)
        Me.Controls.Add(Me.GrpOptLigne)
        Me.Controls.Add(Me.GrpRectangle)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcRectangle"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Création d'un rectangle"
        CType(Me.GrpRectangle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpRectangle.ResumeLayout(False)
        Me.GrpRectangle.PerformLayout()
        CType(Me.GrpOptLigne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptLigne.ResumeLayout(False)
        Me.GrpOptLigne.PerformLayout()
        CType(Me.GrpOptFenêtre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptFenêtre.ResumeLayout(False)
        CType(Me.OptFenêtre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptPointBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptPointBase.ResumeLayout(False)
        Me.GrpOptPointBase.PerformLayout()
        CType(Me.OptInsBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpRectangle As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpLongueur As GaldaNex.TextBoxPlus
    Friend WithEvents LblLongueur As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPickLongueur As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnPickLargeur As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpLargeur As GaldaNex.TextBoxPlus
    Friend WithEvents LblLargeur As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptMH As System.Windows.Forms.RadioButton
    Friend WithEvents OptMB As System.Windows.Forms.RadioButton
    Friend WithEvents BtnFenêtre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptBG As System.Windows.Forms.RadioButton
    Friend WithEvents OptBD As System.Windows.Forms.RadioButton
    Friend WithEvents OptHD As System.Windows.Forms.RadioButton
    Friend WithEvents OptHG As System.Windows.Forms.RadioButton
    Friend WithEvents GrpOptLigne As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpOptFenêtre As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpOptPointBase As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptPolyLine As System.Windows.Forms.RadioButton
    Friend WithEvents OptLine As System.Windows.Forms.RadioButton
    Friend WithEvents OptFenêtre As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChpZ As GaldaNex.TextBoxPlus
    Friend WithEvents LblZ As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpY As GaldaNex.TextBoxPlus
    Friend WithEvents LblY As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpX As GaldaNex.TextBoxPlus
    Friend WithEvents LblX As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptInsBase As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnPickPointBase As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptMD As System.Windows.Forms.RadioButton
    Friend WithEvents OptMG As System.Windows.Forms.RadioButton
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblPanel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptCE As System.Windows.Forms.RadioButton
End Class
