<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcLayersConverterDlg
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcLayersConverterDlg))
        Me.LblModelName = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.ChpModelName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDescription = New Infragistics.Win.Misc.UltraLabel()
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
        Me.LblModelName.Location = New System.Drawing.Point(6, 6)
        Me.LblModelName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LblModelName.Name = "LblModelName"
        Me.LblModelName.Size = New System.Drawing.Size(111, 23)
        Me.LblModelName.TabIndex = 6
        Me.LblModelName.Text = "Nom du Modèle"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(6, 81)
        Me.BtnAnnuler.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(111, 35)
        Me.BtnAnnuler.TabIndex = 10
        Me.BtnAnnuler.TabStop = False
        Me.BtnAnnuler.Text = "Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(232, 81)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(111, 35)
        Me.BtnOk.TabIndex = 11
        Me.BtnOk.Text = "Ok"
        '
        'ChpModelName
        '
        Me.ChpModelName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpModelName.Location = New System.Drawing.Point(114, 5)
        Me.ChpModelName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpModelName.Name = "ChpModelName"
        Me.ChpModelName.Size = New System.Drawing.Size(228, 25)
        Me.ChpModelName.TabIndex = 12
        '
        'ChpDescription
        '
        Me.ChpDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDescription.Location = New System.Drawing.Point(114, 36)
        Me.ChpDescription.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpDescription.Name = "ChpDescription"
        Me.ChpDescription.Size = New System.Drawing.Size(228, 25)
        Me.ChpDescription.TabIndex = 14
        '
        'LblDescription
        '
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblDescription.Appearance = Appearance2
        Me.LblDescription.Location = New System.Drawing.Point(6, 37)
        Me.LblDescription.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(111, 23)
        Me.LblDescription.TabIndex = 13
        Me.LblDescription.Text = "Description"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Nouveau")
        Me.ImageList1.Images.SetKeyName(1, "Edit")
        Me.ImageList1.Images.SetKeyName(2, "Duplicate")
        '
        'CFAcLayersConverterDlg
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(349, 121)
        Me.Controls.Add(Me.ChpDescription)
        Me.Controls.Add(Me.LblDescription)
        Me.Controls.Add(Me.ChpModelName)
        Me.Controls.Add(Me.LblModelName)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximumSize = New System.Drawing.Size(697, 160)
        Me.MinimumSize = New System.Drawing.Size(365, 160)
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
