<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFDlgInsert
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

        Me.components = New System.ComponentModel.Container
        Dim InfAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Converti le texte en MAJUSCULE", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim InfAppearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFDlgInsert))
        Dim InfAppearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim InfAppearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Recherche un sous-dossier à partir de la bibliothèque", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Accepter les valeurs et fermer", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Spécifiez le Nom", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Spécifiez ou sélectionnez un sous dossier...", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Spécifiez le Lien Internet du Matériel", Infragistics.Win.ToolTipImage.Default, "Matériel :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim InfAppearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnUpCase = New Infragistics.Win.Misc.UltraButton
        Me.BtnFolder = New Infragistics.Win.Misc.UltraButton
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.ChpDialogue = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChpDialogue1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraValidator1 = New Infragistics.Win.Misc.UltraValidator(Me.components)
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.ChpURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblDialogue = New Infragistics.Win.Misc.UltraLabel
        Me.LblDialogue1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblURL = New Infragistics.Win.Misc.UltraLabel
        CType(Me.ChpDialogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDialogue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraValidator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpURL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnUpCase
        '
        Me.BtnUpCase.AcceptsFocus = False
        Me.BtnUpCase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUpCase.BackColorInternal = System.Drawing.Color.Gainsboro
        Me.BtnUpCase.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnUpCase.Cursor = System.Windows.Forms.Cursors.Hand
        InfAppearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnUpCase.HotTrackAppearance = InfAppearance1
        Me.BtnUpCase.Location = New System.Drawing.Point(435, 9)
        Me.BtnUpCase.Name = "BtnUpCase"
        Me.BtnUpCase.ShowFocusRect = False
        Me.BtnUpCase.ShowOutline = False
        Me.BtnUpCase.Size = New System.Drawing.Size(43, 20)
        Me.BtnUpCase.TabIndex = 4
        Me.BtnUpCase.Tag = ""
        Me.BtnUpCase.Text = "c > C"
        UltraToolTipInfo1.ToolTipText = "Converti le texte en MAJUSCULE"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnUpCase, UltraToolTipInfo1)
        Me.BtnUpCase.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BtnUpCase.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnFolder
        '
        Me.BtnFolder.AcceptsFocus = False
        Me.BtnFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        InfAppearance2.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        InfAppearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        InfAppearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnFolder.Appearance = InfAppearance2
        Me.BtnFolder.BackColorInternal = System.Drawing.Color.Gainsboro
        Me.BtnFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnFolder.Cursor = System.Windows.Forms.Cursors.Hand
        InfAppearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        InfAppearance3.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        InfAppearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        InfAppearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnFolder.HotTrackAppearance = InfAppearance3
        Me.BtnFolder.Location = New System.Drawing.Point(454, 34)
        Me.BtnFolder.Name = "BtnFolder"
        InfAppearance4.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Me.BtnFolder.PressedAppearance = InfAppearance4
        Me.BtnFolder.ShowFocusRect = False
        Me.BtnFolder.ShowOutline = False
        Me.BtnFolder.Size = New System.Drawing.Size(24, 20)
        Me.BtnFolder.TabIndex = 7
        Me.BtnFolder.Tag = ""
        UltraToolTipInfo6.ToolTipText = "Recherche un sous-dossier à partir de la bibliothèque"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnFolder, UltraToolTipInfo6)
        Me.BtnFolder.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.BtnFolder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.CausesValidation = False
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(8, 95)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(88, 28)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        UltraToolTipInfo7.ToolTipText = "Annuler"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo7)
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(390, 95)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(88, 28)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "&Ok"
        UltraToolTipInfo2.ToolTipText = "Accepter les valeurs et fermer"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo2)
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpDialogue
        '
        Me.ChpDialogue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDialogue.Location = New System.Drawing.Point(102, 9)
        Me.ChpDialogue.Name = "ChpDialogue"
        Me.ChpDialogue.Size = New System.Drawing.Size(327, 21)
        Me.ChpDialogue.TabIndex = 3
        UltraToolTipInfo3.ToolTipText = "Spécifiez le Nom"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDialogue, UltraToolTipInfo3)
        '
        'ChpDialogue1
        '
        Me.ChpDialogue1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDialogue1.Location = New System.Drawing.Point(102, 34)
        Me.ChpDialogue1.Name = "ChpDialogue1"
        Me.ChpDialogue1.Size = New System.Drawing.Size(327, 21)
        Me.ChpDialogue1.TabIndex = 6
        UltraToolTipInfo4.ToolTipText = "Spécifiez ou sélectionnez un sous dossier..."
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpDialogue1, UltraToolTipInfo4)
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'ChpURL
        '
        Me.ChpURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpURL.Location = New System.Drawing.Point(102, 61)
        Me.ChpURL.Name = "ChpURL"
        Me.ChpURL.Size = New System.Drawing.Size(376, 21)
        Me.ChpURL.TabIndex = 9
        UltraToolTipInfo5.ToolTipText = "Spécifiez le Lien Internet du Matériel"
        UltraToolTipInfo5.ToolTipTitle = "Matériel :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpURL, UltraToolTipInfo5)
        '
        'LblDialogue
        '
        Me.LblDialogue.Location = New System.Drawing.Point(8, 8)
        Me.LblDialogue.Name = "LblDialogue"
        Me.LblDialogue.Size = New System.Drawing.Size(88, 21)
        Me.LblDialogue.TabIndex = 2
        Me.LblDialogue.Text = "Nom"
        '
        'LblDialogue1
        '
        Me.LblDialogue1.Location = New System.Drawing.Point(8, 35)
        Me.LblDialogue1.Name = "LblDialogue1"
        Me.LblDialogue1.Size = New System.Drawing.Size(88, 21)
        Me.LblDialogue1.TabIndex = 5
        Me.LblDialogue1.Text = "Sous-dossier"
        '
        'LblURL
        '
        InfAppearance5.TextVAlignAsString = "Middle"
        Me.LblURL.Appearance = InfAppearance5
        Me.LblURL.Location = New System.Drawing.Point(8, 62)
        Me.LblURL.Name = "LblURL"
        Me.LblURL.Size = New System.Drawing.Size(88, 18)
        Me.LblURL.TabIndex = 8
        Me.LblURL.Text = "Lien Internet"
        '
        'CFDlgInsert
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(484, 131)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChpURL)
        Me.Controls.Add(Me.LblURL)
        Me.Controls.Add(Me.LblDialogue1)
        Me.Controls.Add(Me.LblDialogue)
        Me.Controls.Add(Me.BtnUpCase)
        Me.Controls.Add(Me.BtnFolder)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.ChpDialogue1)
        Me.Controls.Add(Me.ChpDialogue)
        Me.MaximumSize = New System.Drawing.Size(1000, 170)
        Me.MinimumSize = New System.Drawing.Size(500, 170)
        Me.Name = "CFDlgInsert"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dialogue"
        CType(Me.ChpDialogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDialogue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraValidator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpURL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnUpCase As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDialogue As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDialogue1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents UltraValidator1 As Infragistics.Win.Misc.UltraValidator
    Friend WithEvents LblDialogue1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDialogue As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblURL As Infragistics.Win.Misc.UltraLabel
End Class
