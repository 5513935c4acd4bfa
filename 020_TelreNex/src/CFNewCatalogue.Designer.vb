<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFNewCatalogue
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LblNewDbName = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpNewDbName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.LblTarif = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblInformation = New Infragistics.Win.Misc.UltraLabel()
        Me.LblURL = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpNoTarif = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpTarif = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpMateriel = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpInformation = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpNoTarifSufix = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CkSufix = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Ds_Catalogue = New TelreNex.DsCatalogue()
        Me.DaArticleTarifs = New TelreNex.DsCatalogueTableAdapters.Article_TarifsTableAdapter()
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.CkCreateOnlyCatalogue = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.ChpNewDbName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoTarifSufix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkSufix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        CType(Me.CkCreateOnlyCatalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblNewDbName
        '
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblNewDbName.Appearance = Appearance1
        Me.LblNewDbName.Location = New System.Drawing.Point(7, 12)
        Me.LblNewDbName.Name = "LblNewDbName"
        Me.LblNewDbName.Size = New System.Drawing.Size(88, 21)
        Me.LblNewDbName.TabIndex = 2
        Me.LblNewDbName.Text = "Nom Catalogue"
        '
        'ChpNewDbName
        '
        Me.ChpNewDbName.Location = New System.Drawing.Point(101, 12)
        Me.ChpNewDbName.Name = "ChpNewDbName"
        Me.ChpNewDbName.ReadOnly = True
        Me.ChpNewDbName.Size = New System.Drawing.Size(391, 21)
        Me.ChpNewDbName.TabIndex = 3
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(7, 178)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(78, 24)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "Annuler"
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOk.Enabled = False
        Me.BtnOk.Location = New System.Drawing.Point(417, 179)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(78, 24)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "Ok"
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LblTarif
        '
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblTarif.Appearance = Appearance2
        Me.LblTarif.Location = New System.Drawing.Point(7, 69)
        Me.LblTarif.Name = "LblTarif"
        Me.LblTarif.Size = New System.Drawing.Size(88, 21)
        Me.LblTarif.TabIndex = 8
        Me.LblTarif.Text = "Tarif"
        '
        'UltraLabel1
        '
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.Location = New System.Drawing.Point(257, 64)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(79, 21)
        Me.UltraLabel1.TabIndex = 10
        Me.UltraLabel1.Text = "Materiel"
        '
        'UltraLabel2
        '
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance4
        Me.UltraLabel2.Location = New System.Drawing.Point(7, 39)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(88, 21)
        Me.UltraLabel2.TabIndex = 4
        Me.UltraLabel2.Text = "No Tarif"
        '
        'LblInformation
        '
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblInformation.Appearance = Appearance5
        Me.LblInformation.Location = New System.Drawing.Point(7, 93)
        Me.LblInformation.Name = "LblInformation"
        Me.LblInformation.Size = New System.Drawing.Size(88, 21)
        Me.LblInformation.TabIndex = 12
        Me.LblInformation.Text = "Information"
        '
        'LblURL
        '
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblURL.Appearance = Appearance6
        Me.LblURL.Location = New System.Drawing.Point(7, 120)
        Me.LblURL.Name = "LblURL"
        Me.LblURL.Size = New System.Drawing.Size(88, 21)
        Me.LblURL.TabIndex = 14
        Me.LblURL.Text = "URL"
        '
        'ChpNoTarif
        '
        Me.ChpNoTarif.Location = New System.Drawing.Point(101, 39)
        Me.ChpNoTarif.MaxLength = 20
        Me.ChpNoTarif.Name = "ChpNoTarif"
        Me.ChpNoTarif.Size = New System.Drawing.Size(150, 21)
        Me.ChpNoTarif.TabIndex = 5
        '
        'ChpTarif
        '
        Me.ChpTarif.Location = New System.Drawing.Point(101, 66)
        Me.ChpTarif.MaxLength = 15
        Me.ChpTarif.Name = "ChpTarif"
        Me.ChpTarif.Size = New System.Drawing.Size(150, 21)
        Me.ChpTarif.TabIndex = 9
        '
        'ChpMateriel
        '
        Me.ChpMateriel.Location = New System.Drawing.Point(342, 66)
        Me.ChpMateriel.MaxLength = 15
        Me.ChpMateriel.Name = "ChpMateriel"
        Me.ChpMateriel.Size = New System.Drawing.Size(150, 21)
        Me.ChpMateriel.TabIndex = 11
        '
        'ChpInformation
        '
        Me.ChpInformation.Location = New System.Drawing.Point(101, 93)
        Me.ChpInformation.MaxLength = 255
        Me.ChpInformation.Name = "ChpInformation"
        Me.ChpInformation.Size = New System.Drawing.Size(394, 21)
        Me.ChpInformation.TabIndex = 13
        '
        'ChpNoTarifSufix
        '
        Me.ChpNoTarifSufix.Location = New System.Drawing.Point(417, 38)
        Me.ChpNoTarifSufix.MaxLength = 2
        Me.ChpNoTarifSufix.Name = "ChpNoTarifSufix"
        Me.ChpNoTarifSufix.Size = New System.Drawing.Size(75, 21)
        Me.ChpNoTarifSufix.TabIndex = 7
        Me.ChpNoTarifSufix.Text = "00"
        '
        'ChpURL
        '
        Me.ChpURL.Location = New System.Drawing.Point(101, 120)
        Me.ChpURL.Name = "ChpURL"
        Me.ChpURL.Size = New System.Drawing.Size(394, 21)
        Me.ChpURL.TabIndex = 15
        '
        'CkSufix
        '
        Me.CkSufix.Checked = True
        Me.CkSufix.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkSufix.Location = New System.Drawing.Point(342, 39)
        Me.CkSufix.Name = "CkSufix"
        Me.CkSufix.Size = New System.Drawing.Size(69, 19)
        Me.CkSufix.TabIndex = 6
        Me.CkSufix.Text = "Sufix"
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DaArticleTarifs
        '
        Me.DaArticleTarifs.ClearBeforeFill = True
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 209)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ToolTipText
        UltraStatusPanel1.Width = 20
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel3.Key = "ProgressBar"
        Appearance7.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel3.ProgressBarInfo.Appearance = Appearance7
        UltraStatusPanel3.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        UltraStatusPanel3.ProgressBarInfo.Value = 50
        UltraStatusPanel3.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
        UltraStatusPanel3.Width = 150
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3})
        Me.StatusBar.Size = New System.Drawing.Size(499, 23)
        Me.StatusBar.TabIndex = 16
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'CkCreateOnlyCatalogue
        '
        Me.CkCreateOnlyCatalogue.Enabled = False
        Me.CkCreateOnlyCatalogue.Location = New System.Drawing.Point(101, 147)
        Me.CkCreateOnlyCatalogue.Name = "CkCreateOnlyCatalogue"
        Me.CkCreateOnlyCatalogue.Size = New System.Drawing.Size(394, 17)
        Me.CkCreateOnlyCatalogue.TabIndex = 17
        Me.CkCreateOnlyCatalogue.Text = "Créer seulement le Catalogue sans Tarif"
        '
        'CFNewCatalogue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(499, 232)
        Me.ControlBox = False
        Me.Controls.Add(Me.CkCreateOnlyCatalogue)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.CkSufix)
        Me.Controls.Add(Me.ChpURL)
        Me.Controls.Add(Me.ChpNoTarifSufix)
        Me.Controls.Add(Me.ChpInformation)
        Me.Controls.Add(Me.ChpMateriel)
        Me.Controls.Add(Me.ChpTarif)
        Me.Controls.Add(Me.ChpNoTarif)
        Me.Controls.Add(Me.LblURL)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.LblInformation)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.LblTarif)
        Me.Controls.Add(Me.LblNewDbName)
        Me.Controls.Add(Me.ChpNewDbName)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CFNewCatalogue"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nouveau Catalogue"
        CType(Me.ChpNewDbName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoTarifSufix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkSufix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        CType(Me.CkCreateOnlyCatalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblNewDbName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNewDbName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblTarif As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblInformation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblURL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNoTarif As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpTarif As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpMateriel As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpInformation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpNoTarifSufix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CkSufix As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Ds_Catalogue As TelreNex.DsCatalogue
    Friend WithEvents DaArticleTarifs As TelreNex.DsCatalogueTableAdapters.Article_TarifsTableAdapter
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents CkCreateOnlyCatalogue As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
