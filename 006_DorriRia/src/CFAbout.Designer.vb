<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAbout))
        Me.Panel_Logo = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BtnLicense = New System.Windows.Forms.Button()
        Me.LblInfoLicense = New System.Windows.Forms.Label()
        Me.LblLicenseDetail = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CkEndOfEcheance = New System.Windows.Forms.CheckBox()
        Me.PanelLineInf = New System.Windows.Forms.Panel()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.LblProductName = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LinkLabel = New System.Windows.Forms.LinkLabel()
        Me.LblBuildVersion = New System.Windows.Forms.Label()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblCopyright = New System.Windows.Forms.Label()
        Me.LblSELREVELVersion = New System.Windows.Forms.Label()
        Me.LblAddInVersion = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel_Logo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Logo
        '
        Me.Panel_Logo.Controls.Add(Me.PictureBox1)
        Me.Panel_Logo.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Logo.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Logo.Name = "Panel_Logo"
        Me.Panel_Logo.Padding = New System.Windows.Forms.Padding(50, 10, 0, 0)
        Me.Panel_Logo.Size = New System.Drawing.Size(484, 103)
        Me.Panel_Logo.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(50, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(434, 93)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.BtnLicense)
        Me.Panel3.Controls.Add(Me.LblInfoLicense)
        Me.Panel3.Controls.Add(Me.LblLicenseDetail)
        Me.Panel3.Location = New System.Drawing.Point(217, 119)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(267, 268)
        Me.Panel3.TabIndex = 2
        '
        'BtnLicense
        '
        Me.BtnLicense.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnLicense.BackColor = System.Drawing.Color.Gainsboro
        Me.BtnLicense.Location = New System.Drawing.Point(6, 235)
        Me.BtnLicense.Name = "BtnLicense"
        Me.BtnLicense.Size = New System.Drawing.Size(256, 29)
        Me.BtnLicense.TabIndex = 3
        Me.BtnLicense.Text = "Gestionnaire de license"
        Me.BtnLicense.UseVisualStyleBackColor = False
        '
        'LblInfoLicense
        '
        Me.LblInfoLicense.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblInfoLicense.BackColor = System.Drawing.Color.White
        Me.LblInfoLicense.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInfoLicense.Location = New System.Drawing.Point(6, 30)
        Me.LblInfoLicense.Name = "LblInfoLicense"
        Me.LblInfoLicense.Padding = New System.Windows.Forms.Padding(5)
        Me.LblInfoLicense.Size = New System.Drawing.Size(256, 202)
        Me.LblInfoLicense.TabIndex = 2
        Me.LblInfoLicense.Text = "Evaluation License : 30 jours"
        '
        'LblLicenseDetail
        '
        Me.LblLicenseDetail.Location = New System.Drawing.Point(3, 10)
        Me.LblLicenseDetail.Name = "LblLicenseDetail"
        Me.LblLicenseDetail.Size = New System.Drawing.Size(170, 15)
        Me.LblLicenseDetail.TabIndex = 1
        Me.LblLicenseDetail.Text = "License détails :"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.CkEndOfEcheance)
        Me.Panel4.Controls.Add(Me.PanelLineInf)
        Me.Panel4.Controls.Add(Me.BtnOk)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 393)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(484, 50)
        Me.Panel4.TabIndex = 3
        '
        'CkEndOfEcheance
        '
        Me.CkEndOfEcheance.AutoSize = True
        Me.CkEndOfEcheance.Location = New System.Drawing.Point(13, 18)
        Me.CkEndOfEcheance.Name = "CkEndOfEcheance"
        Me.CkEndOfEcheance.Size = New System.Drawing.Size(309, 17)
        Me.CkEndOfEcheance.TabIndex = 21
        Me.CkEndOfEcheance.Text = "Afficher cette boîte de dialogue 30 jours avant l'echéance..."
        Me.CkEndOfEcheance.UseVisualStyleBackColor = True
        '
        'PanelLineInf
        '
        Me.PanelLineInf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelLineInf.Location = New System.Drawing.Point(3, 3)
        Me.PanelLineInf.Name = "PanelLineInf"
        Me.PanelLineInf.Size = New System.Drawing.Size(480, 4)
        Me.PanelLineInf.TabIndex = 20
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.Gainsboro
        Me.BtnOk.Location = New System.Drawing.Point(379, 13)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 30)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "&Ok"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'LblProductName
        '
        Me.LblProductName.Location = New System.Drawing.Point(10, 31)
        Me.LblProductName.Name = "LblProductName"
        Me.LblProductName.Size = New System.Drawing.Size(170, 15)
        Me.LblProductName.TabIndex = 0
        Me.LblProductName.Text = "Plugin pour Autocad"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.LinkLabel)
        Me.Panel2.Controls.Add(Me.LblBuildVersion)
        Me.Panel2.Controls.Add(Me.LblTitle)
        Me.Panel2.Controls.Add(Me.LblCopyright)
        Me.Panel2.Controls.Add(Me.LblSELREVELVersion)
        Me.Panel2.Controls.Add(Me.LblAddInVersion)
        Me.Panel2.Controls.Add(Me.LblProductName)
        Me.Panel2.Location = New System.Drawing.Point(0, 119)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(211, 268)
        Me.Panel2.TabIndex = 1
        '
        'LinkLabel
        '
        Me.LinkLabel.AutoSize = True
        Me.LinkLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel.Location = New System.Drawing.Point(12, 243)
        Me.LinkLabel.Name = "LinkLabel"
        Me.LinkLabel.Size = New System.Drawing.Size(82, 13)
        Me.LinkLabel.TabIndex = 7
        Me.LinkLabel.TabStop = True
        Me.LinkLabel.Text = "Visitez selrevel.example"
        '
        'LblBuildVersion
        '
        Me.LblBuildVersion.Location = New System.Drawing.Point(10, 91)
        Me.LblBuildVersion.Name = "LblBuildVersion"
        Me.LblBuildVersion.Size = New System.Drawing.Size(170, 15)
        Me.LblBuildVersion.TabIndex = 5
        Me.LblBuildVersion.Text = "Build Version"
        '
        'LblTitle
        '
        Me.LblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(10, 10)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(170, 15)
        Me.LblTitle.TabIndex = 4
        Me.LblTitle.Text = "SELREVEL"
        '
        'LblCopyright
        '
        Me.LblCopyright.Location = New System.Drawing.Point(10, 111)
        Me.LblCopyright.Name = "LblCopyright"
        Me.LblCopyright.Size = New System.Drawing.Size(170, 15)
        Me.LblCopyright.TabIndex = 3
        Me.LblCopyright.Text = "Copyright © "
        '
        'LblSELREVELVersion
        '
        Me.LblSELREVELVersion.Location = New System.Drawing.Point(10, 71)
        Me.LblSELREVELVersion.Name = "LblSELREVELVersion"
        Me.LblSELREVELVersion.Size = New System.Drawing.Size(170, 15)
        Me.LblSELREVELVersion.TabIndex = 2
        Me.LblSELREVELVersion.Text = "Autocad Version"
        '
        'LblAddInVersion
        '
        Me.LblAddInVersion.Location = New System.Drawing.Point(10, 51)
        Me.LblAddInVersion.Name = "LblAddInVersion"
        Me.LblAddInVersion.Size = New System.Drawing.Size(170, 15)
        Me.LblAddInVersion.TabIndex = 1
        Me.LblAddInVersion.Text = "Plugin Version"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(3, 110)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 4)
        Me.Panel1.TabIndex = 21
        '
        'CFAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 443)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel_Logo)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SELREVEL pour Autocad"
        Me.Panel_Logo.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Logo As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblProductName As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LblAddInVersion As System.Windows.Forms.Label
    Friend WithEvents LblSELREVELVersion As System.Windows.Forms.Label
    Friend WithEvents LblCopyright As System.Windows.Forms.Label
    Friend WithEvents BtnLicense As System.Windows.Forms.Button
    Friend WithEvents LblInfoLicense As System.Windows.Forms.Label
    Friend WithEvents LblLicenseDetail As System.Windows.Forms.Label
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents PanelLineInf As System.Windows.Forms.Panel
    Friend WithEvents LblBuildVersion As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CkEndOfEcheance As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel As System.Windows.Forms.LinkLabel

End Class
