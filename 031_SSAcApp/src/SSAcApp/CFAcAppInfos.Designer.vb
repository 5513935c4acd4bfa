Namespace SSAcApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcAppInfos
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
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcAppInfos))
        Me.GrpAutocad = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpAcadVersion = New System.Windows.Forms.TextBox()
        Me.LblAcVersion = New System.Windows.Forms.Label()
        Me.ChpAcadName = New System.Windows.Forms.TextBox()
        Me.LblAutocad = New System.Windows.Forms.Label()
        Me.ChpDossier = New System.Windows.Forms.TextBox()
        Me.LblDossier = New System.Windows.Forms.Label()
        Me.ChpVersion = New System.Windows.Forms.TextBox()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.ChpName = New System.Windows.Forms.TextBox()
        Me.LblApplication = New System.Windows.Forms.Label()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GrpSELREVEL = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblDateExpiration = New System.Windows.Forms.Label()
        Me.ChpDateExpiration = New System.Windows.Forms.TextBox()
        Me.LblTypeCodeLIcence = New System.Windows.Forms.Label()
        Me.ChpTypeCodeLIcence = New System.Windows.Forms.TextBox()
        Me.LblTypeLicence = New System.Windows.Forms.Label()
        Me.ChpTypeLicence = New System.Windows.Forms.TextBox()
        Me.GrpDatas = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpDataSourceCatalogue = New System.Windows.Forms.TextBox()
        Me.LblDataSourceCatalogue = New System.Windows.Forms.Label()
        Me.ChpDataSource = New System.Windows.Forms.TextBox()
        Me.LblDataSource = New System.Windows.Forms.Label()
        CType(Me.GrpAutocad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpAutocad.SuspendLayout()
        CType(Me.GrpSELREVEL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSELREVEL.SuspendLayout()
        CType(Me.GrpDatas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDatas.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpAutocad
        '
        Me.GrpAutocad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpAutocad.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpAutocad.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedCorners2
        Me.GrpAutocad.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Center
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.GrpAutocad.ContentAreaAppearance = Appearance9
        Me.GrpAutocad.Controls.Add(Me.ChpAcadVersion)
        Me.GrpAutocad.Controls.Add(Me.LblAcVersion)
        Me.GrpAutocad.Controls.Add(Me.ChpAcadName)
        Me.GrpAutocad.Controls.Add(Me.LblAutocad)
        Appearance10.BackColor = System.Drawing.Color.Silver
        Appearance10.BackColor2 = System.Drawing.Color.Gray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.GrpAutocad.HeaderAppearance = Appearance10
        Me.GrpAutocad.Location = New System.Drawing.Point(6, 6)
        Me.GrpAutocad.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrpAutocad.Name = "GrpAutocad"
        Me.GrpAutocad.Size = New System.Drawing.Size(551, 69)
        Me.GrpAutocad.TabIndex = 9
        Me.GrpAutocad.Text = "Informations sur Autocad"
        Me.GrpAutocad.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ChpAcadVersion
        '
        Me.ChpAcadVersion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpAcadVersion.Location = New System.Drawing.Point(411, 29)
        Me.ChpAcadVersion.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpAcadVersion.Name = "ChpAcadVersion"
        Me.ChpAcadVersion.ReadOnly = True
        Me.ChpAcadVersion.Size = New System.Drawing.Size(130, 23)
        Me.ChpAcadVersion.TabIndex = 9
        '
        'LblAcVersion
        '
        Me.LblAcVersion.Location = New System.Drawing.Point(294, 31)
        Me.LblAcVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAcVersion.Name = "LblAcVersion"
        Me.LblAcVersion.Size = New System.Drawing.Size(112, 18)
        Me.LblAcVersion.TabIndex = 8
        Me.LblAcVersion.Text = "Version"
        '
        'ChpAcadName
        '
        Me.ChpAcadName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpAcadName.Location = New System.Drawing.Point(126, 29)
        Me.ChpAcadName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpAcadName.Name = "ChpAcadName"
        Me.ChpAcadName.ReadOnly = True
        Me.ChpAcadName.Size = New System.Drawing.Size(163, 23)
        Me.ChpAcadName.TabIndex = 7
        '
        'LblAutocad
        '
        Me.LblAutocad.Location = New System.Drawing.Point(9, 31)
        Me.LblAutocad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAutocad.Name = "LblAutocad"
        Me.LblAutocad.Size = New System.Drawing.Size(112, 18)
        Me.LblAutocad.TabIndex = 6
        Me.LblAutocad.Text = "Autocad"
        '
        'ChpDossier
        '
        Me.ChpDossier.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpDossier.Location = New System.Drawing.Point(126, 52)
        Me.ChpDossier.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpDossier.Name = "ChpDossier"
        Me.ChpDossier.ReadOnly = True
        Me.ChpDossier.Size = New System.Drawing.Size(415, 23)
        Me.ChpDossier.TabIndex = 5
        '
        'LblDossier
        '
        Me.LblDossier.Location = New System.Drawing.Point(9, 57)
        Me.LblDossier.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDossier.Name = "LblDossier"
        Me.LblDossier.Size = New System.Drawing.Size(112, 18)
        Me.LblDossier.TabIndex = 4
        Me.LblDossier.Text = "Dossier"
        '
        'ChpVersion
        '
        Me.ChpVersion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpVersion.Location = New System.Drawing.Point(411, 24)
        Me.ChpVersion.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpVersion.Name = "ChpVersion"
        Me.ChpVersion.ReadOnly = True
        Me.ChpVersion.Size = New System.Drawing.Size(130, 23)
        Me.ChpVersion.TabIndex = 3
        '
        'LblVersion
        '
        Me.LblVersion.Location = New System.Drawing.Point(294, 29)
        Me.LblVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(112, 18)
        Me.LblVersion.TabIndex = 2
        Me.LblVersion.Text = "Version"
        '
        'ChpName
        '
        Me.ChpName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpName.Location = New System.Drawing.Point(126, 24)
        Me.ChpName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpName.Name = "ChpName"
        Me.ChpName.ReadOnly = True
        Me.ChpName.Size = New System.Drawing.Size(163, 23)
        Me.ChpName.TabIndex = 1
        '
        'LblApplication
        '
        Me.LblApplication.Location = New System.Drawing.Point(9, 29)
        Me.LblApplication.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblApplication.Name = "LblApplication"
        Me.LblApplication.Size = New System.Drawing.Size(112, 18)
        Me.LblApplication.TabIndex = 0
        Me.LblApplication.Text = "Application"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(444, 344)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(112, 37)
        Me.BtnOk.TabIndex = 8
        Me.BtnOk.Text = "&Fermer"
        '
        'GrpSELREVEL
        '
        Me.GrpSELREVEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpSELREVEL.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpSELREVEL.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedCorners2
        Me.GrpSELREVEL.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Center
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpSELREVEL.ContentAreaAppearance = Appearance1
        Me.GrpSELREVEL.Controls.Add(Me.LblDateExpiration)
        Me.GrpSELREVEL.Controls.Add(Me.ChpDateExpiration)
        Me.GrpSELREVEL.Controls.Add(Me.LblTypeCodeLIcence)
        Me.GrpSELREVEL.Controls.Add(Me.ChpTypeCodeLIcence)
        Me.GrpSELREVEL.Controls.Add(Me.LblTypeLicence)
        Me.GrpSELREVEL.Controls.Add(Me.ChpTypeLicence)
        Me.GrpSELREVEL.Controls.Add(Me.ChpVersion)
        Me.GrpSELREVEL.Controls.Add(Me.LblApplication)
        Me.GrpSELREVEL.Controls.Add(Me.ChpName)
        Me.GrpSELREVEL.Controls.Add(Me.LblVersion)
        Me.GrpSELREVEL.Controls.Add(Me.ChpDossier)
        Me.GrpSELREVEL.Controls.Add(Me.LblDossier)
        Appearance2.BackColor = System.Drawing.Color.Silver
        Appearance2.BackColor2 = System.Drawing.Color.Gray
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.GrpSELREVEL.HeaderAppearance = Appearance2
        Me.GrpSELREVEL.Location = New System.Drawing.Point(6, 82)
        Me.GrpSELREVEL.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrpSELREVEL.Name = "GrpSELREVEL"
        Me.GrpSELREVEL.Size = New System.Drawing.Size(551, 149)
        Me.GrpSELREVEL.TabIndex = 10
        Me.GrpSELREVEL.Text = "Informations sur SELREVEL"
        Me.GrpSELREVEL.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'LblDateExpiration
        '
        Me.LblDateExpiration.Location = New System.Drawing.Point(298, 118)
        Me.LblDateExpiration.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDateExpiration.Name = "LblDateExpiration"
        Me.LblDateExpiration.Size = New System.Drawing.Size(106, 18)
        Me.LblDateExpiration.TabIndex = 10
        Me.LblDateExpiration.Text = "Date d'expiration"
        '
        'ChpDateExpiration
        '
        Me.ChpDateExpiration.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpDateExpiration.Location = New System.Drawing.Point(411, 113)
        Me.ChpDateExpiration.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpDateExpiration.Name = "ChpDateExpiration"
        Me.ChpDateExpiration.ReadOnly = True
        Me.ChpDateExpiration.Size = New System.Drawing.Size(130, 23)
        Me.ChpDateExpiration.TabIndex = 11
        '
        'LblTypeCodeLIcence
        '
        Me.LblTypeCodeLIcence.Location = New System.Drawing.Point(9, 118)
        Me.LblTypeCodeLIcence.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTypeCodeLIcence.Name = "LblTypeCodeLIcence"
        Me.LblTypeCodeLIcence.Size = New System.Drawing.Size(112, 18)
        Me.LblTypeCodeLIcence.TabIndex = 8
        Me.LblTypeCodeLIcence.Text = "Type de Licence"
        '
        'ChpTypeCodeLIcence
        '
        Me.ChpTypeCodeLIcence.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpTypeCodeLIcence.Location = New System.Drawing.Point(126, 113)
        Me.ChpTypeCodeLIcence.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpTypeCodeLIcence.Name = "ChpTypeCodeLIcence"
        Me.ChpTypeCodeLIcence.ReadOnly = True
        Me.ChpTypeCodeLIcence.Size = New System.Drawing.Size(163, 23)
        Me.ChpTypeCodeLIcence.TabIndex = 9
        '
        'LblTypeLicence
        '
        Me.LblTypeLicence.Location = New System.Drawing.Point(9, 88)
        Me.LblTypeLicence.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTypeLicence.Name = "LblTypeLicence"
        Me.LblTypeLicence.Size = New System.Drawing.Size(112, 18)
        Me.LblTypeLicence.TabIndex = 6
        Me.LblTypeLicence.Text = "Licence"
        '
        'ChpTypeLicence
        '
        Me.ChpTypeLicence.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpTypeLicence.Location = New System.Drawing.Point(126, 83)
        Me.ChpTypeLicence.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpTypeLicence.Name = "ChpTypeLicence"
        Me.ChpTypeLicence.ReadOnly = True
        Me.ChpTypeLicence.Size = New System.Drawing.Size(163, 23)
        Me.ChpTypeLicence.TabIndex = 7
        '
        'GrpDatas
        '
        Me.GrpDatas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpDatas.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpDatas.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedCorners2
        Me.GrpDatas.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Center
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.GrpDatas.ContentAreaAppearance = Appearance3
        Me.GrpDatas.Controls.Add(Me.ChpDataSourceCatalogue)
        Me.GrpDatas.Controls.Add(Me.LblDataSourceCatalogue)
        Me.GrpDatas.Controls.Add(Me.ChpDataSource)
        Me.GrpDatas.Controls.Add(Me.LblDataSource)
        Appearance4.BackColor = System.Drawing.Color.Silver
        Appearance4.BackColor2 = System.Drawing.Color.Gray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.GrpDatas.HeaderAppearance = Appearance4
        Me.GrpDatas.Location = New System.Drawing.Point(6, 238)
        Me.GrpDatas.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GrpDatas.Name = "GrpDatas"
        Me.GrpDatas.Size = New System.Drawing.Size(551, 99)
        Me.GrpDatas.TabIndex = 11
        Me.GrpDatas.Text = "OLEDB Data Sources informations"
        Me.GrpDatas.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ChpDataSourceCatalogue
        '
        Me.ChpDataSourceCatalogue.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpDataSourceCatalogue.Location = New System.Drawing.Point(128, 59)
        Me.ChpDataSourceCatalogue.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpDataSourceCatalogue.Name = "ChpDataSourceCatalogue"
        Me.ChpDataSourceCatalogue.ReadOnly = True
        Me.ChpDataSourceCatalogue.Size = New System.Drawing.Size(412, 23)
        Me.ChpDataSourceCatalogue.TabIndex = 9
        '
        'LblDataSourceCatalogue
        '
        Me.LblDataSourceCatalogue.Location = New System.Drawing.Point(9, 62)
        Me.LblDataSourceCatalogue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDataSourceCatalogue.Name = "LblDataSourceCatalogue"
        Me.LblDataSourceCatalogue.Size = New System.Drawing.Size(112, 18)
        Me.LblDataSourceCatalogue.TabIndex = 8
        Me.LblDataSourceCatalogue.Text = "Catalogues"
        '
        'ChpDataSource
        '
        Me.ChpDataSource.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpDataSource.Location = New System.Drawing.Point(128, 29)
        Me.ChpDataSource.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ChpDataSource.Name = "ChpDataSource"
        Me.ChpDataSource.ReadOnly = True
        Me.ChpDataSource.Size = New System.Drawing.Size(412, 23)
        Me.ChpDataSource.TabIndex = 7
        '
        'LblDataSource
        '
        Me.LblDataSource.Location = New System.Drawing.Point(9, 31)
        Me.LblDataSource.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDataSource.Name = "LblDataSource"
        Me.LblDataSource.Size = New System.Drawing.Size(112, 18)
        Me.LblDataSource.TabIndex = 6
        Me.LblDataSource.Text = "Datas"
        '
        'CFAcAppInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(565, 393)
        Me.Controls.Add(Me.GrpDatas)
        Me.Controls.Add(Me.GrpSELREVEL)
        Me.Controls.Add(Me.GrpAutocad)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(581, 432)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(581, 432)
        Me.Name = "CFAcAppInfos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Informations sur l'Application SELREVEL"
        Me.TopMost = True
        CType(Me.GrpAutocad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAutocad.ResumeLayout(False)
        Me.GrpAutocad.PerformLayout()
        CType(Me.GrpSELREVEL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSELREVEL.ResumeLayout(False)
        Me.GrpSELREVEL.PerformLayout()
        CType(Me.GrpDatas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDatas.ResumeLayout(False)
        Me.GrpDatas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpAutocad As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpAcadVersion As System.Windows.Forms.TextBox
    Friend WithEvents LblAcVersion As System.Windows.Forms.Label
    Friend WithEvents ChpAcadName As System.Windows.Forms.TextBox
    Friend WithEvents LblAutocad As System.Windows.Forms.Label
    Friend WithEvents ChpDossier As System.Windows.Forms.TextBox
    Friend WithEvents LblDossier As System.Windows.Forms.Label
    Friend WithEvents ChpVersion As System.Windows.Forms.TextBox
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents ChpName As System.Windows.Forms.TextBox
    Friend WithEvents LblApplication As System.Windows.Forms.Label
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpSELREVEL As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblDateExpiration As System.Windows.Forms.Label
    Friend WithEvents ChpDateExpiration As System.Windows.Forms.TextBox
    Friend WithEvents LblTypeCodeLIcence As System.Windows.Forms.Label
    Friend WithEvents ChpTypeCodeLIcence As System.Windows.Forms.TextBox
    Friend WithEvents LblTypeLicence As System.Windows.Forms.Label
    Friend WithEvents ChpTypeLicence As System.Windows.Forms.TextBox
    Friend WithEvents GrpDatas As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpDataSourceCatalogue As System.Windows.Forms.TextBox
    Friend WithEvents LblDataSourceCatalogue As System.Windows.Forms.Label
    Friend WithEvents ChpDataSource As System.Windows.Forms.TextBox
    Friend WithEvents LblDataSource As System.Windows.Forms.Label
End Class
End Namespace
