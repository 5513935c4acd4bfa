<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InitRegistryUser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InitRegistryUser))
        Me.GpListProduct = New System.Windows.Forms.GroupBox()
        Me.PanelListAc = New System.Windows.Forms.Panel()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.BtnPanel = New System.Windows.Forms.Panel()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnAnnuler = New System.Windows.Forms.Button()
        Me.LabelPanel = New System.Windows.Forms.Panel()
        Me.LblTextInstall = New System.Windows.Forms.Label()
        Me.GpListProduct.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.BtnPanel.SuspendLayout()
        Me.LabelPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GpListProduct
        '
        Me.GpListProduct.Controls.Add(Me.PanelListAc)
        Me.GpListProduct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GpListProduct.Location = New System.Drawing.Point(0, 5)
        Me.GpListProduct.Name = "GpListProduct"
        Me.GpListProduct.Padding = New System.Windows.Forms.Padding(10)
        Me.GpListProduct.Size = New System.Drawing.Size(404, 221)
        Me.GpListProduct.TabIndex = 0
        Me.GpListProduct.TabStop = False
        Me.GpListProduct.Text = "Liste des Produits Autocad"
        '
        'PanelListAc
        '
        Me.PanelListAc.BackColor = System.Drawing.Color.White
        Me.PanelListAc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelListAc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelListAc.Location = New System.Drawing.Point(10, 23)
        Me.PanelListAc.Name = "PanelListAc"
        Me.PanelListAc.Size = New System.Drawing.Size(384, 188)
        Me.PanelListAc.TabIndex = 1
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GpListProduct)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 45)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.MainPanel.Size = New System.Drawing.Size(404, 226)
        Me.MainPanel.TabIndex = 1
        '
        'BtnPanel
        '
        Me.BtnPanel.Controls.Add(Me.BtnOk)
        Me.BtnPanel.Controls.Add(Me.BtnAnnuler)
        Me.BtnPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnPanel.Location = New System.Drawing.Point(0, 271)
        Me.BtnPanel.Name = "BtnPanel"
        Me.BtnPanel.Size = New System.Drawing.Size(404, 40)
        Me.BtnPanel.TabIndex = 2
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(294, 6)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 30)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "Ok"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(10, 6)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(100, 30)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.Text = "Annuler"
        Me.BtnAnnuler.UseVisualStyleBackColor = True
        '
        'LabelPanel
        '
        Me.LabelPanel.Controls.Add(Me.LblTextInstall)
        Me.LabelPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelPanel.Location = New System.Drawing.Point(0, 0)
        Me.LabelPanel.Name = "LabelPanel"
        Me.LabelPanel.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelPanel.Size = New System.Drawing.Size(404, 45)
        Me.LabelPanel.TabIndex = 3
        '
        'LblTextInstall
        '
        Me.LblTextInstall.BackColor = System.Drawing.Color.White
        Me.LblTextInstall.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTextInstall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTextInstall.Location = New System.Drawing.Point(5, 5)
        Me.LblTextInstall.Name = "LblTextInstall"
        Me.LblTextInstall.Padding = New System.Windows.Forms.Padding(3)
        Me.LblTextInstall.Size = New System.Drawing.Size(394, 35)
        Me.LblTextInstall.TabIndex = 0
        Me.LblTextInstall.Text = "Sélectionnez dans la liste : cochez ou décochez pour activer/désactiver SELREVEL sur " & _
    "une version Autocad listée : Ok pour valider"
        '
        'InitRegistryUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(404, 311)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.BtnPanel)
        Me.Controls.Add(Me.LabelPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InitRegistryUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Initialise l'utilisateur courant"
        Me.GpListProduct.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.BtnPanel.ResumeLayout(False)
        Me.LabelPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GpListProduct As System.Windows.Forms.GroupBox
    Friend WithEvents PanelListAc As System.Windows.Forms.Panel
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents BtnPanel As System.Windows.Forms.Panel
    Friend WithEvents BtnAnnuler As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents LabelPanel As System.Windows.Forms.Panel
    Friend WithEvents LblTextInstall As System.Windows.Forms.Label

End Class
