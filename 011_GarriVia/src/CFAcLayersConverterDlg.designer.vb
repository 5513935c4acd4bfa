<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcLayersConverterDlg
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcLayersConverterDlg))
        Me.LblModelName = New Infragistics.Win.Misc.UltraLabel
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.ChpModelName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChpDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblDescription = New Infragistics.Win.Misc.UltraLabel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ChpModelName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblModelName
        '
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblModelName.Appearance = Appearance1
        Me.LblModelName.Location = New System.Drawing.Point(5, 5)
        Me.LblModelName.Name = "LblModelName"
        Me.LblModelName.Size = New System.Drawing.Size(95, 20)
        Me.LblModelName.TabIndex = 6
        Me.LblModelName.Text = "Nom du Modèle"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 70)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(95, 30)
        Me.BtnAnnuler.TabIndex = 10
        Me.BtnAnnuler.TabStop = False
        Me.BtnAnnuler.Text = "Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(192, 70)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(95, 30)
        Me.BtnOk.TabIndex = 11
        Me.BtnOk.Text = "Ok"
        '
        'ChpModelName
        '
        Me.ChpModelName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpModelName.Location = New System.Drawing.Point(98, 4)
        Me.ChpModelName.Name = "ChpModelName"
        Me.ChpModelName.Size = New System.Drawing.Size(189, 21)
        Me.ChpModelName.TabIndex = 12
        '
        'ChpDescription
        '
        Me.ChpDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDescription.Location = New System.Drawing.Point(98, 31)
        Me.ChpDescription.Name = "ChpDescription"
        Me.ChpDescription.Size = New System.Drawing.Size(189, 21)
        Me.ChpDescription.TabIndex = 14
        '
        'LblDescription
        '
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblDescription.Appearance = Appearance6
        Me.LblDescription.Location = New System.Drawing.Point(5, 32)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(95, 20)
        Me.LblDescription.TabIndex = 13
        Me.LblDescription.Text = "Description"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Nouveau")
        Me.ImageList1.Images.SetKeyName(1, "Edit")
        Me.ImageList1.Images.SetKeyName(2, "Duplicate")
        '
        'CFAcLayersConverterDlg
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(292, 101)
        Me.Controls.Add(Me.ChpDescription)
        Me.Controls.Add(Me.LblDescription)
        Me.Controls.Add(Me.ChpModelName)
        Me.Controls.Add(Me.LblModelName)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(600, 135)
        Me.MinimumSize = New System.Drawing.Size(300, 135)
        Me.Name = "CFAcLayersConverterDlg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nouveau Modèle"
        Me.TopMost = True
        CType(Me.ChpModelName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblModelName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpModelName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
