<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFDynamicBloc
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFDynamicBloc))
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnUpCase = New Infragistics.Win.Misc.UltraButton()
        Me.CbDynBlockName = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptBlockDynamic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.CbDynBlockName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(8, 74)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 3
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(220, 74)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "O&k"
        '
        'BtnUpCase
        '
        Me.BtnUpCase.AcceptsFocus = False
        Me.BtnUpCase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUpCase.BackColor = System.Drawing.Color.Gainsboro
        Me.BtnUpCase.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnUpCase.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnUpCase.HotTrackAppearance = Appearance2
        Me.BtnUpCase.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BtnUpCase.Location = New System.Drawing.Point(273, 12)
        Me.BtnUpCase.Name = "BtnUpCase"
        Me.BtnUpCase.ShowFocusRect = False
        Me.BtnUpCase.ShowOutline = False
        Me.BtnUpCase.Size = New System.Drawing.Size(43, 21)
        Me.BtnUpCase.TabIndex = 1
        Me.BtnUpCase.Tag = ""
        Me.BtnUpCase.Text = "c > C"
        '
        'CbDynBlockName
        '
        Me.CbDynBlockName.Location = New System.Drawing.Point(8, 12)
        Me.CbDynBlockName.MaxDropDownItems = 20
        Me.CbDynBlockName.Name = "CbDynBlockName"
        Me.CbDynBlockName.Size = New System.Drawing.Size(259, 21)
        Me.CbDynBlockName.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbDynBlockName.TabIndex = 4
        '
        'OptBlockDynamic
        '
        Me.OptBlockDynamic.Checked = True
        Me.OptBlockDynamic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptBlockDynamic.Location = New System.Drawing.Point(8, 39)
        Me.OptBlockDynamic.Name = "OptBlockDynamic"
        Me.OptBlockDynamic.Size = New System.Drawing.Size(259, 16)
        Me.OptBlockDynamic.TabIndex = 5
        Me.OptBlockDynamic.Text = "Filtre les blocs Dynamics"
        '
        'CFDynamicBloc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(322, 118)
        Me.Controls.Add(Me.OptBlockDynamic)
        Me.Controls.Add(Me.CbDynBlockName)
        Me.Controls.Add(Me.BtnUpCase)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFDynamicBloc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Bloc Dynamic"
        CType(Me.CbDynBlockName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnUpCase As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CbDynBlockName As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptBlockDynamic As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
