<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CFDlgFmMateriel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFDlgFmMateriel))
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.CtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxSupprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.LblFm = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpFm = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.CtxMenuStrip.SuspendLayout()
        CType(Me.ChpFm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(138, 38)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(80, 25)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "O&k"
        '
        'CtxMenuStrip
        '
        Me.CtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxActualise, Me.ToolStripSeparator1, Me.CtxSupprimer})
        Me.CtxMenuStrip.Name = "CtxMenuStrip"
        Me.CtxMenuStrip.Size = New System.Drawing.Size(134, 54)
        '
        'CtxActualise
        '
        Me.CtxActualise.Image = CType(resources.GetObject("CtxActualise.Image"), System.Drawing.Image)
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Size = New System.Drawing.Size(133, 22)
        Me.CtxActualise.Text = "Actualise"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(130, 6)
        '
        'CtxSupprimer
        '
        Me.CtxSupprimer.Image = CType(resources.GetObject("CtxSupprimer.Image"), System.Drawing.Image)
        Me.CtxSupprimer.Name = "CtxSupprimer"
        Me.CtxSupprimer.Size = New System.Drawing.Size(133, 22)
        Me.CtxSupprimer.Text = "Supprimer"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 38)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(80, 25)
        Me.BtnAnnuler.TabIndex = 2
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'LblFm
        '
        Me.LblFm.Location = New System.Drawing.Point(12, 12)
        Me.LblFm.Name = "LblFm"
        Me.LblFm.Size = New System.Drawing.Size(100, 17)
        Me.LblFm.TabIndex = 3
        Me.LblFm.Text = "Majoration"
        '
        'ChpFm
        '
        Me.ChpFm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChpFm.FormatString = ""
        Me.ChpFm.Location = New System.Drawing.Point(138, 8)
        Me.ChpFm.MaskInput = "nnnn\%"
        Me.ChpFm.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.ChpFm.MinValue = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.ChpFm.Name = "ChpFm"
        Me.ChpFm.NullText = "0"
        Me.ChpFm.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Decimal]
        Me.ChpFm.Size = New System.Drawing.Size(80, 21)
        Me.ChpFm.TabIndex = 0
        '
        'CFDlgFmMateriel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(224, 75)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChpFm)
        Me.Controls.Add(Me.LblFm)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CFDlgFmMateriel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Majoration sur la Quantité"
        Me.CtxMenuStrip.ResumeLayout(False)
        CType(Me.ChpFm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents CtxActualise As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents CtxSupprimer As ToolStripMenuItem
    Friend WithEvents CtxMenuStrip As ContextMenuStrip
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblFm As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpFm As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
