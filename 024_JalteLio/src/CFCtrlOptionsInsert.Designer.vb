<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFCtrlOptionsInsert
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFCtrlOptionsInsert))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStart = New Infragistics.Win.Misc.UltraButton()
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptDirBiblio = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnDirCatalogue = New Infragistics.Win.Misc.UltraButton()
        Me.LblDirRecherche = New System.Windows.Forms.Label()
        Me.LblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.ProgressBar = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.BtnRecFiles = New Infragistics.Win.Misc.UltraButton()
        Me.ChpDirRecherche = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptions.SuspendLayout()
        CType(Me.OptDirBiblio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDirRecherche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 170)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 5
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(506, 170)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "O&k"
        '
        'BtnStart
        '
        Me.BtnStart.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnStart.Location = New System.Drawing.Point(229, 170)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.Size = New System.Drawing.Size(271, 32)
        Me.BtnStart.TabIndex = 6
        Me.BtnStart.Text = "&Start contrôle"
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.ContentAreaAppearance = Appearance2
        Me.GrpOptions.Controls.Add(Me.ChpDirRecherche)
        Me.GrpOptions.Controls.Add(Me.OptDirBiblio)
        Me.GrpOptions.Controls.Add(Me.BtnDirCatalogue)
        Me.GrpOptions.Controls.Add(Me.LblDirRecherche)
        Me.GrpOptions.Location = New System.Drawing.Point(12, 12)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(590, 90)
        Me.GrpOptions.TabIndex = 7
        Me.GrpOptions.Text = "Options Dossier"
        Me.GrpOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptDirBiblio
        '
        Me.OptDirBiblio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptDirBiblio.BackColor = System.Drawing.Color.Transparent
        Me.OptDirBiblio.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptDirBiblio.Checked = True
        Me.OptDirBiblio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptDirBiblio.Location = New System.Drawing.Point(9, 30)
        Me.OptDirBiblio.Name = "OptDirBiblio"
        Me.OptDirBiblio.Size = New System.Drawing.Size(573, 19)
        Me.OptDirBiblio.TabIndex = 43
        Me.OptDirBiblio.Text = "Dossier Bibliothèque"
        '
        'BtnDirCatalogue
        '
        Me.BtnDirCatalogue.AcceptsFocus = False
        Me.BtnDirCatalogue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnDirCatalogue.Appearance = Appearance3
        Me.BtnDirCatalogue.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnDirCatalogue.Location = New System.Drawing.Point(555, 55)
        Me.BtnDirCatalogue.Name = "BtnDirCatalogue"
        Me.BtnDirCatalogue.ShowFocusRect = False
        Me.BtnDirCatalogue.ShowOutline = False
        Me.BtnDirCatalogue.Size = New System.Drawing.Size(27, 21)
        Me.BtnDirCatalogue.TabIndex = 42
        Me.BtnDirCatalogue.TabStop = False
        '
        'LblDirRecherche
        '
        Me.LblDirRecherche.BackColor = System.Drawing.Color.Transparent
        Me.LblDirRecherche.Location = New System.Drawing.Point(6, 55)
        Me.LblDirRecherche.Name = "LblDirRecherche"
        Me.LblDirRecherche.Size = New System.Drawing.Size(142, 18)
        Me.LblDirRecherche.TabIndex = 40
        Me.LblDirRecherche.Text = "Dossier de Recherche"
        Me.LblDirRecherche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStatus
        '
        Me.LblStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblStatus.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.LblStatus.Location = New System.Drawing.Point(12, 108)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(590, 20)
        Me.LblStatus.TabIndex = 47
        '
        'ProgressBar
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBar.Appearance = Appearance4
        Me.ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance5.BackColor = System.Drawing.Color.Gray
        Me.ProgressBar.FillAppearance = Appearance5
        Me.ProgressBar.Location = New System.Drawing.Point(12, 136)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(590, 18)
        Me.ProgressBar.TabIndex = 48
        Me.ProgressBar.Text = "[Formatted]"
        Me.ProgressBar.Value = 50
        '
        'BtnRecFiles
        '
        Me.BtnRecFiles.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnRecFiles.Location = New System.Drawing.Point(114, 170)
        Me.BtnRecFiles.Name = "BtnRecFiles"
        Me.BtnRecFiles.Size = New System.Drawing.Size(109, 32)
        Me.BtnRecFiles.TabIndex = 49
        Me.BtnRecFiles.Text = "&Recherche Fichiers"
        '
        'ChpDirRecherche
        '
        Me.ChpDirRecherche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDirRecherche.Location = New System.Drawing.Point(154, 55)
        Me.ChpDirRecherche.Name = "ChpDirRecherche"
        Me.ChpDirRecherche.Nullable = False
        Me.ChpDirRecherche.NullText = "C:\"
        Me.ChpDirRecherche.Size = New System.Drawing.Size(395, 21)
        Me.ChpDirRecherche.TabIndex = 44
        Me.ChpDirRecherche.Text = "C:\"
        '
        'CFCtrlOptionsInsert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(614, 212)
        Me.Controls.Add(Me.BtnRecFiles)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.GrpOptions)
        Me.Controls.Add(Me.BtnStart)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 200)
        Me.Name = "CFCtrlOptionsInsert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contrôle les Références et les Options d'insertion"
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptions.ResumeLayout(False)
        Me.GrpOptions.PerformLayout()
        CType(Me.OptDirBiblio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDirRecherche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnDirCatalogue As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblDirRecherche As System.Windows.Forms.Label
    Friend WithEvents LblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ProgressBar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents OptDirBiblio As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnRecFiles As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDirRecherche As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
