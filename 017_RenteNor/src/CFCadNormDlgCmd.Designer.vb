<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFCadNormDlgCmd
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
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer le dialogue", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Copy1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Copy")
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Copy la commande dans le presse-papier", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Type de Norme à utiliser lors d'une commande", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Copier la commande dans le presse-papier", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.ChpCommand = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BtnCopier = New Infragistics.Win.Misc.UltraButton
        Me.ToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.OptTypeCadNorm = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        CType(Me.ChpCommand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptTypeCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(295, 80)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(95, 30)
        Me.BtnOk.TabIndex = 7
        Me.BtnOk.Text = "Ok"
        UltraToolTipInfo1.ToolTipText = "Fermer le dialogue"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo1)
        '
        'ChpCommand
        '
        Copy1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Copy1.Key = "Copy"
        Me.ChpCommand.ButtonsRight.Add(Copy1)
        Me.ChpCommand.Location = New System.Drawing.Point(5, 48)
        Me.ChpCommand.Name = "ChpCommand"
        Me.ChpCommand.Size = New System.Drawing.Size(385, 21)
        Me.ChpCommand.TabIndex = 8
        '
        'BtnCopier
        '
        Me.BtnCopier.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnCopier.Location = New System.Drawing.Point(5, 80)
        Me.BtnCopier.Name = "BtnCopier"
        Me.BtnCopier.Size = New System.Drawing.Size(95, 30)
        Me.BtnCopier.TabIndex = 9
        Me.BtnCopier.Text = "Copier"
        UltraToolTipInfo4.ToolTipText = "Copy la commande dans le presse-papier"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnCopier, UltraToolTipInfo4)
        '
        'ToolTipManager
        '
        Me.ToolTipManager.ContainingControl = Me
        '
        'OptTypeCadNorm
        '
        Me.OptTypeCadNorm.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptTypeCadNorm.CheckedIndex = 0
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Calque Standard"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Calques CadNorm"
        Me.OptTypeCadNorm.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.OptTypeCadNorm.ItemSpacingVertical = 5
        Me.OptTypeCadNorm.Location = New System.Drawing.Point(5, 5)
        Me.OptTypeCadNorm.Name = "OptTypeCadNorm"
        Me.OptTypeCadNorm.Size = New System.Drawing.Size(283, 37)
        Me.OptTypeCadNorm.TabIndex = 10
        Me.OptTypeCadNorm.Text = "Calque Standard"
        UltraToolTipInfo2.ToolTipText = "Type de Norme à utiliser lors d'une commande"
        Me.ToolTipManager.SetUltraToolTip(Me.OptTypeCadNorm, UltraToolTipInfo2)
        '
        'CFAcCadNormDlgCmd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(394, 118)
        Me.ControlBox = False
        Me.Controls.Add(Me.OptTypeCadNorm)
        Me.Controls.Add(Me.BtnCopier)
        Me.Controls.Add(Me.ChpCommand)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CFAcCadNormDlgCmd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Copier la commande bouton"
        UltraToolTipInfo3.ToolTipText = "Copier la commande dans le presse-papier"
        Me.ToolTipManager.SetUltraToolTip(Me, UltraToolTipInfo3)
        CType(Me.ChpCommand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptTypeCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpCommand As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnCopier As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents OptTypeCadNorm As Infragistics.Win.UltraWinEditors.UltraOptionSet
End Class
