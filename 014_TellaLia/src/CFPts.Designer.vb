<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFPts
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
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFPts))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GrpTP = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CbTypePe = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblTypePe = New System.Windows.Forms.Label()
        Me.BtnPickKvalue = New Infragistics.Win.Misc.UltraButton()
        Me.BtnPickDiamètre = New Infragistics.Win.Misc.UltraButton()
        Me.LblDamètre = New System.Windows.Forms.Label()
        Me.ChpKvalue = New GaldaNex.TextBoxPlus()
        Me.LblKvalue = New System.Windows.Forms.Label()
        Me.ChpKlabel = New GaldaNex.TextBoxPlus()
        Me.LblKlabel = New System.Windows.Forms.Label()
        Me.ChpDiamètre = New GaldaNex.TextBoxPlus()
        CType(Me.GrpTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTP.SuspendLayout()
        CType(Me.CbTypePe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 139)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 2
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(220, 139)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "O&k"
        '
        'GrpTP
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpTP.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpTP.ContentAreaAppearance = Appearance2
        Me.GrpTP.Controls.Add(Me.CbTypePe)
        Me.GrpTP.Controls.Add(Me.LblTypePe)
        Me.GrpTP.Controls.Add(Me.BtnPickKvalue)
        Me.GrpTP.Controls.Add(Me.BtnPickDiamètre)
        Me.GrpTP.Controls.Add(Me.LblDamètre)
        Me.GrpTP.Controls.Add(Me.ChpKvalue)
        Me.GrpTP.Controls.Add(Me.LblKvalue)
        Me.GrpTP.Controls.Add(Me.ChpKlabel)
        Me.GrpTP.Controls.Add(Me.LblKlabel)
        Me.GrpTP.Controls.Add(Me.ChpDiamètre)
        Me.GrpTP.Location = New System.Drawing.Point(5, 5)
        Me.GrpTP.Name = "GrpTP"
        Me.GrpTP.Size = New System.Drawing.Size(311, 128)
        Me.GrpTP.TabIndex = 0
        Me.GrpTP.Text = "Propriétés"
        Me.GrpTP.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CbTypePe
        '
        Me.CbTypePe.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Aucun"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Pe"
        ValueListItem3.DataValue = 2
        ValueListItem3.DisplayText = "Pe Silent"
        Me.CbTypePe.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.CbTypePe.LimitToList = True
        Me.CbTypePe.Location = New System.Drawing.Point(191, 23)
        Me.CbTypePe.Name = "CbTypePe"
        Me.CbTypePe.Size = New System.Drawing.Size(109, 21)
        Me.CbTypePe.TabIndex = 1
        '
        'LblTypePe
        '
        Me.LblTypePe.BackColor = System.Drawing.Color.Transparent
        Me.LblTypePe.Location = New System.Drawing.Point(8, 23)
        Me.LblTypePe.Name = "LblTypePe"
        Me.LblTypePe.Size = New System.Drawing.Size(177, 19)
        Me.LblTypePe.TabIndex = 0
        Me.LblTypePe.Text = "Type Pe"
        Me.LblTypePe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnPickKvalue
        '
        Me.BtnPickKvalue.AcceptsFocus = False
        Me.BtnPickKvalue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = CType(ComponentResourceManager.GetObject("Appearance3.Image"), Object)
        Me.BtnPickKvalue.Appearance = Appearance3
        Me.BtnPickKvalue.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnPickKvalue.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickKvalue.Location = New System.Drawing.Point(280, 97)
        Me.BtnPickKvalue.Name = "BtnPickKvalue"
        Me.BtnPickKvalue.ShowFocusRect = False
        Me.BtnPickKvalue.Size = New System.Drawing.Size(20, 20)
        Me.BtnPickKvalue.TabIndex = 9
        '
        'BtnPickDiamètre
        '
        Me.BtnPickDiamètre.AcceptsFocus = False
        Me.BtnPickDiamètre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = CType(ComponentResourceManager.GetObject("Appearance4.Image"), Object)
        Me.BtnPickDiamètre.Appearance = Appearance4
        Me.BtnPickDiamètre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnPickDiamètre.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickDiamètre.Location = New System.Drawing.Point(280, 50)
        Me.BtnPickDiamètre.Name = "BtnPickDiamètre"
        Me.BtnPickDiamètre.ShowFocusRect = False
        Me.BtnPickDiamètre.Size = New System.Drawing.Size(20, 20)
        Me.BtnPickDiamètre.TabIndex = 4
        '
        'LblDamètre
        '
        Me.LblDamètre.BackColor = System.Drawing.Color.Transparent
        Me.LblDamètre.Location = New System.Drawing.Point(8, 50)
        Me.LblDamètre.Name = "LblDamètre"
        Me.LblDamètre.Size = New System.Drawing.Size(177, 19)
        Me.LblDamètre.TabIndex = 2
        Me.LblDamètre.Text = "Diamètre"
        Me.LblDamètre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpKvalue
        '
        Me.ChpKvalue.BackColor = System.Drawing.SystemColors.Window
        Me.ChpKvalue.CustomNumFormat = "{0:0.00}"
        Me.ChpKvalue.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpKvalue.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpKvalue.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpKvalue.FileFolder = Nothing
        Me.ChpKvalue.Format = GaldaNex.TextBoxPlus.FormatType.FloatingNumber
        Me.ChpKvalue.FormatNumType = GaldaNex.TextBoxPlus.NumType.Doublef
        Me.ChpKvalue.FullfilePath = Nothing
        Me.ChpKvalue.FullFolderPath = Nothing
        Me.ChpKvalue.Location = New System.Drawing.Point(191, 98)
        Me.ChpKvalue.Name = "ChpKvalue"
        Me.ChpKvalue.PrefixFolder = Nothing
        Me.ChpKvalue.PrefixFolderName = Nothing
        Me.ChpKvalue.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpKvalue.Size = New System.Drawing.Size(84, 20)
        Me.ChpKvalue.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpKvalue.TabIndex = 8
        Me.ChpKvalue.Text = "0.00"
        Me.ChpKvalue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpKvalue.TextHold = "0.00"
        Me.ChpKvalue.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'LblKvalue
        '
        Me.LblKvalue.BackColor = System.Drawing.Color.Transparent
        Me.LblKvalue.Location = New System.Drawing.Point(8, 98)
        Me.LblKvalue.Name = "LblKvalue"
        Me.LblKvalue.Size = New System.Drawing.Size(177, 19)
        Me.LblKvalue.TabIndex = 7
        Me.LblKvalue.Text = "Valeur du Paramètre K"
        Me.LblKvalue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpKlabel
        '
        Me.ChpKlabel.BackColor = System.Drawing.SystemColors.Window
        Me.ChpKlabel.CustomNumFormat = ""
        Me.ChpKlabel.EmptyValide = True
        Me.ChpKlabel.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpKlabel.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpKlabel.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpKlabel.FileFolder = Nothing
        Me.ChpKlabel.FormatNumType = GaldaNex.TextBoxPlus.NumType.None
        Me.ChpKlabel.FullfilePath = Nothing
        Me.ChpKlabel.FullFolderPath = Nothing
        Me.ChpKlabel.Location = New System.Drawing.Point(191, 74)
        Me.ChpKlabel.Name = "ChpKlabel"
        Me.ChpKlabel.PrefixFolder = Nothing
        Me.ChpKlabel.PrefixFolderName = Nothing
        Me.ChpKlabel.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpKlabel.Size = New System.Drawing.Size(84, 20)
        Me.ChpKlabel.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpKlabel.TabIndex = 6
        Me.ChpKlabel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpKlabel.Value = Nothing
        '
        'LblKlabel
        '
        Me.LblKlabel.BackColor = System.Drawing.Color.Transparent
        Me.LblKlabel.Location = New System.Drawing.Point(8, 74)
        Me.LblKlabel.Name = "LblKlabel"
        Me.LblKlabel.Size = New System.Drawing.Size(177, 19)
        Me.LblKlabel.TabIndex = 5
        Me.LblKlabel.Text = "Nom du Paramètre K"
        Me.LblKlabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChpDiamètre
        '
        Me.ChpDiamètre.BackColor = System.Drawing.SystemColors.Window
        Me.ChpDiamètre.CustomNumFormat = "{0:0.00}"
        Me.ChpDiamètre.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.EnterForeColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.FileFolder = Nothing
        Me.ChpDiamètre.Format = GaldaNex.TextBoxPlus.FormatType.FloatingNumber
        Me.ChpDiamètre.FormatNumType = GaldaNex.TextBoxPlus.NumType.Doublef
        Me.ChpDiamètre.FullfilePath = Nothing
        Me.ChpDiamètre.FullFolderPath = Nothing
        Me.ChpDiamètre.Location = New System.Drawing.Point(191, 50)
        Me.ChpDiamètre.Name = "ChpDiamètre"
        Me.ChpDiamètre.PrefixFolder = Nothing
        Me.ChpDiamètre.PrefixFolderName = Nothing
        Me.ChpDiamètre.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpDiamètre.Size = New System.Drawing.Size(84, 20)
        Me.ChpDiamètre.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpDiamètre.TabIndex = 3
        Me.ChpDiamètre.Text = "0.00"
        Me.ChpDiamètre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpDiamètre.TextHold = "0.00"
        Me.ChpDiamètre.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'CFPts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(322, 177)
        Me.Controls.Add(Me.GrpTP)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFPts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Point Pts"
        CType(Me.GrpTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTP.ResumeLayout(False)
        Me.GrpTP.PerformLayout()
        CType(Me.CbTypePe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpTP As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblDamètre As System.Windows.Forms.Label
    Friend WithEvents ChpKvalue As GaldaNex.TextBoxPlus
    Friend WithEvents LblKvalue As System.Windows.Forms.Label
    Friend WithEvents ChpKlabel As GaldaNex.TextBoxPlus
    Friend WithEvents LblKlabel As System.Windows.Forms.Label
    Friend WithEvents ChpDiamètre As GaldaNex.TextBoxPlus
    Friend WithEvents BtnPickKvalue As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnPickDiamètre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CbTypePe As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblTypePe As System.Windows.Forms.Label
End Class
