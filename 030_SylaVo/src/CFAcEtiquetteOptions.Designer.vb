<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcEtiquetteOptions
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcEtiquetteOptions))
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.LTypePline = New System.Windows.Forms.RadioButton
        Me.LTypeLine = New System.Windows.Forms.RadioButton
        Me.Ds_Calibrage = New TelreNex.DsAcDatas
        Me.GrpTexte = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpTextHeight = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.OptFrame = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.OptCache = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.LblHauteur = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpArrowSize = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblArrowSize = New Infragistics.Win.Misc.UltraLabel
        Me.GrpGuidage = New Infragistics.Win.Misc.UltraGroupBox
        Me.ChpLandingGap = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ChpDoglegLength = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.LblLandingGap = New Infragistics.Win.Misc.UltraLabel
        Me.LblDoglegLength = New Infragistics.Win.Misc.UltraLabel
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.Ds_Calibrage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpTexte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTexte.SuspendLayout()
        CType(Me.ChpTextHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptCache, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.ChpArrowSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpGuidage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpGuidage.SuspendLayout()
        CType(Me.ChpLandingGap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDoglegLength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.LTypePline)
        Me.UltraGroupBox2.Controls.Add(Me.LTypeLine)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(7, 106)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(375, 76)
        Me.UltraGroupBox2.TabIndex = 4
        Me.UltraGroupBox2.Text = "Ligne de repère"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LTypePline
        '
        Me.LTypePline.AutoSize = True
        Me.LTypePline.BackColor = System.Drawing.Color.Transparent
        Me.LTypePline.Location = New System.Drawing.Point(10, 48)
        Me.LTypePline.Name = "LTypePline"
        Me.LTypePline.Size = New System.Drawing.Size(54, 17)
        Me.LTypePline.TabIndex = 1
        Me.LTypePline.Text = "Spline"
        Me.LTypePline.UseVisualStyleBackColor = False
        '
        'LTypeLine
        '
        Me.LTypeLine.AutoSize = True
        Me.LTypeLine.BackColor = System.Drawing.Color.Transparent
        Me.LTypeLine.Checked = True
        Me.LTypeLine.Location = New System.Drawing.Point(10, 26)
        Me.LTypeLine.Name = "LTypeLine"
        Me.LTypeLine.Size = New System.Drawing.Size(51, 17)
        Me.LTypeLine.TabIndex = 0
        Me.LTypeLine.TabStop = True
        Me.LTypeLine.Text = "Ligne"
        Me.LTypeLine.UseVisualStyleBackColor = False
        '
        'Ds_Calibrage
        '
        Me.Ds_Calibrage.DataSetName = "DsAcDatas"
        Me.Ds_Calibrage.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GrpTexte
        '
        Me.GrpTexte.Controls.Add(Me.ChpTextHeight)
        Me.GrpTexte.Controls.Add(Me.OptFrame)
        Me.GrpTexte.Controls.Add(Me.OptCache)
        Me.GrpTexte.Controls.Add(Me.LblHauteur)
        Me.GrpTexte.Location = New System.Drawing.Point(5, 5)
        Me.GrpTexte.Name = "GrpTexte"
        Me.GrpTexte.Size = New System.Drawing.Size(377, 95)
        Me.GrpTexte.TabIndex = 3
        Me.GrpTexte.Text = "Texte"
        Me.GrpTexte.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpTextHeight
        '
        Me.ChpTextHeight.Location = New System.Drawing.Point(108, 23)
        Me.ChpTextHeight.MaskInput = "nnnn"
        Me.ChpTextHeight.Name = "ChpTextHeight"
        Me.ChpTextHeight.NullText = "75"
        Me.ChpTextHeight.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpTextHeight.Size = New System.Drawing.Size(108, 21)
        Me.ChpTextHeight.TabIndex = 1
        Me.ChpTextHeight.Value = 75
        '
        'OptFrame
        '
        Me.OptFrame.BackColor = System.Drawing.Color.Transparent
        Me.OptFrame.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptFrame.Location = New System.Drawing.Point(108, 70)
        Me.OptFrame.Name = "OptFrame"
        Me.OptFrame.Size = New System.Drawing.Size(108, 20)
        Me.OptFrame.TabIndex = 3
        Me.OptFrame.Text = "Texte Encadré"
        '
        'OptCache
        '
        Me.OptCache.BackColor = System.Drawing.Color.Transparent
        Me.OptCache.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptCache.Location = New System.Drawing.Point(108, 48)
        Me.OptCache.Name = "OptCache"
        Me.OptCache.Size = New System.Drawing.Size(108, 20)
        Me.OptCache.TabIndex = 2
        Me.OptCache.Text = "Texte Caché"
        '
        'LblHauteur
        '
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblHauteur.Appearance = Appearance1
        Me.LblHauteur.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblHauteur.Location = New System.Drawing.Point(5, 25)
        Me.LblHauteur.Name = "LblHauteur"
        Me.LblHauteur.Size = New System.Drawing.Size(97, 18)
        Me.LblHauteur.TabIndex = 0
        Me.LblHauteur.Text = "Hauteur"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.ChpArrowSize)
        Me.UltraGroupBox1.Controls.Add(Me.LblArrowSize)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(7, 271)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(375, 53)
        Me.UltraGroupBox1.TabIndex = 6
        Me.UltraGroupBox1.Text = "Pointe de la flèche"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpArrowSize
        '
        Me.ChpArrowSize.Location = New System.Drawing.Point(262, 23)
        Me.ChpArrowSize.MaskInput = "nnnn"
        Me.ChpArrowSize.Name = "ChpArrowSize"
        Me.ChpArrowSize.NullText = "75"
        Me.ChpArrowSize.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpArrowSize.Size = New System.Drawing.Size(107, 21)
        Me.ChpArrowSize.TabIndex = 1
        Me.ChpArrowSize.Value = 25
        '
        'LblArrowSize
        '
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblArrowSize.Appearance = Appearance2
        Me.LblArrowSize.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblArrowSize.Location = New System.Drawing.Point(5, 25)
        Me.LblArrowSize.Name = "LblArrowSize"
        Me.LblArrowSize.Size = New System.Drawing.Size(251, 18)
        Me.LblArrowSize.TabIndex = 0
        Me.LblArrowSize.Text = "Taille"
        '
        'GrpGuidage
        '
        Me.GrpGuidage.Controls.Add(Me.ChpLandingGap)
        Me.GrpGuidage.Controls.Add(Me.ChpDoglegLength)
        Me.GrpGuidage.Controls.Add(Me.LblLandingGap)
        Me.GrpGuidage.Controls.Add(Me.LblDoglegLength)
        Me.GrpGuidage.Location = New System.Drawing.Point(7, 188)
        Me.GrpGuidage.Name = "GrpGuidage"
        Me.GrpGuidage.Size = New System.Drawing.Size(375, 77)
        Me.GrpGuidage.TabIndex = 5
        Me.GrpGuidage.Text = "Paramètres de la ligne de guidage"
        Me.GrpGuidage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpLandingGap
        '
        Me.ChpLandingGap.Location = New System.Drawing.Point(262, 48)
        Me.ChpLandingGap.MaskInput = "nnnn"
        Me.ChpLandingGap.Name = "ChpLandingGap"
        Me.ChpLandingGap.NullText = "75"
        Me.ChpLandingGap.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpLandingGap.Size = New System.Drawing.Size(107, 21)
        Me.ChpLandingGap.TabIndex = 3
        Me.ChpLandingGap.Value = 50
        '
        'ChpDoglegLength
        '
        Me.ChpDoglegLength.Location = New System.Drawing.Point(262, 25)
        Me.ChpDoglegLength.MaskInput = "nnnn"
        Me.ChpDoglegLength.Name = "ChpDoglegLength"
        Me.ChpDoglegLength.NullText = "75"
        Me.ChpDoglegLength.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpDoglegLength.Size = New System.Drawing.Size(107, 21)
        Me.ChpDoglegLength.TabIndex = 1
        Me.ChpDoglegLength.Value = 100
        '
        'LblLandingGap
        '
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblLandingGap.Appearance = Appearance3
        Me.LblLandingGap.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLandingGap.Location = New System.Drawing.Point(5, 51)
        Me.LblLandingGap.Name = "LblLandingGap"
        Me.LblLandingGap.Size = New System.Drawing.Size(251, 18)
        Me.LblLandingGap.TabIndex = 2
        Me.LblLandingGap.Text = "Espace entre la ligne de guidage et le texte"
        '
        'LblDoglegLength
        '
        Appearance4.TextVAlignAsString = "Middle"
        Me.LblDoglegLength.Appearance = Appearance4
        Me.LblDoglegLength.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDoglegLength.Location = New System.Drawing.Point(5, 25)
        Me.LblDoglegLength.Name = "LblDoglegLength"
        Me.LblDoglegLength.Size = New System.Drawing.Size(251, 18)
        Me.LblDoglegLength.TabIndex = 0
        Me.LblDoglegLength.Text = "Longueur de la ligne de guidage"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(7, 330)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(286, 330)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnAppliquer.Location = New System.Drawing.Point(184, 330)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "&Appliquer"
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'CFAcEtiquetteOptions
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(388, 369)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Controls.Add(Me.GrpGuidage)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.GrpTexte)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcEtiquetteOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options des étiquettes symbole"
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.Ds_Calibrage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpTexte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpTexte.ResumeLayout(False)
        Me.GrpTexte.PerformLayout()
        CType(Me.ChpTextHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptCache, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.ChpArrowSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpGuidage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpGuidage.ResumeLayout(False)
        Me.GrpGuidage.PerformLayout()
        CType(Me.ChpLandingGap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDoglegLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpTexte As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptFrame As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptCache As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LblHauteur As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Ds_Calibrage As TelreNex.DsAcDatas
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents GrpGuidage As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblDoglegLength As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblLandingGap As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblArrowSize As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LTypePline As System.Windows.Forms.RadioButton
    Friend WithEvents LTypeLine As System.Windows.Forms.RadioButton
    Friend WithEvents ChpTextHeight As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpArrowSize As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpLandingGap As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ChpDoglegLength As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
