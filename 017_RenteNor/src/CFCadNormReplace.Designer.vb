<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFCadNormReplace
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.LblFindText = New Infragistics.Win.Misc.UltraLabel
        Me.LblReplaceText = New Infragistics.Win.Misc.UltraLabel
        Me.OptReplace = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.CbFindText = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.CbReplaceText = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.CkSelectedRows = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.OptReplace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbFindText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbReplaceText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkSelectedRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Automatic
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 224)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(95, 30)
        Me.BtnAnnuler.TabIndex = 10
        Me.BtnAnnuler.TabStop = False
        Me.BtnAnnuler.Text = "Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Automatic
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(342, 224)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(95, 30)
        Me.BtnOk.TabIndex = 11
        Me.BtnOk.Text = "Ok"
        '
        'LblFindText
        '
        Me.LblFindText.Location = New System.Drawing.Point(5, 5)
        Me.LblFindText.Name = "LblFindText"
        Me.LblFindText.Size = New System.Drawing.Size(282, 18)
        Me.LblFindText.TabIndex = 12
        Me.LblFindText.Text = "Rechercher :"
        '
        'LblReplaceText
        '
        Me.LblReplaceText.Location = New System.Drawing.Point(5, 52)
        Me.LblReplaceText.Name = "LblReplaceText"
        Me.LblReplaceText.Size = New System.Drawing.Size(282, 18)
        Me.LblReplaceText.TabIndex = 14
        Me.LblReplaceText.Text = "Remplacer :"
        '
        'OptReplace
        '
        Me.OptReplace.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.OptReplace.Appearance = Appearance1
        Me.OptReplace.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OptReplace.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.OptReplace.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.OptReplace.CheckedIndex = 0
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.OptReplace.ItemAppearance = Appearance2
        Me.OptReplace.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Au début"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Le champ entier"
        ValueListItem3.DataValue = 2
        ValueListItem3.DisplayText = "A la fin"
        Me.OptReplace.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.OptReplace.ItemSpacingVertical = 5
        Me.OptReplace.Location = New System.Drawing.Point(5, 153)
        Me.OptReplace.Name = "OptReplace"
        Me.OptReplace.Size = New System.Drawing.Size(432, 65)
        Me.OptReplace.TabIndex = 16
        Me.OptReplace.Text = "Au début"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance3.BackColor2 = System.Drawing.Color.Silver
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.Location = New System.Drawing.Point(5, 105)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(432, 18)
        Me.UltraLabel1.TabIndex = 17
        Me.UltraLabel1.Text = "Options de remplacement  :"
        '
        'CbFindText
        '
        Me.CbFindText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbFindText.Location = New System.Drawing.Point(5, 25)
        Me.CbFindText.MaxDropDownItems = 10
        Me.CbFindText.Name = "CbFindText"
        Me.CbFindText.Size = New System.Drawing.Size(432, 21)
        Me.CbFindText.TabIndex = 18
        '
        'CbReplaceText
        '
        Me.CbReplaceText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbReplaceText.Location = New System.Drawing.Point(5, 76)
        Me.CbReplaceText.MaxDropDownItems = 10
        Me.CbReplaceText.Name = "CbReplaceText"
        Me.CbReplaceText.Size = New System.Drawing.Size(432, 21)
        Me.CbReplaceText.TabIndex = 19
        '
        'CkSelectedRows
        '
        Me.CkSelectedRows.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkSelectedRows.Checked = True
        Me.CkSelectedRows.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkSelectedRows.Location = New System.Drawing.Point(5, 128)
        Me.CkSelectedRows.Name = "CkSelectedRows"
        Me.CkSelectedRows.Size = New System.Drawing.Size(432, 19)
        Me.CkSelectedRows.TabIndex = 20
        Me.CkSelectedRows.Text = "Seulement les Alias sélectionnés"
        '
        'CFCadNormReplace
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(442, 266)
        Me.Controls.Add(Me.CkSelectedRows)
        Me.Controls.Add(Me.CbReplaceText)
        Me.Controls.Add(Me.CbFindText)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.OptReplace)
        Me.Controls.Add(Me.LblReplaceText)
        Me.Controls.Add(Me.LblFindText)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(700, 300)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(450, 300)
        Me.Name = "CFCadNormReplace"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rechercher et remplacer les Noms de Calques"
        CType(Me.OptReplace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbFindText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbReplaceText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkSelectedRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblFindText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblReplaceText As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptReplace As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CbFindText As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbReplaceText As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CkSelectedRows As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
