<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFPropPts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFPropPts))
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.GrpTP = New Infragistics.Win.Misc.UltraGroupBox
        Me.GrpUcsPosition = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpUcsPositionZ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpUcsPositionY = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpUcsPositionX = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpCoupe = New GaldaNex.TextBoxPlus
        Me.LblCoupe = New System.Windows.Forms.Label
        Me.ChpKlabel = New GaldaNex.TextBoxPlus
        Me.LblDiamètre = New System.Windows.Forms.Label
        Me.ChpDiamètre = New GaldaNex.TextBoxPlus
        Me.ChpAngle = New GaldaNex.TextBoxPlus
        Me.LblKlabel = New System.Windows.Forms.Label
        Me.LblAngle = New System.Windows.Forms.Label
        Me.LblKvalue = New System.Windows.Forms.Label
        Me.ChpKvalue = New GaldaNex.TextBoxPlus
        Me.GrpWcsPosition = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpWcsPositionZ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpWcsPositionY = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpWcsPositionX = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblPositionZ = New System.Windows.Forms.Label
        Me.LblPositionY = New System.Windows.Forms.Label
        Me.LblPositionX = New System.Windows.Forms.Label
        Me.GrpOrigine = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ChpOrigineZ = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpOrigineY = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpOrigineX = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblOrigineY = New System.Windows.Forms.Label
        Me.LblOrigineX = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnDownPts = New Infragistics.Win.Misc.UltraButton
        Me.BtnUpPts = New Infragistics.Win.Misc.UltraButton
        Me.ChpPtsIndex = New GaldaNex.TextBoxPlus
        Me.LblTypeSoudure = New System.Windows.Forms.Label
        Me.ChpTypeSoudure = New System.Windows.Forms.TextBox
        CType(Me.GrpTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTP.SuspendLayout()
        CType(Me.GrpUcsPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpUcsPosition.SuspendLayout()
        CType(Me.ChpUcsPositionZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpUcsPositionY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpUcsPositionX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.GrpWcsPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpWcsPosition.SuspendLayout()
        CType(Me.ChpWcsPositionZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpWcsPositionY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpWcsPositionX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOrigine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOrigine.SuspendLayout()
        CType(Me.ChpOrigineZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpOrigineY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpOrigineX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(257, 590)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(112, 37)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Fermer"
        '
        'GrpTP
        '
        Me.GrpTP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpTP.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpTP.ContentAreaAppearance = Appearance2
        Me.GrpTP.Controls.Add(Me.GrpUcsPosition)
        Me.GrpTP.Controls.Add(Me.UltraGroupBox1)
        Me.GrpTP.Controls.Add(Me.GrpWcsPosition)
        Me.GrpTP.Controls.Add(Me.GrpOrigine)
        Me.GrpTP.Controls.Add(Me.Label1)
        Me.GrpTP.Controls.Add(Me.BtnDownPts)
        Me.GrpTP.Controls.Add(Me.BtnUpPts)
        Me.GrpTP.Controls.Add(Me.ChpPtsIndex)
        Me.GrpTP.Location = New System.Drawing.Point(6, 6)
        Me.GrpTP.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrpTP.Name = "GrpTP"
        Me.GrpTP.Size = New System.Drawing.Size(363, 579)
        Me.GrpTP.TabIndex = 0
        Me.GrpTP.Text = "Propriétés"
        Me.GrpTP.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'GrpUcsPosition
        '
        Me.GrpUcsPosition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.GrpUcsPosition.ContentAreaAppearance = Appearance3
        Me.GrpUcsPosition.Controls.Add(Me.ChpUcsPositionZ)
        Me.GrpUcsPosition.Controls.Add(Me.ChpUcsPositionY)
        Me.GrpUcsPosition.Controls.Add(Me.ChpUcsPositionX)
        Me.GrpUcsPosition.Controls.Add(Me.Label3)
        Me.GrpUcsPosition.Controls.Add(Me.Label4)
        Me.GrpUcsPosition.Controls.Add(Me.Label5)
        Me.GrpUcsPosition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrpUcsPosition.Location = New System.Drawing.Point(6, 465)
        Me.GrpUcsPosition.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrpUcsPosition.Name = "GrpUcsPosition"
        Me.GrpUcsPosition.Size = New System.Drawing.Size(351, 105)
        Me.GrpUcsPosition.TabIndex = 32
        Me.GrpUcsPosition.Text = "Ucs Position"
        Me.GrpUcsPosition.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpUcsPositionZ
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Me.ChpUcsPositionZ.Appearance = Appearance4
        Me.ChpUcsPositionZ.BackColor = System.Drawing.Color.White
        Me.ChpUcsPositionZ.FormatString = "0.#"
        Me.ChpUcsPositionZ.Location = New System.Drawing.Point(36, 73)
        Me.ChpUcsPositionZ.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpUcsPositionZ.Name = "ChpUcsPositionZ"
        Me.ChpUcsPositionZ.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpUcsPositionZ.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpUcsPositionZ.Size = New System.Drawing.Size(309, 25)
        Me.ChpUcsPositionZ.TabIndex = 32
        '
        'ChpUcsPositionY
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Me.ChpUcsPositionY.Appearance = Appearance5
        Me.ChpUcsPositionY.BackColor = System.Drawing.Color.White
        Me.ChpUcsPositionY.FormatString = "0.#"
        Me.ChpUcsPositionY.Location = New System.Drawing.Point(36, 48)
        Me.ChpUcsPositionY.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpUcsPositionY.Name = "ChpUcsPositionY"
        Me.ChpUcsPositionY.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpUcsPositionY.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpUcsPositionY.Size = New System.Drawing.Size(309, 25)
        Me.ChpUcsPositionY.TabIndex = 31
        '
        'ChpUcsPositionX
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Me.ChpUcsPositionX.Appearance = Appearance6
        Me.ChpUcsPositionX.BackColor = System.Drawing.Color.White
        Me.ChpUcsPositionX.FormatString = "0.#"
        Me.ChpUcsPositionX.Location = New System.Drawing.Point(36, 24)
        Me.ChpUcsPositionX.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpUcsPositionX.Name = "ChpUcsPositionX"
        Me.ChpUcsPositionX.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpUcsPositionX.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpUcsPositionX.Size = New System.Drawing.Size(309, 25)
        Me.ChpUcsPositionX.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 73)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 23)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Z"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 48)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 23)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Y"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 25)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 23)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "X"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance7
        Me.UltraGroupBox1.Controls.Add(Me.ChpTypeSoudure)
        Me.UltraGroupBox1.Controls.Add(Me.LblTypeSoudure)
        Me.UltraGroupBox1.Controls.Add(Me.ChpCoupe)
        Me.UltraGroupBox1.Controls.Add(Me.LblCoupe)
        Me.UltraGroupBox1.Controls.Add(Me.ChpKlabel)
        Me.UltraGroupBox1.Controls.Add(Me.LblDiamètre)
        Me.UltraGroupBox1.Controls.Add(Me.ChpDiamètre)
        Me.UltraGroupBox1.Controls.Add(Me.ChpAngle)
        Me.UltraGroupBox1.Controls.Add(Me.LblKlabel)
        Me.UltraGroupBox1.Controls.Add(Me.LblAngle)
        Me.UltraGroupBox1.Controls.Add(Me.LblKvalue)
        Me.UltraGroupBox1.Controls.Add(Me.ChpKvalue)
        Me.UltraGroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGroupBox1.Location = New System.Drawing.Point(6, 53)
        Me.UltraGroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(351, 188)
        Me.UltraGroupBox1.TabIndex = 31
        Me.UltraGroupBox1.Text = "Général"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpCoupe
        '
        Me.ChpCoupe.BackColor = System.Drawing.Color.White
        Me.ChpCoupe.CustomNumFormat = "{0:0.00}"
        Me.ChpCoupe.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpCoupe.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpCoupe.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpCoupe.FileFolder = Nothing
        Me.ChpCoupe.Format = GaldaNex.TextBoxPlus.FormatType.RealNumber
        Me.ChpCoupe.FormatNumType = GaldaNex.TextBoxPlus.NumType.DoublePositif
        Me.ChpCoupe.FullfilePath = Nothing
        Me.ChpCoupe.FullFolderPath = Nothing
        Me.ChpCoupe.Location = New System.Drawing.Point(226, 125)
        Me.ChpCoupe.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpCoupe.Name = "ChpCoupe"
        Me.ChpCoupe.PrefixFolder = Nothing
        Me.ChpCoupe.PrefixFolderName = Nothing
        Me.ChpCoupe.ReadOnly = True
        Me.ChpCoupe.ReadOnlyBackColor = System.Drawing.Color.White
        Me.ChpCoupe.Size = New System.Drawing.Size(118, 23)
        Me.ChpCoupe.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpCoupe.TabIndex = 16
        Me.ChpCoupe.Text = "0.00"
        Me.ChpCoupe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpCoupe.TextHold = "0.00"
        Me.ChpCoupe.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'LblCoupe
        '
        Me.LblCoupe.BackColor = System.Drawing.Color.Transparent
        Me.LblCoupe.Location = New System.Drawing.Point(9, 125)
        Me.LblCoupe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCoupe.Name = "LblCoupe"
        Me.LblCoupe.Size = New System.Drawing.Size(203, 22)
        Me.LblCoupe.TabIndex = 15
        Me.LblCoupe.Text = "Coupe"
        Me.LblCoupe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpKlabel
        '
        Me.ChpKlabel.BackColor = System.Drawing.Color.White
        Me.ChpKlabel.CustomNumFormat = ""
        Me.ChpKlabel.EmptyValide = True
        Me.ChpKlabel.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpKlabel.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpKlabel.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpKlabel.FileFolder = Nothing
        Me.ChpKlabel.FormatNumType = GaldaNex.TextBoxPlus.NumType.Any
        Me.ChpKlabel.FullfilePath = Nothing
        Me.ChpKlabel.FullFolderPath = Nothing
        Me.ChpKlabel.Location = New System.Drawing.Point(226, 24)
        Me.ChpKlabel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpKlabel.Name = "ChpKlabel"
        Me.ChpKlabel.PrefixFolder = Nothing
        Me.ChpKlabel.PrefixFolderName = Nothing
        Me.ChpKlabel.ReadOnly = True
        Me.ChpKlabel.ReadOnlyBackColor = System.Drawing.Color.White
        Me.ChpKlabel.Size = New System.Drawing.Size(118, 23)
        Me.ChpKlabel.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpKlabel.TabIndex = 10
        Me.ChpKlabel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpKlabel.Value = Nothing
        '
        'LblDiamètre
        '
        Me.LblDiamètre.BackColor = System.Drawing.Color.Transparent
        Me.LblDiamètre.Location = New System.Drawing.Point(9, 75)
        Me.LblDiamètre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDiamètre.Name = "LblDiamètre"
        Me.LblDiamètre.Size = New System.Drawing.Size(203, 22)
        Me.LblDiamètre.TabIndex = 2
        Me.LblDiamètre.Text = "Diamètre"
        Me.LblDiamètre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpDiamètre
        '
        Me.ChpDiamètre.BackColor = System.Drawing.Color.White
        Me.ChpDiamètre.CustomNumFormat = "{0:0.00}"
        Me.ChpDiamètre.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.FileFolder = Nothing
        Me.ChpDiamètre.Format = GaldaNex.TextBoxPlus.FormatType.RealNumber
        Me.ChpDiamètre.FormatNumType = GaldaNex.TextBoxPlus.NumType.DoublePositif
        Me.ChpDiamètre.FullfilePath = Nothing
        Me.ChpDiamètre.FullFolderPath = Nothing
        Me.ChpDiamètre.Location = New System.Drawing.Point(226, 75)
        Me.ChpDiamètre.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpDiamètre.Name = "ChpDiamètre"
        Me.ChpDiamètre.PrefixFolder = Nothing
        Me.ChpDiamètre.PrefixFolderName = Nothing
        Me.ChpDiamètre.ReadOnly = True
        Me.ChpDiamètre.ReadOnlyBackColor = System.Drawing.Color.White
        Me.ChpDiamètre.Size = New System.Drawing.Size(118, 23)
        Me.ChpDiamètre.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre.TabIndex = 3
        Me.ChpDiamètre.Text = "0.00"
        Me.ChpDiamètre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDiamètre.TextHold = "0.00"
        Me.ChpDiamètre.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'ChpAngle
        '
        Me.ChpAngle.BackColor = System.Drawing.Color.White
        Me.ChpAngle.CustomNumFormat = "{0:0.00}"
        Me.ChpAngle.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpAngle.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpAngle.FileFolder = Nothing
        Me.ChpAngle.Format = GaldaNex.TextBoxPlus.FormatType.RealNumber
        Me.ChpAngle.FormatNumType = GaldaNex.TextBoxPlus.NumType.DoublePositif
        Me.ChpAngle.FullfilePath = Nothing
        Me.ChpAngle.FullFolderPath = Nothing
        Me.ChpAngle.Location = New System.Drawing.Point(226, 100)
        Me.ChpAngle.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpAngle.Name = "ChpAngle"
        Me.ChpAngle.PrefixFolder = Nothing
        Me.ChpAngle.PrefixFolderName = Nothing
        Me.ChpAngle.ReadOnly = True
        Me.ChpAngle.ReadOnlyBackColor = System.Drawing.Color.White
        Me.ChpAngle.Size = New System.Drawing.Size(118, 23)
        Me.ChpAngle.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpAngle.TabIndex = 14
        Me.ChpAngle.Text = "0.00"
        Me.ChpAngle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpAngle.TextHold = "0.00"
        Me.ChpAngle.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'LblKlabel
        '
        Me.LblKlabel.BackColor = System.Drawing.Color.Transparent
        Me.LblKlabel.Location = New System.Drawing.Point(9, 24)
        Me.LblKlabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblKlabel.Name = "LblKlabel"
        Me.LblKlabel.Size = New System.Drawing.Size(208, 22)
        Me.LblKlabel.TabIndex = 9
        Me.LblKlabel.Text = "Nom du Paramètre K"
        Me.LblKlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblAngle
        '
        Me.LblAngle.BackColor = System.Drawing.Color.Transparent
        Me.LblAngle.Location = New System.Drawing.Point(9, 100)
        Me.LblAngle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAngle.Name = "LblAngle"
        Me.LblAngle.Size = New System.Drawing.Size(203, 22)
        Me.LblAngle.TabIndex = 13
        Me.LblAngle.Text = "Angle"
        Me.LblAngle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblKvalue
        '
        Me.LblKvalue.BackColor = System.Drawing.Color.Transparent
        Me.LblKvalue.Location = New System.Drawing.Point(9, 50)
        Me.LblKvalue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblKvalue.Name = "LblKvalue"
        Me.LblKvalue.Size = New System.Drawing.Size(208, 22)
        Me.LblKvalue.TabIndex = 11
        Me.LblKvalue.Text = "Valeur du Paramètre K"
        Me.LblKvalue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpKvalue
        '
        Me.ChpKvalue.BackColor = System.Drawing.Color.White
        Me.ChpKvalue.CustomNumFormat = "{0:0.00}"
        Me.ChpKvalue.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpKvalue.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpKvalue.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpKvalue.FileFolder = Nothing
        Me.ChpKvalue.Format = GaldaNex.TextBoxPlus.FormatType.RealNumber
        Me.ChpKvalue.FormatNumType = GaldaNex.TextBoxPlus.NumType.DoublePositif
        Me.ChpKvalue.FullfilePath = Nothing
        Me.ChpKvalue.FullFolderPath = Nothing
        Me.ChpKvalue.Location = New System.Drawing.Point(226, 50)
        Me.ChpKvalue.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpKvalue.Name = "ChpKvalue"
        Me.ChpKvalue.PrefixFolder = Nothing
        Me.ChpKvalue.PrefixFolderName = Nothing
        Me.ChpKvalue.ReadOnly = True
        Me.ChpKvalue.ReadOnlyBackColor = System.Drawing.Color.White
        Me.ChpKvalue.Size = New System.Drawing.Size(118, 23)
        Me.ChpKvalue.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpKvalue.TabIndex = 12
        Me.ChpKvalue.Text = "0.00"
        Me.ChpKvalue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpKvalue.TextHold = "0.00"
        Me.ChpKvalue.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'GrpWcsPosition
        '
        Me.GrpWcsPosition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.GrpWcsPosition.ContentAreaAppearance = Appearance8
        Me.GrpWcsPosition.Controls.Add(Me.ChpWcsPositionZ)
        Me.GrpWcsPosition.Controls.Add(Me.ChpWcsPositionY)
        Me.GrpWcsPosition.Controls.Add(Me.ChpWcsPositionX)
        Me.GrpWcsPosition.Controls.Add(Me.LblPositionZ)
        Me.GrpWcsPosition.Controls.Add(Me.LblPositionY)
        Me.GrpWcsPosition.Controls.Add(Me.LblPositionX)
        Me.GrpWcsPosition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrpWcsPosition.Location = New System.Drawing.Point(6, 356)
        Me.GrpWcsPosition.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrpWcsPosition.Name = "GrpWcsPosition"
        Me.GrpWcsPosition.Size = New System.Drawing.Size(351, 103)
        Me.GrpWcsPosition.TabIndex = 30
        Me.GrpWcsPosition.Text = "Wcs Position"
        Me.GrpWcsPosition.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpWcsPositionZ
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Me.ChpWcsPositionZ.Appearance = Appearance9
        Me.ChpWcsPositionZ.BackColor = System.Drawing.Color.White
        Me.ChpWcsPositionZ.FormatString = "0.#"
        Me.ChpWcsPositionZ.Location = New System.Drawing.Point(36, 73)
        Me.ChpWcsPositionZ.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpWcsPositionZ.Name = "ChpWcsPositionZ"
        Me.ChpWcsPositionZ.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpWcsPositionZ.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpWcsPositionZ.Size = New System.Drawing.Size(309, 25)
        Me.ChpWcsPositionZ.TabIndex = 32
        '
        'ChpWcsPositionY
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Me.ChpWcsPositionY.Appearance = Appearance10
        Me.ChpWcsPositionY.BackColor = System.Drawing.Color.White
        Me.ChpWcsPositionY.FormatString = "0.#"
        Me.ChpWcsPositionY.Location = New System.Drawing.Point(36, 48)
        Me.ChpWcsPositionY.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpWcsPositionY.Name = "ChpWcsPositionY"
        Me.ChpWcsPositionY.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpWcsPositionY.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpWcsPositionY.Size = New System.Drawing.Size(309, 25)
        Me.ChpWcsPositionY.TabIndex = 31
        '
        'ChpWcsPositionX
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Me.ChpWcsPositionX.Appearance = Appearance11
        Me.ChpWcsPositionX.BackColor = System.Drawing.Color.White
        Me.ChpWcsPositionX.FormatString = "0.#"
        Me.ChpWcsPositionX.Location = New System.Drawing.Point(36, 24)
        Me.ChpWcsPositionX.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpWcsPositionX.Name = "ChpWcsPositionX"
        Me.ChpWcsPositionX.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpWcsPositionX.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpWcsPositionX.Size = New System.Drawing.Size(309, 25)
        Me.ChpWcsPositionX.TabIndex = 30
        '
        'LblPositionZ
        '
        Me.LblPositionZ.BackColor = System.Drawing.Color.Transparent
        Me.LblPositionZ.Location = New System.Drawing.Point(6, 73)
        Me.LblPositionZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPositionZ.Name = "LblPositionZ"
        Me.LblPositionZ.Size = New System.Drawing.Size(23, 23)
        Me.LblPositionZ.TabIndex = 28
        Me.LblPositionZ.Text = "Z"
        Me.LblPositionZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPositionY
        '
        Me.LblPositionY.BackColor = System.Drawing.Color.Transparent
        Me.LblPositionY.Location = New System.Drawing.Point(6, 48)
        Me.LblPositionY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPositionY.Name = "LblPositionY"
        Me.LblPositionY.Size = New System.Drawing.Size(23, 23)
        Me.LblPositionY.TabIndex = 27
        Me.LblPositionY.Text = "Y"
        Me.LblPositionY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPositionX
        '
        Me.LblPositionX.BackColor = System.Drawing.Color.Transparent
        Me.LblPositionX.Location = New System.Drawing.Point(6, 25)
        Me.LblPositionX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPositionX.Name = "LblPositionX"
        Me.LblPositionX.Size = New System.Drawing.Size(23, 23)
        Me.LblPositionX.TabIndex = 26
        Me.LblPositionX.Text = "X"
        Me.LblPositionX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpOrigine
        '
        Me.GrpOrigine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.GrpOrigine.ContentAreaAppearance = Appearance12
        Me.GrpOrigine.Controls.Add(Me.Label2)
        Me.GrpOrigine.Controls.Add(Me.ChpOrigineZ)
        Me.GrpOrigine.Controls.Add(Me.ChpOrigineY)
        Me.GrpOrigine.Controls.Add(Me.ChpOrigineX)
        Me.GrpOrigine.Controls.Add(Me.LblOrigineY)
        Me.GrpOrigine.Controls.Add(Me.LblOrigineX)
        Me.GrpOrigine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrpOrigine.Location = New System.Drawing.Point(6, 247)
        Me.GrpOrigine.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrpOrigine.Name = "GrpOrigine"
        Me.GrpOrigine.Size = New System.Drawing.Size(351, 103)
        Me.GrpOrigine.TabIndex = 29
        Me.GrpOrigine.Text = "Origine"
        Me.GrpOrigine.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(6, 73)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 23)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Z"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpOrigineZ
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Me.ChpOrigineZ.Appearance = Appearance13
        Me.ChpOrigineZ.BackColor = System.Drawing.Color.White
        Me.ChpOrigineZ.FormatString = "0.#"
        Me.ChpOrigineZ.Location = New System.Drawing.Point(36, 73)
        Me.ChpOrigineZ.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpOrigineZ.Name = "ChpOrigineZ"
        Me.ChpOrigineZ.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpOrigineZ.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpOrigineZ.Size = New System.Drawing.Size(309, 25)
        Me.ChpOrigineZ.TabIndex = 29
        '
        'ChpOrigineY
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Me.ChpOrigineY.Appearance = Appearance14
        Me.ChpOrigineY.BackColor = System.Drawing.Color.White
        Me.ChpOrigineY.FormatString = "0.#"
        Me.ChpOrigineY.Location = New System.Drawing.Point(36, 48)
        Me.ChpOrigineY.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpOrigineY.Name = "ChpOrigineY"
        Me.ChpOrigineY.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpOrigineY.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpOrigineY.Size = New System.Drawing.Size(309, 25)
        Me.ChpOrigineY.TabIndex = 28
        '
        'ChpOrigineX
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Me.ChpOrigineX.Appearance = Appearance15
        Me.ChpOrigineX.BackColor = System.Drawing.Color.White
        Me.ChpOrigineX.FormatString = "0.#"
        Me.ChpOrigineX.Location = New System.Drawing.Point(36, 24)
        Me.ChpOrigineX.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpOrigineX.Name = "ChpOrigineX"
        Me.ChpOrigineX.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ChpOrigineX.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpOrigineX.Size = New System.Drawing.Size(309, 25)
        Me.ChpOrigineX.TabIndex = 2
        '
        'LblOrigineY
        '
        Me.LblOrigineY.BackColor = System.Drawing.Color.Transparent
        Me.LblOrigineY.Location = New System.Drawing.Point(6, 48)
        Me.LblOrigineY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblOrigineY.Name = "LblOrigineY"
        Me.LblOrigineY.Size = New System.Drawing.Size(23, 23)
        Me.LblOrigineY.TabIndex = 27
        Me.LblOrigineY.Text = "Y"
        Me.LblOrigineY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOrigineX
        '
        Me.LblOrigineX.BackColor = System.Drawing.Color.Transparent
        Me.LblOrigineX.Location = New System.Drawing.Point(6, 25)
        Me.LblOrigineX.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblOrigineX.Name = "LblOrigineX"
        Me.LblOrigineX.Size = New System.Drawing.Size(23, 23)
        Me.LblOrigineX.TabIndex = 26
        Me.LblOrigineX.Text = "X"
        Me.LblOrigineX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(225, 22)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Points Pts"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnDownPts
        '
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        Me.BtnDownPts.Appearance = Appearance16
        Me.BtnDownPts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnDownPts.ImageSize = New System.Drawing.Size(11, 11)
        Me.BtnDownPts.Location = New System.Drawing.Point(238, 24)
        Me.BtnDownPts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnDownPts.Name = "BtnDownPts"
        Me.BtnDownPts.ShowFocusRect = False
        Me.BtnDownPts.Size = New System.Drawing.Size(23, 23)
        Me.BtnDownPts.TabIndex = 6
        '
        'BtnUpPts
        '
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Me.BtnUpPts.Appearance = Appearance17
        Me.BtnUpPts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnUpPts.ImageSize = New System.Drawing.Size(11, 11)
        Me.BtnUpPts.Location = New System.Drawing.Point(334, 24)
        Me.BtnUpPts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnUpPts.Name = "BtnUpPts"
        Me.BtnUpPts.ShowFocusRect = False
        Me.BtnUpPts.Size = New System.Drawing.Size(23, 23)
        Me.BtnUpPts.TabIndex = 4
        '
        'ChpPtsIndex
        '
        Me.ChpPtsIndex.BackColor = System.Drawing.SystemColors.Window
        Me.ChpPtsIndex.CustomNumFormat = "{0:0}"
        Me.ChpPtsIndex.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpPtsIndex.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpPtsIndex.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpPtsIndex.FileFolder = Nothing
        Me.ChpPtsIndex.Format = GaldaNex.TextBoxPlus.FormatType.RealNumber
        Me.ChpPtsIndex.FormatNumType = GaldaNex.TextBoxPlus.NumType.Integer
        Me.ChpPtsIndex.FullfilePath = Nothing
        Me.ChpPtsIndex.FullFolderPath = Nothing
        Me.ChpPtsIndex.Location = New System.Drawing.Point(262, 25)
        Me.ChpPtsIndex.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpPtsIndex.Name = "ChpPtsIndex"
        Me.ChpPtsIndex.PrefixFolder = Nothing
        Me.ChpPtsIndex.PrefixFolderName = Nothing
        Me.ChpPtsIndex.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpPtsIndex.Size = New System.Drawing.Size(70, 23)
        Me.ChpPtsIndex.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpPtsIndex.TabIndex = 5
        Me.ChpPtsIndex.Text = "0"
        Me.ChpPtsIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpPtsIndex.TextHold = "0"
        Me.ChpPtsIndex.Value = 0
        '
        'LblTypeSoudure
        '
        Me.LblTypeSoudure.BackColor = System.Drawing.Color.Transparent
        Me.LblTypeSoudure.Location = New System.Drawing.Point(9, 157)
        Me.LblTypeSoudure.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTypeSoudure.Name = "LblTypeSoudure"
        Me.LblTypeSoudure.Size = New System.Drawing.Size(203, 22)
        Me.LblTypeSoudure.TabIndex = 17
        Me.LblTypeSoudure.Text = "Type de soudure"
        Me.LblTypeSoudure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpTypeSoudure
        '
        Me.ChpTypeSoudure.Location = New System.Drawing.Point(226, 156)
        Me.ChpTypeSoudure.Name = "ChpTypeSoudure"
        Me.ChpTypeSoudure.Size = New System.Drawing.Size(118, 23)
        Me.ChpTypeSoudure.TabIndex = 18
        '
        'CFPropPts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(373, 634)
        Me.Controls.Add(Me.GrpTP)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFPropPts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propriétés des points de soudure Pts"
        CType(Me.GrpTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTP.ResumeLayout(False)
        Me.GrpTP.PerformLayout()
        CType(Me.GrpUcsPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpUcsPosition.ResumeLayout(False)
        Me.GrpUcsPosition.PerformLayout()
        CType(Me.ChpUcsPositionZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpUcsPositionY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpUcsPositionX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.GrpWcsPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpWcsPosition.ResumeLayout(False)
        Me.GrpWcsPosition.PerformLayout()
        CType(Me.ChpWcsPositionZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpWcsPositionY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpWcsPositionX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOrigine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOrigine.ResumeLayout(False)
        Me.GrpOrigine.PerformLayout()
        CType(Me.ChpOrigineZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpOrigineY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpOrigineX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpTP As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblDiamètre As System.Windows.Forms.Label
    Friend WithEvents ChpDiamètre As GaldaNex.TextBoxPlus
    Friend WithEvents BtnUpPts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpPtsIndex As GaldaNex.TextBoxPlus
    Friend WithEvents BtnDownPts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChpKvalue As GaldaNex.TextBoxPlus
    Friend WithEvents LblKvalue As System.Windows.Forms.Label
    Friend WithEvents ChpKlabel As GaldaNex.TextBoxPlus
    Friend WithEvents LblKlabel As System.Windows.Forms.Label
    Friend WithEvents ChpAngle As GaldaNex.TextBoxPlus
    Friend WithEvents LblAngle As System.Windows.Forms.Label
    Friend WithEvents LblPositionZ As System.Windows.Forms.Label
    Friend WithEvents LblPositionY As System.Windows.Forms.Label
    Friend WithEvents LblPositionX As System.Windows.Forms.Label
    Friend WithEvents GrpOrigine As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblOrigineY As System.Windows.Forms.Label
    Friend WithEvents LblOrigineX As System.Windows.Forms.Label
    Friend WithEvents GrpWcsPosition As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChpOrigineZ As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpOrigineY As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpOrigineX As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpWcsPositionZ As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpWcsPositionY As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpWcsPositionX As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpCoupe As GaldaNex.TextBoxPlus
    Friend WithEvents LblCoupe As System.Windows.Forms.Label
    Friend WithEvents GrpUcsPosition As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpUcsPositionZ As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpUcsPositionY As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpUcsPositionX As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblTypeSoudure As System.Windows.Forms.Label
    Friend WithEvents ChpTypeSoudure As System.Windows.Forms.TextBox
End Class
