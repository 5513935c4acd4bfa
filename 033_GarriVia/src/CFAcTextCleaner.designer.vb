Imports Infragistics.Win.Misc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcTextCleaner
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
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcTextCleaner))
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.GrpPolice = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpTextSize = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblHauteurTexte = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPoliceStyle = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPoliceName = New Infragistics.Win.Misc.UltraLabel()
        Me.LblStyleName = New Infragistics.Win.Misc.UltraLabel()
        Me.CbPoliceStyle = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbPoliceNames = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbTextStyles = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ImageList_Fonts = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CkChangeTextStyle = New System.Windows.Forms.CheckBox()
        CType(Me.GrpPolice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpPolice.SuspendLayout()
        CType(Me.ChpTextSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbPoliceStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbPoliceNames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbTextStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(364, 167)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(108, 32)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "O&k"
        Me.ToolTip1.SetToolTip(Me.BtnOk, "Exécute le nettoyage...")
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 167)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(108, 32)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.Text = "&Annuler"
        Me.ToolTip1.SetToolTip(Me.BtnAnnuler, "Annuler et fermer...")
        '
        'GrpPolice
        '
        Me.GrpPolice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpPolice.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpPolice.ContentAreaAppearance = Appearance1
        Me.GrpPolice.Controls.Add(Me.CkChangeTextStyle)
        Me.GrpPolice.Controls.Add(Me.ChpTextSize)
        Me.GrpPolice.Controls.Add(Me.LblHauteurTexte)
        Me.GrpPolice.Controls.Add(Me.LblPoliceStyle)
        Me.GrpPolice.Controls.Add(Me.LblPoliceName)
        Me.GrpPolice.Controls.Add(Me.LblStyleName)
        Me.GrpPolice.Controls.Add(Me.CbPoliceStyle)
        Me.GrpPolice.Controls.Add(Me.CbPoliceNames)
        Me.GrpPolice.Controls.Add(Me.CbTextStyles)
        Appearance4.BackColor = System.Drawing.Color.Silver
        Appearance4.BackColor2 = System.Drawing.Color.Gray
        Appearance4.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpPolice.HeaderAppearance = Appearance4
        Me.GrpPolice.Location = New System.Drawing.Point(12, 12)
        Me.GrpPolice.Name = "GrpPolice"
        Me.GrpPolice.Size = New System.Drawing.Size(460, 149)
        Me.GrpPolice.TabIndex = 2
        Me.GrpPolice.Text = "Style de Texte courant et Police"
        Me.GrpPolice.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ChpTextSize
        '
        Me.ChpTextSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.TextHAlignAsString = "Right"
        Me.ChpTextSize.Appearance = Appearance2
        Me.ChpTextSize.Location = New System.Drawing.Point(377, 84)
        Me.ChpTextSize.Name = "ChpTextSize"
        Me.ChpTextSize.Size = New System.Drawing.Size(57, 21)
        Me.ChpTextSize.TabIndex = 7
        Me.ChpTextSize.Text = "0.00"
        '
        'LblHauteurTexte
        '
        Me.LblHauteurTexte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblHauteurTexte.Appearance = Appearance3
        Me.LblHauteurTexte.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblHauteurTexte.Location = New System.Drawing.Point(317, 84)
        Me.LblHauteurTexte.Name = "LblHauteurTexte"
        Me.LblHauteurTexte.Size = New System.Drawing.Size(54, 21)
        Me.LblHauteurTexte.TabIndex = 6
        Me.LblHauteurTexte.Text = "Hauteur"
        '
        'LblPoliceStyle
        '
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblPoliceStyle.Appearance = Appearance5
        Me.LblPoliceStyle.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPoliceStyle.Location = New System.Drawing.Point(10, 84)
        Me.LblPoliceStyle.Name = "LblPoliceStyle"
        Me.LblPoliceStyle.Size = New System.Drawing.Size(120, 21)
        Me.LblPoliceStyle.TabIndex = 4
        Me.LblPoliceStyle.Text = "Style de Police"
        '
        'LblPoliceName
        '
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblPoliceName.Appearance = Appearance6
        Me.LblPoliceName.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPoliceName.Location = New System.Drawing.Point(10, 57)
        Me.LblPoliceName.Name = "LblPoliceName"
        Me.LblPoliceName.Size = New System.Drawing.Size(120, 21)
        Me.LblPoliceName.TabIndex = 2
        Me.LblPoliceName.Text = "Nom Police"
        '
        'LblStyleName
        '
        Appearance7.TextVAlignAsString = "Middle"
        Me.LblStyleName.Appearance = Appearance7
        Me.LblStyleName.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblStyleName.Location = New System.Drawing.Point(10, 30)
        Me.LblStyleName.Name = "LblStyleName"
        Me.LblStyleName.Size = New System.Drawing.Size(120, 21)
        Me.LblStyleName.TabIndex = 0
        Me.LblStyleName.Text = "Nom du Style"
        '
        'CbPoliceStyle
        '
        Me.CbPoliceStyle.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CbPoliceStyle.Location = New System.Drawing.Point(136, 84)
        Me.CbPoliceStyle.Name = "CbPoliceStyle"
        Me.CbPoliceStyle.Size = New System.Drawing.Size(160, 21)
        Me.CbPoliceStyle.TabIndex = 5
        '
        'CbPoliceNames
        '
        Me.CbPoliceNames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbPoliceNames.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.CbPoliceNames.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CbPoliceNames.LimitToList = True
        Me.CbPoliceNames.Location = New System.Drawing.Point(136, 57)
        Me.CbPoliceNames.MaxDropDownItems = 20
        Me.CbPoliceNames.Name = "CbPoliceNames"
        Me.CbPoliceNames.Size = New System.Drawing.Size(298, 21)
        Me.CbPoliceNames.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbPoliceNames.TabIndex = 3
        '
        'CbTextStyles
        '
        Me.CbTextStyles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbTextStyles.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.CbTextStyles.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CbTextStyles.LimitToList = True
        Me.CbTextStyles.Location = New System.Drawing.Point(136, 30)
        Me.CbTextStyles.Name = "CbTextStyles"
        Me.CbTextStyles.Size = New System.Drawing.Size(298, 21)
        Me.CbTextStyles.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbTextStyles.TabIndex = 1
        '
        'ImageList_Fonts
        '
        Me.ImageList_Fonts.ImageStream = CType(resources.GetObject("ImageList_Fonts.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Fonts.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Fonts.Images.SetKeyName(0, "truetype.ico")
        Me.ImageList_Fonts.Images.SetKeyName(1, "Shx.ico")
        '
        'CkChangeTextStyle
        '
        Me.CkChangeTextStyle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkChangeTextStyle.BackColor = System.Drawing.Color.Transparent
        Me.CkChangeTextStyle.Location = New System.Drawing.Point(10, 115)
        Me.CkChangeTextStyle.Name = "CkChangeTextStyle"
        Me.CkChangeTextStyle.Size = New System.Drawing.Size(424, 24)
        Me.CkChangeTextStyle.TabIndex = 8
        Me.CkChangeTextStyle.Text = "Change le style de texte avant le nettoyage"
        Me.ToolTip1.SetToolTip(Me.CkChangeTextStyle, "Change le style de texte avant le nettoyage...")
        Me.CkChangeTextStyle.UseVisualStyleBackColor = False
        '
        'CFAcTextCleaner
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(484, 211)
        Me.Controls.Add(Me.GrpPolice)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 250)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 250)
        Me.Name = "CFAcTextCleaner"
        Me.ShowIcon = False
        Me.Text = "Texte Cleaner"
        CType(Me.GrpPolice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpPolice.ResumeLayout(False)
        Me.GrpPolice.PerformLayout()
        CType(Me.ChpTextSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbPoliceStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbPoliceNames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbTextStyles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpPolice As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpTextSize As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblHauteurTexte As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPoliceStyle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPoliceName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblStyleName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CbPoliceStyle As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbPoliceNames As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CbTextStyles As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ImageList_Fonts As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CkChangeTextStyle As System.Windows.Forms.CheckBox
End Class
