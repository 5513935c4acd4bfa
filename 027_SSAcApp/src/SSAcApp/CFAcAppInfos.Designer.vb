Namespace SSAcApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcAppInfos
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
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcAppInfos))
        Me.GrpAutocad = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpAcadVersion = New System.Windows.Forms.TextBox
        Me.LblAcVersion = New System.Windows.Forms.Label
        Me.ChpAcadName = New System.Windows.Forms.TextBox
        Me.LblAutocad = New System.Windows.Forms.Label
        Me.ChpDossier = New System.Windows.Forms.TextBox
        Me.LblDossier = New System.Windows.Forms.Label
        Me.ChpVersion = New System.Windows.Forms.TextBox
        Me.LblVersion = New System.Windows.Forms.Label
        Me.ChpName = New System.Windows.Forms.TextBox
        Me.LblApplication = New System.Windows.Forms.Label
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.GrpSELREVEL = New Infragistics.Win.Misc.UltraGroupBox
        Me.LblDateExpiration = New System.Windows.Forms.Label
        Me.ChpDateExpiration = New System.Windows.Forms.TextBox
        Me.LblTypeCodeLIcence = New System.Windows.Forms.Label
        Me.ChpTypeCodeLIcence = New System.Windows.Forms.TextBox
        Me.LblTypeLicence = New System.Windows.Forms.Label
        Me.ChpTypeLicence = New System.Windows.Forms.TextBox
        Me.GrpDatas = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpDataSourceCatalogue = New System.Windows.Forms.TextBox
        Me.LblDataSourceCatalogue = New System.Windows.Forms.Label
        Me.ChpDataSource = New System.Windows.Forms.TextBox
        Me.LblDataSource = New System.Windows.Forms.Label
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
        Me.GrpAutocad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpAutocad.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpAutocad.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoftRectangle
        Me.GrpAutocad.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Justified
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Me.GrpAutocad.ContentAreaAppearance = Appearance18
        Me.GrpAutocad.Controls.Add(Me.ChpAcadVersion)
        Me.GrpAutocad.Controls.Add(Me.LblAcVersion)
        Me.GrpAutocad.Controls.Add(Me.ChpAcadName)
        Me.GrpAutocad.Controls.Add(Me.LblAutocad)
        Appearance17.BackColor = System.Drawing.Color.Silver
        Appearance17.BackColor2 = System.Drawing.Color.Gray
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.GrpAutocad.HeaderAppearance = Appearance17
        Me.GrpAutocad.Location = New System.Drawing.Point(5, 5)
        Me.GrpAutocad.Name = "GrpAutocad"
        Me.GrpAutocad.Size = New System.Drawing.Size(472, 60)
        Me.GrpAutocad.TabIndex = 9
        Me.GrpAutocad.Text = "Informations sur Autocad"
        Me.GrpAutocad.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpAcadVersion
        '
        Me.ChpAcadVersion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpAcadVersion.Location = New System.Drawing.Point(352, 25)
        Me.ChpAcadVersion.Name = "ChpAcadVersion"
        Me.ChpAcadVersion.ReadOnly = True
        Me.ChpAcadVersion.Size = New System.Drawing.Size(112, 20)
        Me.ChpAcadVersion.TabIndex = 9
        '
        'LblAcVersion
        '
        Me.LblAcVersion.Location = New System.Drawing.Point(252, 27)
        Me.LblAcVersion.Name = "LblAcVersion"
        Me.LblAcVersion.Size = New System.Drawing.Size(96, 16)
        Me.LblAcVersion.TabIndex = 8
        Me.LblAcVersion.Text = "Version"
        '
        'ChpAcadName
        '
        Me.ChpAcadName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpAcadName.Location = New System.Drawing.Point(108, 25)
        Me.ChpAcadName.Name = "ChpAcadName"
        Me.ChpAcadName.ReadOnly = True
        Me.ChpAcadName.Size = New System.Drawing.Size(140, 20)
        Me.ChpAcadName.TabIndex = 7
        '
        'LblAutocad
        '
        Me.LblAutocad.Location = New System.Drawing.Point(8, 27)
        Me.LblAutocad.Name = "LblAutocad"
        Me.LblAutocad.Size = New System.Drawing.Size(96, 16)
        Me.LblAutocad.TabIndex = 6
        Me.LblAutocad.Text = "Autocad"
        '
        'ChpDossier
        '
        Me.ChpDossier.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpDossier.Location = New System.Drawing.Point(108, 45)
        Me.ChpDossier.Name = "ChpDossier"
        Me.ChpDossier.ReadOnly = True
        Me.ChpDossier.Size = New System.Drawing.Size(356, 20)
        Me.ChpDossier.TabIndex = 5
        '
        'LblDossier
        '
        Me.LblDossier.Location = New System.Drawing.Point(8, 49)
        Me.LblDossier.Name = "LblDossier"
        Me.LblDossier.Size = New System.Drawing.Size(96, 16)
        Me.LblDossier.TabIndex = 4
        Me.LblDossier.Text = "Dossier"
        '
        'ChpVersion
        '
        Me.ChpVersion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpVersion.Location = New System.Drawing.Point(352, 21)
        Me.ChpVersion.Name = "ChpVersion"
        Me.ChpVersion.ReadOnly = True
        Me.ChpVersion.Size = New System.Drawing.Size(112, 20)
        Me.ChpVersion.TabIndex = 3
        '
        'LblVersion
        '
        Me.LblVersion.Location = New System.Drawing.Point(252, 25)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(96, 16)
        Me.LblVersion.TabIndex = 2
        Me.LblVersion.Text = "Version"
        '
        'ChpName
        '
        Me.ChpName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpName.Location = New System.Drawing.Point(108, 21)
        Me.ChpName.Name = "ChpName"
        Me.ChpName.ReadOnly = True
        Me.ChpName.Size = New System.Drawing.Size(140, 20)
        Me.ChpName.TabIndex = 1
        '
        'LblApplication
        '
        Me.LblApplication.Location = New System.Drawing.Point(8, 25)
        Me.LblApplication.Name = "LblApplication"
        Me.LblApplication.Size = New System.Drawing.Size(96, 16)
        Me.LblApplication.TabIndex = 0
        Me.LblApplication.Text = "Application"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(381, 298)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 8
        Me.BtnOk.Text = "&Fermer"
        '
        'GrpSELREVEL
        '
        Me.GrpSELREVEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpSELREVEL.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpSELREVEL.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoftRectangle
        Me.GrpSELREVEL.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Justified
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Me.GrpSELREVEL.ContentAreaAppearance = Appearance15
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
        Appearance16.BackColor = System.Drawing.Color.Silver
        Appearance16.BackColor2 = System.Drawing.Color.Gray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.GrpSELREVEL.HeaderAppearance = Appearance16
        Me.GrpSELREVEL.Location = New System.Drawing.Point(5, 71)
        Me.GrpSELREVEL.Name = "GrpSELREVEL"
        Me.GrpSELREVEL.Size = New System.Drawing.Size(472, 129)
        Me.GrpSELREVEL.TabIndex = 10
        Me.GrpSELREVEL.Text = "Informations sur SELREVEL"
        Me.GrpSELREVEL.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LblDateExpiration
        '
        Me.LblDateExpiration.Location = New System.Drawing.Point(255, 102)
        Me.LblDateExpiration.Name = "LblDateExpiration"
        Me.LblDateExpiration.Size = New System.Drawing.Size(91, 16)
        Me.LblDateExpiration.TabIndex = 10
        Me.LblDateExpiration.Text = "Date d'expiration"
        '
        'ChpDateExpiration
        '
        Me.ChpDateExpiration.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpDateExpiration.Location = New System.Drawing.Point(352, 98)
        Me.ChpDateExpiration.Name = "ChpDateExpiration"
        Me.ChpDateExpiration.ReadOnly = True
        Me.ChpDateExpiration.Size = New System.Drawing.Size(112, 20)
        Me.ChpDateExpiration.TabIndex = 11
        '
        'LblTypeCodeLIcence
        '
        Me.LblTypeCodeLIcence.Location = New System.Drawing.Point(8, 102)
        Me.LblTypeCodeLIcence.Name = "LblTypeCodeLIcence"
        Me.LblTypeCodeLIcence.Size = New System.Drawing.Size(96, 16)
        Me.LblTypeCodeLIcence.TabIndex = 8
        Me.LblTypeCodeLIcence.Text = "Type de Licence"
        '
        'ChpTypeCodeLIcence
        '
        Me.ChpTypeCodeLIcence.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpTypeCodeLIcence.Location = New System.Drawing.Point(108, 98)
        Me.ChpTypeCodeLIcence.Name = "ChpTypeCodeLIcence"
        Me.ChpTypeCodeLIcence.ReadOnly = True
        Me.ChpTypeCodeLIcence.Size = New System.Drawing.Size(140, 20)
        Me.ChpTypeCodeLIcence.TabIndex = 9
        '
        'LblTypeLicence
        '
        Me.LblTypeLicence.Location = New System.Drawing.Point(8, 76)
        Me.LblTypeLicence.Name = "LblTypeLicence"
        Me.LblTypeLicence.Size = New System.Drawing.Size(96, 16)
        Me.LblTypeLicence.TabIndex = 6
        Me.LblTypeLicence.Text = "Licence"
        '
        'ChpTypeLicence
        '
        Me.ChpTypeLicence.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpTypeLicence.Location = New System.Drawing.Point(108, 72)
        Me.ChpTypeLicence.Name = "ChpTypeLicence"
        Me.ChpTypeLicence.ReadOnly = True
        Me.ChpTypeLicence.Size = New System.Drawing.Size(140, 20)
        Me.ChpTypeLicence.TabIndex = 7
        '
        'GrpDatas
        '
        Me.GrpDatas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpDatas.BackColorInternal = System.Drawing.Color.Transparent
        Me.GrpDatas.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoftRectangle
        Me.GrpDatas.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Justified
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Me.GrpDatas.ContentAreaAppearance = Appearance19
        Me.GrpDatas.Controls.Add(Me.ChpDataSourceCatalogue)
        Me.GrpDatas.Controls.Add(Me.LblDataSourceCatalogue)
        Me.GrpDatas.Controls.Add(Me.ChpDataSource)
        Me.GrpDatas.Controls.Add(Me.LblDataSource)
        Appearance20.BackColor = System.Drawing.Color.Silver
        Appearance20.BackColor2 = System.Drawing.Color.Gray
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.GrpDatas.HeaderAppearance = Appearance20
        Me.GrpDatas.Location = New System.Drawing.Point(5, 206)
        Me.GrpDatas.Name = "GrpDatas"
        Me.GrpDatas.Size = New System.Drawing.Size(472, 86)
        Me.GrpDatas.TabIndex = 11
        Me.GrpDatas.Text = "OLEDB Data Sources informations"
        Me.GrpDatas.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpDataSourceCatalogue
        '
        Me.ChpDataSourceCatalogue.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpDataSourceCatalogue.Location = New System.Drawing.Point(112, 51)
        Me.ChpDataSourceCatalogue.Name = "ChpDataSourceCatalogue"
        Me.ChpDataSourceCatalogue.ReadOnly = True
        Me.ChpDataSourceCatalogue.Size = New System.Drawing.Size(354, 20)
        Me.ChpDataSourceCatalogue.TabIndex = 9
        '
        'LblDataSourceCatalogue
        '
        Me.LblDataSourceCatalogue.Location = New System.Drawing.Point(8, 54)
        Me.LblDataSourceCatalogue.Name = "LblDataSourceCatalogue"
        Me.LblDataSourceCatalogue.Size = New System.Drawing.Size(96, 16)
        Me.LblDataSourceCatalogue.TabIndex = 8
        Me.LblDataSourceCatalogue.Text = "Catalogues"
        '
        'ChpDataSource
        '
        Me.ChpDataSource.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChpDataSource.Location = New System.Drawing.Point(110, 25)
        Me.ChpDataSource.Name = "ChpDataSource"
        Me.ChpDataSource.ReadOnly = True
        Me.ChpDataSource.Size = New System.Drawing.Size(354, 20)
        Me.ChpDataSource.TabIndex = 7
        '
        'LblDataSource
        '
        Me.LblDataSource.Location = New System.Drawing.Point(8, 27)
        Me.LblDataSource.Name = "LblDataSource"
        Me.LblDataSource.Size = New System.Drawing.Size(96, 16)
        Me.LblDataSource.TabIndex = 6
        Me.LblDataSource.Text = "Datas"
        '
        'CFAcAppInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(484, 341)
        Me.Controls.Add(Me.GrpDatas)
        Me.Controls.Add(Me.GrpSELREVEL)
        Me.Controls.Add(Me.GrpAutocad)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(500, 380)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 380)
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
