<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFBsiStyle
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraButton1Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraButton10Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraButton11Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraButton12Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LblCFCAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnColorIndex_1Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnColorIndex_2Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnColorIndex_3Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnColorIndex_4Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnColorIndex_5Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnColorIndex_6Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnColorIndex_7Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BtnColorIndex_0Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("DlgColor")
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraPanel1Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel1Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LblLmaxAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LblDistanceMurAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFBsiStyle))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnInSudOuest = New Infragistics.Win.Misc.UltraButton
        Me.BtnInSudEst = New Infragistics.Win.Misc.UltraButton
        Me.BtnInNordOuest = New Infragistics.Win.Misc.UltraButton
        Me.BtnInNordEst = New Infragistics.Win.Misc.UltraButton
        Me.PbBsi_VH_2EX_STD = New System.Windows.Forms.PictureBox
        Me.PbBsi_VH_1EX_STD = New System.Windows.Forms.PictureBox
        Me.PbBsi_VH_2EX_COL = New System.Windows.Forms.PictureBox
        Me.PbBsi_VH_1EX_COL = New System.Windows.Forms.PictureBox
        Me.PbBsi_HH_2EX_STD = New System.Windows.Forms.PictureBox
        Me.PbBsi_HH_1EX_STD = New System.Windows.Forms.PictureBox
        Me.PbBsi_HH_2EX_COL = New System.Windows.Forms.PictureBox
        Me.PbBsi_HH_1EX_COL = New System.Windows.Forms.PictureBox
        Me.PbBsi_VV_2EX_STD = New System.Windows.Forms.PictureBox
        Me.PbBsi_COL = New System.Windows.Forms.PictureBox
        Me.PbBsi_VV_1EX_STD = New System.Windows.Forms.PictureBox
        Me.PbBsi_VV_2EX_COL = New System.Windows.Forms.PictureBox
        Me.PbBsi_HV_2EX_STD = New System.Windows.Forms.PictureBox
        Me.PbBsi_HV_1EX_STD = New System.Windows.Forms.PictureBox
        Me.PbBsi_VV_1EX_COL = New System.Windows.Forms.PictureBox
        Me.PbBsi_V = New System.Windows.Forms.PictureBox
        Me.PbBsi_HV_2EX_COL = New System.Windows.Forms.PictureBox
        Me.PbBsi_HV_1EX_COL = New System.Windows.Forms.PictureBox
        Me.PbBsi_H = New System.Windows.Forms.PictureBox
        Me.LblCFC = New Infragistics.Win.Misc.UltraLabel
        Me.BtnColorIndex_1 = New Infragistics.Win.Misc.UltraButton
        Me.BtnColorIndex_2 = New Infragistics.Win.Misc.UltraButton
        Me.BtnColorIndex_3 = New Infragistics.Win.Misc.UltraButton
        Me.BtnColorIndex_4 = New Infragistics.Win.Misc.UltraButton
        Me.BtnColorIndex_5 = New Infragistics.Win.Misc.UltraButton
        Me.BtnColorIndex_6 = New Infragistics.Win.Misc.UltraButton
        Me.BtnColorIndex_7 = New Infragistics.Win.Misc.UltraButton
        Me.BtnColorIndex_0 = New Infragistics.Win.Misc.UltraButton
        Me.ChpColorIndex = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.ChpLMax = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpDistanceMur = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblLmax = New Infragistics.Win.Misc.UltraLabel
        Me.LblDistanceMur = New Infragistics.Win.Misc.UltraLabel
        CType(Me.PbBsi_VH_2EX_STD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_VH_1EX_STD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_VH_2EX_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_VH_1EX_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_HH_2EX_STD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_HH_1EX_STD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_HH_2EX_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_HH_1EX_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_VV_2EX_STD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_VV_1EX_STD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_VV_2EX_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_HV_2EX_STD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_HV_1EX_STD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_VV_1EX_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_V, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_HV_2EX_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_HV_1EX_COL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbBsi_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpColorIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDistanceMur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackControl
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(5, 195)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(555, 26)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        Me.ToolTip.SetToolTip(Me.BtnOk, "Pressez ici pour valider ou la touche [ESC]")
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnInSudOuest
        '
        Me.BtnInSudOuest.AcceptsFocus = False
        UltraButton1Appearance.BackColor = System.Drawing.Color.Transparent
        UltraButton1Appearance.Image = My.Resources.Resources.BtnInSudOuest
        Me.BtnInSudOuest.Appearance = UltraButton1Appearance
        Me.BtnInSudOuest.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButtonControl
        Me.BtnInSudOuest.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BtnInSudOuest.Location = New System.Drawing.Point(0, 32)
        Me.BtnInSudOuest.Name = "BtnInSudOuest"
        Me.BtnInSudOuest.ShowFocusRect = False
        Me.BtnInSudOuest.Size = New System.Drawing.Size(25, 25)
        Me.BtnInSudOuest.TabIndex = 25
        Me.ToolTip.SetToolTip(Me.BtnInSudOuest, "Entrée Sud Ouest")
        '
        'BtnInSudEst
        '
        Me.BtnInSudEst.AcceptsFocus = False
        UltraButton10Appearance.BackColor = System.Drawing.Color.Transparent
        UltraButton10Appearance.Image = My.Resources.Resources.BtnInSudEst
        Me.BtnInSudEst.Appearance = UltraButton10Appearance
        Me.BtnInSudEst.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButtonControl
        Me.BtnInSudEst.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BtnInSudEst.Location = New System.Drawing.Point(32, 32)
        Me.BtnInSudEst.Name = "BtnInSudEst"
        Me.BtnInSudEst.ShowFocusRect = False
        Me.BtnInSudEst.Size = New System.Drawing.Size(25, 25)
        Me.BtnInSudEst.TabIndex = 26
        Me.ToolTip.SetToolTip(Me.BtnInSudEst, "Entrée Sud Est")
        '
        'BtnInNordOuest
        '
        Me.BtnInNordOuest.AcceptsFocus = False
        UltraButton11Appearance.BackColor = System.Drawing.Color.Transparent
        UltraButton11Appearance.Image = My.Resources.Resources.BtnInNordOuest
        Me.BtnInNordOuest.Appearance = UltraButton11Appearance
        Me.BtnInNordOuest.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButtonControl
        Me.BtnInNordOuest.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BtnInNordOuest.Location = New System.Drawing.Point(0, 0)
        Me.BtnInNordOuest.Name = "BtnInNordOuest"
        Me.BtnInNordOuest.ShowFocusRect = False
        Me.BtnInNordOuest.Size = New System.Drawing.Size(25, 25)
        Me.BtnInNordOuest.TabIndex = 27
        Me.ToolTip.SetToolTip(Me.BtnInNordOuest, "Entrée Nord Ouest")
        '
        'BtnInNordEst
        '
        Me.BtnInNordEst.AcceptsFocus = False
        UltraButton12Appearance.BackColor = System.Drawing.Color.Transparent
        UltraButton12Appearance.Image = My.Resources.Resources.BtnInNordEst
        Me.BtnInNordEst.Appearance = UltraButton12Appearance
        Me.BtnInNordEst.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButtonControl
        Me.BtnInNordEst.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BtnInNordEst.Location = New System.Drawing.Point(32, 0)
        Me.BtnInNordEst.Name = "BtnInNordEst"
        Me.BtnInNordEst.ShowFocusRect = False
        Me.BtnInNordEst.Size = New System.Drawing.Size(25, 25)
        Me.BtnInNordEst.TabIndex = 28
        Me.ToolTip.SetToolTip(Me.BtnInNordEst, "Entrée Nord Est")
        '
        'PbBsi_VH_2EX_STD
        '
        Me.PbBsi_VH_2EX_STD.BackColor = System.Drawing.Color.White
        Me.PbBsi_VH_2EX_STD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_VH_2EX_STD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_VH_2EX_STD.Image = My.Resources.Resources.Bsi_VH_2EX_STD
        Me.PbBsi_VH_2EX_STD.Location = New System.Drawing.Point(129, 68)
        Me.PbBsi_VH_2EX_STD.Name = "PbBsi_VH_2EX_STD"
        Me.PbBsi_VH_2EX_STD.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_VH_2EX_STD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_VH_2EX_STD.TabIndex = 23
        Me.PbBsi_VH_2EX_STD.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_VH_2EX_STD, "Style Vertical 2 zones extérieures standard")
        '
        'PbBsi_VH_1EX_STD
        '
        Me.PbBsi_VH_1EX_STD.BackColor = System.Drawing.Color.White
        Me.PbBsi_VH_1EX_STD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_VH_1EX_STD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_VH_1EX_STD.Image = My.Resources.Resources.Bsi_VH_1EX_STD
        Me.PbBsi_VH_1EX_STD.Location = New System.Drawing.Point(67, 68)
        Me.PbBsi_VH_1EX_STD.Name = "PbBsi_VH_1EX_STD"
        Me.PbBsi_VH_1EX_STD.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_VH_1EX_STD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_VH_1EX_STD.TabIndex = 22
        Me.PbBsi_VH_1EX_STD.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_VH_1EX_STD, "Style Vertical 1 zone extérieure standard")
        '
        'PbBsi_VH_2EX_COL
        '
        Me.PbBsi_VH_2EX_COL.BackColor = System.Drawing.Color.White
        Me.PbBsi_VH_2EX_COL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_VH_2EX_COL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_VH_2EX_COL.Image = My.Resources.Resources.Bsi_VV_2EX_COL
        Me.PbBsi_VH_2EX_COL.Location = New System.Drawing.Point(502, 69)
        Me.PbBsi_VH_2EX_COL.Name = "PbBsi_VH_2EX_COL"
        Me.PbBsi_VH_2EX_COL.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_VH_2EX_COL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_VH_2EX_COL.TabIndex = 21
        Me.PbBsi_VH_2EX_COL.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_VH_2EX_COL, "Style Vertical 2 zones extérieures en colimasson")
        '
        'PbBsi_VH_1EX_COL
        '
        Me.PbBsi_VH_1EX_COL.BackColor = System.Drawing.Color.White
        Me.PbBsi_VH_1EX_COL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_VH_1EX_COL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_VH_1EX_COL.Image = My.Resources.Resources.Bsi_VH_1EX_COL
        Me.PbBsi_VH_1EX_COL.Location = New System.Drawing.Point(315, 68)
        Me.PbBsi_VH_1EX_COL.Name = "PbBsi_VH_1EX_COL"
        Me.PbBsi_VH_1EX_COL.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_VH_1EX_COL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_VH_1EX_COL.TabIndex = 20
        Me.PbBsi_VH_1EX_COL.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_VH_1EX_COL, "Style Vertical 1 zone extérieure en colimasson")
        '
        'PbBsi_HH_2EX_STD
        '
        Me.PbBsi_HH_2EX_STD.BackColor = System.Drawing.Color.White
        Me.PbBsi_HH_2EX_STD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_HH_2EX_STD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_HH_2EX_STD.Image = My.Resources.Resources.Bsi_HH_2EX_STD
        Me.PbBsi_HH_2EX_STD.Location = New System.Drawing.Point(129, 5)
        Me.PbBsi_HH_2EX_STD.Name = "PbBsi_HH_2EX_STD"
        Me.PbBsi_HH_2EX_STD.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_HH_2EX_STD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_HH_2EX_STD.TabIndex = 19
        Me.PbBsi_HH_2EX_STD.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_HH_2EX_STD, "Style Horizontal 2 zones extérieures standard")
        '
        'PbBsi_HH_1EX_STD
        '
        Me.PbBsi_HH_1EX_STD.BackColor = System.Drawing.Color.White
        Me.PbBsi_HH_1EX_STD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_HH_1EX_STD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_HH_1EX_STD.Image = My.Resources.Resources.Bsi_HH_1EX_STD
        Me.PbBsi_HH_1EX_STD.Location = New System.Drawing.Point(67, 5)
        Me.PbBsi_HH_1EX_STD.Name = "PbBsi_HH_1EX_STD"
        Me.PbBsi_HH_1EX_STD.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_HH_1EX_STD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_HH_1EX_STD.TabIndex = 18
        Me.PbBsi_HH_1EX_STD.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_HH_1EX_STD, "Style Horizontal 1 zone extérieure standard")
        '
        'PbBsi_HH_2EX_COL
        '
        Me.PbBsi_HH_2EX_COL.BackColor = System.Drawing.Color.White
        Me.PbBsi_HH_2EX_COL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_HH_2EX_COL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_HH_2EX_COL.Image = My.Resources.Resources.Bsi_HH_2EX_COL
        Me.PbBsi_HH_2EX_COL.Location = New System.Drawing.Point(377, 5)
        Me.PbBsi_HH_2EX_COL.Name = "PbBsi_HH_2EX_COL"
        Me.PbBsi_HH_2EX_COL.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_HH_2EX_COL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_HH_2EX_COL.TabIndex = 17
        Me.PbBsi_HH_2EX_COL.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_HH_2EX_COL, "Style Horizontal 2 zones extérieures en colimasson")
        '
        'PbBsi_HH_1EX_COL
        '
        Me.PbBsi_HH_1EX_COL.BackColor = System.Drawing.Color.White
        Me.PbBsi_HH_1EX_COL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_HH_1EX_COL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_HH_1EX_COL.Image = My.Resources.Resources.Bsi_HH_1EX_COL
        Me.PbBsi_HH_1EX_COL.Location = New System.Drawing.Point(315, 5)
        Me.PbBsi_HH_1EX_COL.Name = "PbBsi_HH_1EX_COL"
        Me.PbBsi_HH_1EX_COL.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_HH_1EX_COL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_HH_1EX_COL.TabIndex = 16
        Me.PbBsi_HH_1EX_COL.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_HH_1EX_COL, "Style Horizontal 1 zone extérieure en colimasson")
        '
        'PbBsi_VV_2EX_STD
        '
        Me.PbBsi_VV_2EX_STD.BackColor = System.Drawing.Color.White
        Me.PbBsi_VV_2EX_STD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_VV_2EX_STD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_VV_2EX_STD.Image = My.Resources.Resources.Bsi_VV_2EX_STD
        Me.PbBsi_VV_2EX_STD.Location = New System.Drawing.Point(253, 68)
        Me.PbBsi_VV_2EX_STD.Name = "PbBsi_VV_2EX_STD"
        Me.PbBsi_VV_2EX_STD.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_VV_2EX_STD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_VV_2EX_STD.TabIndex = 11
        Me.PbBsi_VV_2EX_STD.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_VV_2EX_STD, "Style Vertical 2 zones extérieures standard")
        '
        'PbBsi_COL
        '
        Me.PbBsi_COL.BackColor = System.Drawing.Color.White
        Me.PbBsi_COL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_COL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_COL.Image = My.Resources.Resources.Bsi_COL
        Me.PbBsi_COL.Location = New System.Drawing.Point(5, 133)
        Me.PbBsi_COL.Name = "PbBsi_COL"
        Me.PbBsi_COL.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_COL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_COL.TabIndex = 10
        Me.PbBsi_COL.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_COL, "Style Colimasson")
        '
        'PbBsi_VV_1EX_STD
        '
        Me.PbBsi_VV_1EX_STD.BackColor = System.Drawing.Color.White
        Me.PbBsi_VV_1EX_STD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_VV_1EX_STD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_VV_1EX_STD.Image = My.Resources.Resources.Bsi_VV_1EX_STD
        Me.PbBsi_VV_1EX_STD.Location = New System.Drawing.Point(191, 68)
        Me.PbBsi_VV_1EX_STD.Name = "PbBsi_VV_1EX_STD"
        Me.PbBsi_VV_1EX_STD.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_VV_1EX_STD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_VV_1EX_STD.TabIndex = 9
        Me.PbBsi_VV_1EX_STD.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_VV_1EX_STD, "Style Vertical 1 zone extérieure standard")
        '
        'PbBsi_VV_2EX_COL
        '
        Me.PbBsi_VV_2EX_COL.BackColor = System.Drawing.Color.White
        Me.PbBsi_VV_2EX_COL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_VV_2EX_COL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_VV_2EX_COL.Image = My.Resources.Resources.Bsi_VV_2EX_COL
        Me.PbBsi_VV_2EX_COL.Location = New System.Drawing.Point(501, 5)
        Me.PbBsi_VV_2EX_COL.Name = "PbBsi_VV_2EX_COL"
        Me.PbBsi_VV_2EX_COL.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_VV_2EX_COL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_VV_2EX_COL.TabIndex = 8
        Me.PbBsi_VV_2EX_COL.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_VV_2EX_COL, "Style Vertical 2 zones extérieures en colimasson")
        '
        'PbBsi_HV_2EX_STD
        '
        Me.PbBsi_HV_2EX_STD.BackColor = System.Drawing.Color.White
        Me.PbBsi_HV_2EX_STD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_HV_2EX_STD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_HV_2EX_STD.Image = My.Resources.Resources.Bsi_HV_2EX_STD
        Me.PbBsi_HV_2EX_STD.Location = New System.Drawing.Point(253, 5)
        Me.PbBsi_HV_2EX_STD.Name = "PbBsi_HV_2EX_STD"
        Me.PbBsi_HV_2EX_STD.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_HV_2EX_STD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_HV_2EX_STD.TabIndex = 7
        Me.PbBsi_HV_2EX_STD.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_HV_2EX_STD, "Style Horizontal 2 zones extérieures standard")
        '
        'PbBsi_HV_1EX_STD
        '
        Me.PbBsi_HV_1EX_STD.BackColor = System.Drawing.Color.White
        Me.PbBsi_HV_1EX_STD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_HV_1EX_STD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_HV_1EX_STD.Image = My.Resources.Resources.Bsi_HV_1EX_STD
        Me.PbBsi_HV_1EX_STD.Location = New System.Drawing.Point(191, 5)
        Me.PbBsi_HV_1EX_STD.Name = "PbBsi_HV_1EX_STD"
        Me.PbBsi_HV_1EX_STD.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_HV_1EX_STD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_HV_1EX_STD.TabIndex = 6
        Me.PbBsi_HV_1EX_STD.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_HV_1EX_STD, "Style Horizontal 1 zone extérieure standard")
        '
        'PbBsi_VV_1EX_COL
        '
        Me.PbBsi_VV_1EX_COL.BackColor = System.Drawing.Color.White
        Me.PbBsi_VV_1EX_COL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_VV_1EX_COL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_VV_1EX_COL.Image = My.Resources.Resources.Bsi_VV_1EX_COL
        Me.PbBsi_VV_1EX_COL.Location = New System.Drawing.Point(439, 68)
        Me.PbBsi_VV_1EX_COL.Name = "PbBsi_VV_1EX_COL"
        Me.PbBsi_VV_1EX_COL.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_VV_1EX_COL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_VV_1EX_COL.TabIndex = 5
        Me.PbBsi_VV_1EX_COL.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_VV_1EX_COL, "Style Vertical 1 zone extérieure en colimasson")
        '
        'PbBsi_V
        '
        Me.PbBsi_V.BackColor = System.Drawing.Color.White
        Me.PbBsi_V.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_V.Image = My.Resources.Resources.Bsi_V
        Me.PbBsi_V.Location = New System.Drawing.Point(5, 69)
        Me.PbBsi_V.Name = "PbBsi_V"
        Me.PbBsi_V.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_V.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_V.TabIndex = 4
        Me.PbBsi_V.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_V, "Style Vertical")
        '
        'PbBsi_HV_2EX_COL
        '
        Me.PbBsi_HV_2EX_COL.BackColor = System.Drawing.Color.White
        Me.PbBsi_HV_2EX_COL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_HV_2EX_COL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_HV_2EX_COL.Image = My.Resources.Resources.Bsi_HV_2EX_COL
        Me.PbBsi_HV_2EX_COL.Location = New System.Drawing.Point(377, 69)
        Me.PbBsi_HV_2EX_COL.Name = "PbBsi_HV_2EX_COL"
        Me.PbBsi_HV_2EX_COL.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_HV_2EX_COL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_HV_2EX_COL.TabIndex = 2
        Me.PbBsi_HV_2EX_COL.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_HV_2EX_COL, "Style Horizontal 2 zones extérieures en colimasson")
        '
        'PbBsi_HV_1EX_COL
        '
        Me.PbBsi_HV_1EX_COL.BackColor = System.Drawing.Color.White
        Me.PbBsi_HV_1EX_COL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_HV_1EX_COL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_HV_1EX_COL.Image = My.Resources.Resources.Bsi_HV_1EX_COL
        Me.PbBsi_HV_1EX_COL.Location = New System.Drawing.Point(439, 5)
        Me.PbBsi_HV_1EX_COL.Name = "PbBsi_HV_1EX_COL"
        Me.PbBsi_HV_1EX_COL.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_HV_1EX_COL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_HV_1EX_COL.TabIndex = 1
        Me.PbBsi_HV_1EX_COL.TabStop = False
        Me.ToolTip.SetToolTip(Me.PbBsi_HV_1EX_COL, "Style Horizontal 1 zone extérieure en colimasson")
        '
        'PbBsi_H
        '
        Me.PbBsi_H.BackColor = System.Drawing.Color.White
        Me.PbBsi_H.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbBsi_H.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbBsi_H.Image = My.Resources.Resources.Bsi_H
        Me.PbBsi_H.Location = New System.Drawing.Point(5, 5)
        Me.PbBsi_H.Name = "PbBsi_H"
        Me.PbBsi_H.Size = New System.Drawing.Size(58, 58)
        Me.PbBsi_H.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PbBsi_H.TabIndex = 0
        Me.PbBsi_H.TabStop = False
        Me.PbBsi_H.Tag = ""
        Me.ToolTip.SetToolTip(Me.PbBsi_H, "Style Horizontal")
        '
        'LblCFC
        '
        Me.LblCFC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LblCFCAppearance.TextHAlignAsString = "Center"
        LblCFCAppearance.TextVAlignAsString = "Middle"
        Me.LblCFC.Appearance = LblCFCAppearance
        Me.LblCFC.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCFC.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LblCFC.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Raised
        Me.LblCFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCFC.ImageTransparentColor = System.Drawing.Color.Empty
        Me.LblCFC.Location = New System.Drawing.Point(68, 132)
        Me.LblCFC.Name = "LblCFC"
        Me.LblCFC.Size = New System.Drawing.Size(185, 57)
        Me.LblCFC.TabIndex = 1
        '
        'BtnColorIndex_1
        '
        Me.BtnColorIndex_1.AcceptsFocus = False
        BtnColorIndex_1Appearance.BackColor = System.Drawing.Color.Red
        Me.BtnColorIndex_1.Appearance = BtnColorIndex_1Appearance
        Me.BtnColorIndex_1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnColorIndex_1.Location = New System.Drawing.Point(72, 136)
        Me.BtnColorIndex_1.Name = "BtnColorIndex_1"
        Me.BtnColorIndex_1.ShowFocusRect = False
        Me.BtnColorIndex_1.ShowOutline = False
        Me.BtnColorIndex_1.Size = New System.Drawing.Size(20, 20)
        Me.BtnColorIndex_1.TabIndex = 2
        Me.BtnColorIndex_1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnColorIndex_2
        '
        Me.BtnColorIndex_2.AcceptsFocus = False
        BtnColorIndex_2Appearance.BackColor = System.Drawing.Color.Yellow
        Me.BtnColorIndex_2.Appearance = BtnColorIndex_2Appearance
        Me.BtnColorIndex_2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnColorIndex_2.Location = New System.Drawing.Point(98, 136)
        Me.BtnColorIndex_2.Name = "BtnColorIndex_2"
        Me.BtnColorIndex_2.ShowFocusRect = False
        Me.BtnColorIndex_2.Size = New System.Drawing.Size(20, 20)
        Me.BtnColorIndex_2.TabIndex = 3
        Me.BtnColorIndex_2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnColorIndex_3
        '
        Me.BtnColorIndex_3.AcceptsFocus = False
        BtnColorIndex_3Appearance.BackColor = System.Drawing.Color.Lime
        Me.BtnColorIndex_3.Appearance = BtnColorIndex_3Appearance
        Me.BtnColorIndex_3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnColorIndex_3.Location = New System.Drawing.Point(124, 136)
        Me.BtnColorIndex_3.Name = "BtnColorIndex_3"
        Me.BtnColorIndex_3.ShowFocusRect = False
        Me.BtnColorIndex_3.Size = New System.Drawing.Size(20, 20)
        Me.BtnColorIndex_3.TabIndex = 4
        Me.BtnColorIndex_3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnColorIndex_4
        '
        Me.BtnColorIndex_4.AcceptsFocus = False
        BtnColorIndex_4Appearance.BackColor = System.Drawing.Color.Cyan
        Me.BtnColorIndex_4.Appearance = BtnColorIndex_4Appearance
        Me.BtnColorIndex_4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnColorIndex_4.Location = New System.Drawing.Point(150, 136)
        Me.BtnColorIndex_4.Name = "BtnColorIndex_4"
        Me.BtnColorIndex_4.ShowFocusRect = False
        Me.BtnColorIndex_4.Size = New System.Drawing.Size(20, 20)
        Me.BtnColorIndex_4.TabIndex = 5
        Me.BtnColorIndex_4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnColorIndex_5
        '
        Me.BtnColorIndex_5.AcceptsFocus = False
        BtnColorIndex_5Appearance.BackColor = System.Drawing.Color.Blue
        Me.BtnColorIndex_5.Appearance = BtnColorIndex_5Appearance
        Me.BtnColorIndex_5.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnColorIndex_5.Location = New System.Drawing.Point(176, 136)
        Me.BtnColorIndex_5.Name = "BtnColorIndex_5"
        Me.BtnColorIndex_5.ShowFocusRect = False
        Me.BtnColorIndex_5.Size = New System.Drawing.Size(20, 20)
        Me.BtnColorIndex_5.TabIndex = 6
        Me.BtnColorIndex_5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnColorIndex_6
        '
        Me.BtnColorIndex_6.AcceptsFocus = False
        BtnColorIndex_6Appearance.BackColor = System.Drawing.Color.Fuchsia
        Me.BtnColorIndex_6.Appearance = BtnColorIndex_6Appearance
        Me.BtnColorIndex_6.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnColorIndex_6.Location = New System.Drawing.Point(202, 136)
        Me.BtnColorIndex_6.Name = "BtnColorIndex_6"
        Me.BtnColorIndex_6.ShowFocusRect = False
        Me.BtnColorIndex_6.Size = New System.Drawing.Size(20, 20)
        Me.BtnColorIndex_6.TabIndex = 7
        Me.BtnColorIndex_6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnColorIndex_7
        '
        Me.BtnColorIndex_7.AcceptsFocus = False
        BtnColorIndex_7Appearance.BackColor = System.Drawing.Color.White
        Me.BtnColorIndex_7.Appearance = BtnColorIndex_7Appearance
        Me.BtnColorIndex_7.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnColorIndex_7.Location = New System.Drawing.Point(228, 136)
        Me.BtnColorIndex_7.Name = "BtnColorIndex_7"
        Me.BtnColorIndex_7.ShowFocusRect = False
        Me.BtnColorIndex_7.Size = New System.Drawing.Size(20, 20)
        Me.BtnColorIndex_7.TabIndex = 8
        Me.BtnColorIndex_7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnColorIndex_0
        '
        Me.BtnColorIndex_0.AcceptsFocus = False
        BtnColorIndex_0Appearance.BackColor = System.Drawing.Color.Transparent
        Me.BtnColorIndex_0.Appearance = BtnColorIndex_0Appearance
        Me.BtnColorIndex_0.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnColorIndex_0.Location = New System.Drawing.Point(72, 162)
        Me.BtnColorIndex_0.Name = "BtnColorIndex_0"
        Me.BtnColorIndex_0.ShowFocusRect = False
        Me.BtnColorIndex_0.ShowOutline = False
        Me.BtnColorIndex_0.Size = New System.Drawing.Size(124, 20)
        Me.BtnColorIndex_0.TabIndex = 9
        Me.BtnColorIndex_0.Text = "DUCALQUE"
        '
        'ChpColorIndex
        '
        Me.ChpColorIndex.AlwaysInEditMode = True
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackControl
        EditorButton1.Key = "DlgColor"
        Me.ChpColorIndex.ButtonsRight.Add(EditorButton1)
        Me.ChpColorIndex.Location = New System.Drawing.Point(202, 161)
        Me.ChpColorIndex.MaskInput = "nnn"
        Me.ChpColorIndex.MaxValue = 255
        Me.ChpColorIndex.MinValue = 1
        Me.ChpColorIndex.Name = "ChpColorIndex"
        Me.ChpColorIndex.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpColorIndex.Size = New System.Drawing.Size(46, 21)
        Me.ChpColorIndex.TabIndex = 10
        Me.ChpColorIndex.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 226)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        UltraStatusPanel1.Key = "Status"
        UltraStatusPanel1.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        UltraStatusPanel1.ToolTipText = "Status"
        UltraStatusPanel1.Width = 200
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        UltraStatusPanel2.Key = "Mirror_X"
        UltraStatusPanel2.Text = "MX = -1"
        UltraStatusPanel2.ToolTipText = "Mirroir en X"
        UltraStatusPanel2.Width = 50
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        UltraStatusPanel3.Key = "Mirror_Y"
        UltraStatusPanel3.Text = "MY = -1"
        UltraStatusPanel3.ToolTipText = "Mirroir en Y"
        UltraStatusPanel3.Width = 50
        UltraStatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        UltraStatusPanel4.Key = "NbBordExt"
        UltraStatusPanel4.Text = "NbExt : 2"
        UltraStatusPanel4.ToolTipText = "Nombre de bords extérieur"
        UltraStatusPanel4.Width = 55
        UltraStatusPanel5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        UltraStatusPanel5.Key = "NbBoucleExt"
        UltraStatusPanel5.Text = "NbbExt : 2"
        UltraStatusPanel5.ToolTipText = "Nombre de boucles extérieur"
        UltraStatusPanel5.Width = 60
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5})
        Me.StatusBar.Size = New System.Drawing.Size(563, 23)
        Me.StatusBar.TabIndex = 24
        Me.StatusBar.Text = "StatusBar"
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.XP
        '
        'ChpLMax
        '
        Me.ChpLMax.FormatString = "0 m"
        Me.ChpLMax.Location = New System.Drawing.Point(415, 140)
        Me.ChpLMax.MaxValue = 1000
        Me.ChpLMax.MinValue = 10
        Me.ChpLMax.Name = "ChpLMax"
        Me.ChpLMax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpLMax.Size = New System.Drawing.Size(75, 21)
        Me.StatusBar.SetStatusBarText(Me.ChpLMax, "Longueur Maximale entre 10 et 1000m")
        Me.ChpLMax.TabIndex = 32
        '
        'ChpDistanceMur
        '
        Me.ChpDistanceMur.FormatString = ""
        Me.ChpDistanceMur.Location = New System.Drawing.Point(415, 164)
        Me.ChpDistanceMur.MaxValue = 1000
        Me.ChpDistanceMur.MinValue = 0
        Me.ChpDistanceMur.Name = "ChpDistanceMur"
        Me.ChpDistanceMur.NullText = "0.00"
        Me.ChpDistanceMur.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.ChpDistanceMur.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpDistanceMur.Size = New System.Drawing.Size(75, 21)
        Me.StatusBar.SetStatusBarText(Me.ChpDistanceMur, "Distance au mur > 0")
        Me.ChpDistanceMur.TabIndex = 34
        '
        'UltraPanel1
        '
        Me.UltraPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraPanel1Appearance.ImageBackground = My.Resources.Resources.BtnOrientation
        Me.UltraPanel1.Appearance = UltraPanel1Appearance
        Me.UltraPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.BtnInNordOuest)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.BtnInSudOuest)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.BtnInNordEst)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.BtnInSudEst)
        Me.UltraPanel1.ForeColor = System.Drawing.Color.Transparent
        Me.UltraPanel1.Location = New System.Drawing.Point(502, 132)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(57, 57)
        Me.UltraPanel1.TabIndex = 30
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel1Appearance.TextHAlignAsString = "Center"
        UltraLabel1Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = UltraLabel1Appearance
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.ImageTransparentColor = System.Drawing.Color.Empty
        Me.UltraLabel1.Location = New System.Drawing.Point(254, 132)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(242, 57)
        Me.UltraLabel1.TabIndex = 31
        '
        'LblLmax
        '
        LblLmaxAppearance.TextVAlignAsString = "Middle"
        Me.LblLmax.Appearance = LblLmaxAppearance
        Me.LblLmax.Location = New System.Drawing.Point(260, 140)
        Me.LblLmax.Name = "LblLmax"
        Me.LblLmax.Size = New System.Drawing.Size(149, 21)
        Me.LblLmax.TabIndex = 33
        Me.LblLmax.Text = "Longueur Maximale"
        '
        'LblDistanceMur
        '
        LblDistanceMurAppearance.TextVAlignAsString = "Middle"
        Me.LblDistanceMur.Appearance = LblDistanceMurAppearance
        Me.LblDistanceMur.Location = New System.Drawing.Point(260, 164)
        Me.LblDistanceMur.Name = "LblDistanceMur"
        Me.LblDistanceMur.Size = New System.Drawing.Size(149, 21)
        Me.LblDistanceMur.TabIndex = 35
        Me.LblDistanceMur.Text = "Distance au mur"
        '
        'CFBsiStyle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(563, 249)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblDistanceMur)
        Me.Controls.Add(Me.ChpDistanceMur)
        Me.Controls.Add(Me.LblLmax)
        Me.Controls.Add(Me.ChpLMax)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraPanel1)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.PbBsi_VH_2EX_STD)
        Me.Controls.Add(Me.PbBsi_VH_1EX_STD)
        Me.Controls.Add(Me.PbBsi_VH_2EX_COL)
        Me.Controls.Add(Me.PbBsi_VH_1EX_COL)
        Me.Controls.Add(Me.PbBsi_HH_2EX_STD)
        Me.Controls.Add(Me.PbBsi_HH_1EX_STD)
        Me.Controls.Add(Me.PbBsi_HH_2EX_COL)
        Me.Controls.Add(Me.PbBsi_HH_1EX_COL)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.ChpColorIndex)
        Me.Controls.Add(Me.BtnColorIndex_0)
        Me.Controls.Add(Me.BtnColorIndex_7)
        Me.Controls.Add(Me.BtnColorIndex_6)
        Me.Controls.Add(Me.BtnColorIndex_5)
        Me.Controls.Add(Me.BtnColorIndex_4)
        Me.Controls.Add(Me.BtnColorIndex_3)
        Me.Controls.Add(Me.BtnColorIndex_2)
        Me.Controls.Add(Me.BtnColorIndex_1)
        Me.Controls.Add(Me.LblCFC)
        Me.Controls.Add(Me.PbBsi_VV_2EX_STD)
        Me.Controls.Add(Me.PbBsi_COL)
        Me.Controls.Add(Me.PbBsi_VV_1EX_STD)
        Me.Controls.Add(Me.PbBsi_VV_2EX_COL)
        Me.Controls.Add(Me.PbBsi_HV_2EX_STD)
        Me.Controls.Add(Me.PbBsi_HV_1EX_STD)
        Me.Controls.Add(Me.PbBsi_VV_1EX_COL)
        Me.Controls.Add(Me.PbBsi_V)
        Me.Controls.Add(Me.PbBsi_HV_2EX_COL)
        Me.Controls.Add(Me.PbBsi_HV_1EX_COL)
        Me.Controls.Add(Me.PbBsi_H)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "CFBsiStyle"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Styles de boucles"
        Me.TopMost = True
        CType(Me.PbBsi_VH_2EX_STD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_VH_1EX_STD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_VH_2EX_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_VH_1EX_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_HH_2EX_STD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_HH_1EX_STD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_HH_2EX_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_HH_1EX_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_VV_2EX_STD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_VV_1EX_STD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_VV_2EX_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_HV_2EX_STD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_HV_1EX_STD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_VV_1EX_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_V, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_HV_2EX_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_HV_1EX_COL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbBsi_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpColorIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDistanceMur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PbBsi_H As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_HV_1EX_COL As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_HV_2EX_COL As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PbBsi_HV_1EX_STD As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_VV_1EX_COL As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_V As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_HV_2EX_STD As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_VV_1EX_STD As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_VV_2EX_COL As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_VV_2EX_STD As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_COL As System.Windows.Forms.PictureBox
    Friend WithEvents LblCFC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnColorIndex_1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnColorIndex_2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnColorIndex_3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnColorIndex_4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnColorIndex_5 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnColorIndex_6 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnColorIndex_7 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnColorIndex_0 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpColorIndex As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PbBsi_HH_2EX_STD As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_HH_1EX_STD As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_HH_2EX_COL As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_HH_1EX_COL As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_VH_2EX_STD As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_VH_1EX_STD As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_VH_2EX_COL As System.Windows.Forms.PictureBox
    Friend WithEvents PbBsi_VH_1EX_COL As System.Windows.Forms.PictureBox
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents BtnInSudOuest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnInSudEst As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnInNordOuest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnInNordEst As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpLMax As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LblLmax As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDistanceMur As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpDistanceMur As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
