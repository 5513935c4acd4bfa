<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcOptElements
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
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcOptElements))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblPercentArc = New System.Windows.Forms.Label()
        Me.ChpPercentArc = New GaldaNex.TextBoxPlus()
        Me.LblDDAxeFactor = New System.Windows.Forms.Label()
        Me.ChpDDLtScale = New GaldaNex.TextBoxPlus()
        Me.LblDDLtScale = New System.Windows.Forms.Label()
        Me.ChpDDAxeFactor = New GaldaNex.TextBoxPlus()
        Me.GrpDiamètre = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblDAxeFactor = New System.Windows.Forms.Label()
        Me.ChpDLtScale = New GaldaNex.TextBoxPlus()
        Me.LblDLtScale = New System.Windows.Forms.Label()
        Me.ChpDAxeFactor = New GaldaNex.TextBoxPlus()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.GrpDiamètre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDiamètre.SuspendLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpDiamètre)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(313, 189)
        '
        'UltraGroupBox1
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.Appearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance12
        Me.UltraGroupBox1.Controls.Add(Me.LblPercentArc)
        Me.UltraGroupBox1.Controls.Add(Me.ChpPercentArc)
        Me.UltraGroupBox1.Controls.Add(Me.LblDDAxeFactor)
        Me.UltraGroupBox1.Controls.Add(Me.ChpDDLtScale)
        Me.UltraGroupBox1.Controls.Add(Me.LblDDLtScale)
        Me.UltraGroupBox1.Controls.Add(Me.ChpDDAxeFactor)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(4, 82)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(306, 102)
        Me.UltraGroupBox1.TabIndex = 1
        Me.UltraGroupBox1.Text = "Demi-Diamètre"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'LblPercentArc
        '
        Me.LblPercentArc.BackColor = System.Drawing.Color.Transparent
        Me.LblPercentArc.Location = New System.Drawing.Point(8, 26)
        Me.LblPercentArc.Name = "LblPercentArc"
        Me.LblPercentArc.Size = New System.Drawing.Size(200, 20)
        Me.LblPercentArc.TabIndex = 0
        Me.LblPercentArc.Text = "Pourcent de l'arc"
        Me.LblPercentArc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpPercentArc
        '
        Me.ChpPercentArc.BackColor = System.Drawing.SystemColors.Window
        Me.ChpPercentArc.CustomNumFormat = "{0:0.00}"
        Me.ChpPercentArc.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpPercentArc.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpPercentArc.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpPercentArc.FileFolder = Nothing
        Me.ChpPercentArc.Format = GaldaNex.TextBoxPlus.FormatType.FormatNum
        Me.ChpPercentArc.FormatNumType = GaldaNex.TextBoxPlus.NumType.DoubleType
        Me.ChpPercentArc.FullfilePath = Nothing
        Me.ChpPercentArc.FullFolderPath = Nothing
        Me.ChpPercentArc.Location = New System.Drawing.Point(215, 23)
        Me.ChpPercentArc.Name = "ChpPercentArc"
        Me.ChpPercentArc.PrefixFolder = Nothing
        Me.ChpPercentArc.PrefixFolderName = Nothing
        Me.ChpPercentArc.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpPercentArc.Size = New System.Drawing.Size(84, 20)
        Me.ChpPercentArc.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpPercentArc.TabIndex = 1
        Me.ChpPercentArc.Text = "50.00"
        Me.ChpPercentArc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpPercentArc.TextHold = "50.00"
        Me.ChpPercentArc.Value = New Decimal(New Integer() {5000, 0, 0, 131072})
        '
        'LblDDAxeFactor
        '
        Me.LblDDAxeFactor.BackColor = System.Drawing.Color.Transparent
        Me.LblDDAxeFactor.Location = New System.Drawing.Point(8, 52)
        Me.LblDDAxeFactor.Name = "LblDDAxeFactor"
        Me.LblDDAxeFactor.Size = New System.Drawing.Size(200, 20)
        Me.LblDDAxeFactor.TabIndex = 2
        Me.LblDDAxeFactor.Text = "Facteur d'expension de l'axe"
        Me.LblDDAxeFactor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpDDLtScale
        '
        Me.ChpDDLtScale.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDDLtScale.CustomNumFormat = "{0:0.00}"
        Me.ChpDDLtScale.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDDLtScale.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDDLtScale.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDDLtScale.FileFolder = Nothing
        Me.ChpDDLtScale.Format = GaldaNex.TextBoxPlus.FormatType.FormatNum
        Me.ChpDDLtScale.FormatNumType = GaldaNex.TextBoxPlus.NumType.DoubleType
        Me.ChpDDLtScale.FullfilePath = Nothing
        Me.ChpDDLtScale.FullFolderPath = Nothing
        Me.ChpDDLtScale.Location = New System.Drawing.Point(215, 73)
        Me.ChpDDLtScale.Name = "ChpDDLtScale"
        Me.ChpDDLtScale.PrefixFolder = Nothing
        Me.ChpDDLtScale.PrefixFolderName = Nothing
        Me.ChpDDLtScale.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDDLtScale.Size = New System.Drawing.Size(84, 20)
        Me.ChpDDLtScale.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDDLtScale.TabIndex = 5
        Me.ChpDDLtScale.Text = "0.10"
        Me.ChpDDLtScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDDLtScale.TextHold = "0.10"
        Me.ChpDDLtScale.Value = New Decimal(New Integer() {10, 0, 0, 131072})
        '
        'LblDDLtScale
        '
        Me.LblDDLtScale.BackColor = System.Drawing.Color.Transparent
        Me.LblDDLtScale.Location = New System.Drawing.Point(8, 76)
        Me.LblDDLtScale.Name = "LblDDLtScale"
        Me.LblDDLtScale.Size = New System.Drawing.Size(200, 20)
        Me.LblDDLtScale.TabIndex = 4
        Me.LblDDLtScale.Text = "Echelle du Type de ligne de l'axe"
        Me.LblDDLtScale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpDDAxeFactor
        '
        Me.ChpDDAxeFactor.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDDAxeFactor.CustomNumFormat = "{0:0.00}"
        Me.ChpDDAxeFactor.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDDAxeFactor.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDDAxeFactor.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDDAxeFactor.FileFolder = Nothing
        Me.ChpDDAxeFactor.Format = GaldaNex.TextBoxPlus.FormatType.FormatNum
        Me.ChpDDAxeFactor.FormatNumType = GaldaNex.TextBoxPlus.NumType.DoubleType
        Me.ChpDDAxeFactor.FullfilePath = Nothing
        Me.ChpDDAxeFactor.FullFolderPath = Nothing
        Me.ChpDDAxeFactor.Location = New System.Drawing.Point(215, 49)
        Me.ChpDDAxeFactor.Name = "ChpDDAxeFactor"
        Me.ChpDDAxeFactor.PrefixFolder = Nothing
        Me.ChpDDAxeFactor.PrefixFolderName = Nothing
        Me.ChpDDAxeFactor.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDDAxeFactor.Size = New System.Drawing.Size(84, 20)
        Me.ChpDDAxeFactor.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDDAxeFactor.TabIndex = 3
        Me.ChpDDAxeFactor.Text = "1.20"
        Me.ChpDDAxeFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDDAxeFactor.TextHold = "1.20"
        Me.ChpDDAxeFactor.Value = New Decimal(New Integer() {120, 0, 0, 131072})
        '
        'GrpDiamètre
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.GrpDiamètre.Appearance = Appearance13
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.GrpDiamètre.ContentAreaAppearance = Appearance14
        Me.GrpDiamètre.Controls.Add(Me.LblDAxeFactor)
        Me.GrpDiamètre.Controls.Add(Me.ChpDLtScale)
        Me.GrpDiamètre.Controls.Add(Me.LblDLtScale)
        Me.GrpDiamètre.Controls.Add(Me.ChpDAxeFactor)
        Me.GrpDiamètre.Location = New System.Drawing.Point(4, 4)
        Me.GrpDiamètre.Name = "GrpDiamètre"
        Me.GrpDiamètre.Size = New System.Drawing.Size(306, 72)
        Me.GrpDiamètre.TabIndex = 0
        Me.GrpDiamètre.Text = "Diamètre"
        Me.GrpDiamètre.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'LblDAxeFactor
        '
        Me.LblDAxeFactor.BackColor = System.Drawing.Color.Transparent
        Me.LblDAxeFactor.Location = New System.Drawing.Point(8, 24)
        Me.LblDAxeFactor.Name = "LblDAxeFactor"
        Me.LblDAxeFactor.Size = New System.Drawing.Size(200, 20)
        Me.LblDAxeFactor.TabIndex = 0
        Me.LblDAxeFactor.Text = "Facteur d'expension de l'axe"
        Me.LblDAxeFactor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpDLtScale
        '
        Me.ChpDLtScale.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDLtScale.CustomNumFormat = "{0:0.00}"
        Me.ChpDLtScale.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDLtScale.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDLtScale.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDLtScale.FileFolder = Nothing
        Me.ChpDLtScale.Format = GaldaNex.TextBoxPlus.FormatType.FormatNum
        Me.ChpDLtScale.FormatNumType = GaldaNex.TextBoxPlus.NumType.DoubleType
        Me.ChpDLtScale.FullfilePath = Nothing
        Me.ChpDLtScale.FullFolderPath = Nothing
        Me.ChpDLtScale.Location = New System.Drawing.Point(215, 45)
        Me.ChpDLtScale.Name = "ChpDLtScale"
        Me.ChpDLtScale.PrefixFolder = Nothing
        Me.ChpDLtScale.PrefixFolderName = Nothing
        Me.ChpDLtScale.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDLtScale.Size = New System.Drawing.Size(84, 20)
        Me.ChpDLtScale.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDLtScale.TabIndex = 3
        Me.ChpDLtScale.Text = "0.10"
        Me.ChpDLtScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDLtScale.TextHold = "0.10"
        Me.ChpDLtScale.Value = New Decimal(New Integer() {10, 0, 0, 131072})
        '
        'LblDLtScale
        '
        Me.LblDLtScale.BackColor = System.Drawing.Color.Transparent
        Me.LblDLtScale.Location = New System.Drawing.Point(8, 48)
        Me.LblDLtScale.Name = "LblDLtScale"
        Me.LblDLtScale.Size = New System.Drawing.Size(200, 20)
        Me.LblDLtScale.TabIndex = 2
        Me.LblDLtScale.Text = "Echelle du Type de ligne de l'axe"
        Me.LblDLtScale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpDAxeFactor
        '
        Me.ChpDAxeFactor.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDAxeFactor.CustomNumFormat = "{0:0.00}"
        Me.ChpDAxeFactor.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDAxeFactor.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDAxeFactor.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDAxeFactor.FileFolder = Nothing
        Me.ChpDAxeFactor.Format = GaldaNex.TextBoxPlus.FormatType.FormatNum
        Me.ChpDAxeFactor.FormatNumType = GaldaNex.TextBoxPlus.NumType.DoubleType
        Me.ChpDAxeFactor.FullfilePath = Nothing
        Me.ChpDAxeFactor.FullFolderPath = Nothing
        Me.ChpDAxeFactor.Location = New System.Drawing.Point(215, 21)
        Me.ChpDAxeFactor.Name = "ChpDAxeFactor"
        Me.ChpDAxeFactor.PrefixFolder = Nothing
        Me.ChpDAxeFactor.PrefixFolderName = Nothing
        Me.ChpDAxeFactor.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDAxeFactor.Size = New System.Drawing.Size(84, 20)
        Me.ChpDAxeFactor.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDAxeFactor.TabIndex = 1
        Me.ChpDAxeFactor.Text = "1.20"
        Me.ChpDAxeFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDAxeFactor.TextHold = "1.20"
        Me.ChpDAxeFactor.Value = New Decimal(New Integer() {120, 0, 0, 131072})
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Enabled = False
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(313, 189)
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 226)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 2
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(226, 226)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnAppliquer.Location = New System.Drawing.Point(124, 226)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 1
        Me.BtnAppliquer.Text = "&Appliquer"
        '
        'Tab
        '
        Me.Tab.AutoSelect = True
        Me.Tab.BackColorInternal = System.Drawing.Color.Transparent
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Location = New System.Drawing.Point(5, 5)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(317, 215)
        Me.Tab.TabIndex = 3
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Options"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Divers"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(313, 189)
        '
        'CFAcOptElements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(327, 264)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcOptElements"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options élements Diamètres"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.GrpDiamètre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDiamètre.ResumeLayout(False)
        Me.GrpDiamètre.PerformLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpDiamètre As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblDAxeFactor As System.Windows.Forms.Label
    Friend WithEvents ChpDLtScale As GaldaNex.TextBoxPlus
    Friend WithEvents LblDLtScale As System.Windows.Forms.Label
    Friend WithEvents ChpDAxeFactor As GaldaNex.TextBoxPlus
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblPercentArc As System.Windows.Forms.Label
    Friend WithEvents ChpPercentArc As GaldaNex.TextBoxPlus
    Friend WithEvents LblDDAxeFactor As System.Windows.Forms.Label
    Friend WithEvents ChpDDLtScale As GaldaNex.TextBoxPlus
    Friend WithEvents LblDDLtScale As System.Windows.Forms.Label
    Friend WithEvents ChpDDAxeFactor As GaldaNex.TextBoxPlus
End Class
