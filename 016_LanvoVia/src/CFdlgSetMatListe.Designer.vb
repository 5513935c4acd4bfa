<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFdlgSetMatListe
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
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GrpOption = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptSetListe = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        CType(Me.GrpOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOption.SuspendLayout()
        CType(Me.OptSetListe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(2, 77)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(78, 24)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(216, 77)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(78, 24)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "Ok"
        '
        'GrpOption
        '
        Me.GrpOption.Controls.Add(Me.OptSetListe)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance9.FontData.BoldAsString = "True"
        Me.GrpOption.HeaderAppearance = Appearance9
        Me.GrpOption.Location = New System.Drawing.Point(2, 2)
        Me.GrpOption.Name = "GrpOption"
        Me.GrpOption.Size = New System.Drawing.Size(292, 73)
        Me.GrpOption.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GrpOption.TabIndex = 2
        Me.GrpOption.Text = "Option"
        Me.GrpOption.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'OptSetListe
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.OptSetListe.Appearance = Appearance4
        Me.OptSetListe.BackColor = System.Drawing.Color.Transparent
        Me.OptSetListe.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.OptSetListe.ItemAppearance = Appearance5
        Me.OptSetListe.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Tous les élements de la liste"
        ValueListItem2.DataValue = 0
        ValueListItem2.DisplayText = "Seulement les élements sélectionnés"
        Me.OptSetListe.Items.Add(ValueListItem1)
        Me.OptSetListe.Items.Add(ValueListItem2)
        Me.OptSetListe.ItemSpacingHorizontal = 3
        Me.OptSetListe.ItemSpacingVertical = 5
        Me.OptSetListe.Location = New System.Drawing.Point(5, 21)
        Me.OptSetListe.Name = "OptSetListe"
        Me.OptSetListe.Size = New System.Drawing.Size(282, 46)
        Me.OptSetListe.TabIndex = 0
        '
        'CFdlgSetMatListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(294, 103)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrpOption)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFdlgSetMatListe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.GrpOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOption.ResumeLayout(False)
        CType(Me.OptSetListe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpOption As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptSetListe As Infragistics.Win.UltraWinEditors.UltraOptionSet
End Class
