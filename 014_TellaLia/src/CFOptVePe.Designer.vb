<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFOptVePe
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFOptVePe))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.BtnLyIsolDlg = New Infragistics.Win.Misc.UltraButton
        Me.LblGrpIsole = New System.Windows.Forms.Label
        Me.CbGrpIsol = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.GrpLayers = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptUseCadNorm = New System.Windows.Forms.CheckBox
        Me.OptSetColor = New System.Windows.Forms.CheckBox
        Me.LblColorCot = New System.Windows.Forms.Label
        Me.LblColorEti = New System.Windows.Forms.Label
        Me.LblColorTpe = New System.Windows.Forms.Label
        Me.LblCotes = New System.Windows.Forms.Label
        Me.LstLayerCot = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.LblEtiq = New System.Windows.Forms.Label
        Me.LstLayerEti = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.OptLayerEtiq = New System.Windows.Forms.CheckBox
        Me.LblTuyau = New System.Windows.Forms.Label
        Me.LstLayerTpe = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.OptLayerEu = New System.Windows.Forms.CheckBox
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.CbGrpIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLayers.SuspendLayout()
        CType(Me.LstLayerCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLayerEti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstLayerTpe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 227)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 5
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(421, 227)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "O&k"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAppliquer.Location = New System.Drawing.Point(319, 227)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 6
        Me.BtnAppliquer.Text = "&Appliquer"
        '
        'UltraGroupBox1
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance2
        Me.UltraGroupBox1.Controls.Add(Me.BtnLyIsolDlg)
        Me.UltraGroupBox1.Controls.Add(Me.LblGrpIsole)
        Me.UltraGroupBox1.Controls.Add(Me.CbGrpIsol)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(5, 161)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(512, 60)
        Me.UltraGroupBox1.TabIndex = 12
        Me.UltraGroupBox1.Text = "Isole les Calques  des Ventilations"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.OutlookGroupBox
        '
        'BtnLyIsolDlg
        '
        Me.BtnLyIsolDlg.AcceptsFocus = False
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnLyIsolDlg.Appearance = Appearance3
        Me.BtnLyIsolDlg.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnLyIsolDlg.Location = New System.Drawing.Point(482, 29)
        Me.BtnLyIsolDlg.Name = "BtnLyIsolDlg"
        Me.BtnLyIsolDlg.ShowFocusRect = False
        Me.BtnLyIsolDlg.Size = New System.Drawing.Size(24, 20)
        Me.BtnLyIsolDlg.TabIndex = 36
        '
        'LblGrpIsole
        '
        Me.LblGrpIsole.BackColor = System.Drawing.Color.Transparent
        Me.LblGrpIsole.Location = New System.Drawing.Point(8, 30)
        Me.LblGrpIsole.Name = "LblGrpIsole"
        Me.LblGrpIsole.Size = New System.Drawing.Size(84, 16)
        Me.LblGrpIsole.TabIndex = 16
        Me.LblGrpIsole.Text = "Nom du Groupe"
        Me.LblGrpIsole.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbGrpIsol
        '
        Me.CbGrpIsol.Location = New System.Drawing.Point(96, 29)
        Me.CbGrpIsol.MaxDropDownItems = 20
        Me.CbGrpIsol.Name = "CbGrpIsol"
        Me.CbGrpIsol.Size = New System.Drawing.Size(380, 21)
        Me.CbGrpIsol.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbGrpIsol.TabIndex = 17
        Me.CbGrpIsol.Text = "VEPEPRF"
        '
        'GrpLayers
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.GrpLayers.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.GrpLayers.ContentAreaAppearance = Appearance5
        Me.GrpLayers.Controls.Add(Me.OptUseCadNorm)
        Me.GrpLayers.Controls.Add(Me.OptSetColor)
        Me.GrpLayers.Controls.Add(Me.LblColorCot)
        Me.GrpLayers.Controls.Add(Me.LblColorEti)
        Me.GrpLayers.Controls.Add(Me.LblColorTpe)
        Me.GrpLayers.Controls.Add(Me.LblCotes)
        Me.GrpLayers.Controls.Add(Me.LstLayerCot)
        Me.GrpLayers.Controls.Add(Me.LblEtiq)
        Me.GrpLayers.Controls.Add(Me.LstLayerEti)
        Me.GrpLayers.Controls.Add(Me.OptLayerEtiq)
        Me.GrpLayers.Controls.Add(Me.LblTuyau)
        Me.GrpLayers.Controls.Add(Me.LstLayerTpe)
        Me.GrpLayers.Controls.Add(Me.OptLayerEu)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
        Me.GrpLayers.HeaderAppearance = Appearance6
        Me.GrpLayers.Location = New System.Drawing.Point(5, 5)
        Me.GrpLayers.Name = "GrpLayers"
        Me.GrpLayers.Size = New System.Drawing.Size(512, 150)
        Me.GrpLayers.TabIndex = 10
        Me.GrpLayers.Text = "Calques"
        Me.GrpLayers.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.OutlookGroupBox
        '
        'OptUseCadNorm
        '
        Me.OptUseCadNorm.Location = New System.Drawing.Point(8, 24)
        Me.OptUseCadNorm.Name = "OptUseCadNorm"
        Me.OptUseCadNorm.Size = New System.Drawing.Size(500, 20)
        Me.OptUseCadNorm.TabIndex = 26
        Me.OptUseCadNorm.Text = "Utiliser les Alias de CadNorm"
        '
        'OptSetColor
        '
        Me.OptSetColor.Location = New System.Drawing.Point(8, 125)
        Me.OptSetColor.Name = "OptSetColor"
        Me.OptSetColor.Size = New System.Drawing.Size(500, 20)
        Me.OptSetColor.TabIndex = 25
        Me.OptSetColor.Text = "Si le Calque existe -->  appliquer la Couleur"
        '
        'LblColorCot
        '
        Me.LblColorCot.BackColor = System.Drawing.Color.White
        Me.LblColorCot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblColorCot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorCot.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblColorCot.Location = New System.Drawing.Point(368, 98)
        Me.LblColorCot.Name = "LblColorCot"
        Me.LblColorCot.Size = New System.Drawing.Size(20, 20)
        Me.LblColorCot.TabIndex = 24
        '
        'LblColorEti
        '
        Me.LblColorEti.BackColor = System.Drawing.Color.White
        Me.LblColorEti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblColorEti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorEti.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblColorEti.Location = New System.Drawing.Point(368, 74)
        Me.LblColorEti.Name = "LblColorEti"
        Me.LblColorEti.Size = New System.Drawing.Size(20, 20)
        Me.LblColorEti.TabIndex = 23
        '
        'LblColorTpe
        '
        Me.LblColorTpe.BackColor = System.Drawing.Color.White
        Me.LblColorTpe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblColorTpe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorTpe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblColorTpe.Location = New System.Drawing.Point(368, 50)
        Me.LblColorTpe.Name = "LblColorTpe"
        Me.LblColorTpe.Size = New System.Drawing.Size(20, 20)
        Me.LblColorTpe.TabIndex = 22
        '
        'LblCotes
        '
        Me.LblCotes.BackColor = System.Drawing.Color.Transparent
        Me.LblCotes.Location = New System.Drawing.Point(8, 102)
        Me.LblCotes.Name = "LblCotes"
        Me.LblCotes.Size = New System.Drawing.Size(84, 16)
        Me.LblCotes.TabIndex = 20
        Me.LblCotes.Text = "Cotes"
        Me.LblCotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstLayerCot
        '
        Me.LstLayerCot.Location = New System.Drawing.Point(96, 98)
        Me.LstLayerCot.MaxDropDownItems = 20
        Me.LstLayerCot.Name = "LstLayerCot"
        Me.LstLayerCot.Size = New System.Drawing.Size(272, 21)
        Me.LstLayerCot.TabIndex = 21
        Me.LstLayerCot.Text = "SSPRF_PE_COTE"
        '
        'LblEtiq
        '
        Me.LblEtiq.BackColor = System.Drawing.Color.Transparent
        Me.LblEtiq.Location = New System.Drawing.Point(8, 78)
        Me.LblEtiq.Name = "LblEtiq"
        Me.LblEtiq.Size = New System.Drawing.Size(84, 16)
        Me.LblEtiq.TabIndex = 17
        Me.LblEtiq.Text = "Etiquette"
        Me.LblEtiq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstLayerEti
        '
        Me.LstLayerEti.Location = New System.Drawing.Point(96, 74)
        Me.LstLayerEti.MaxDropDownItems = 20
        Me.LstLayerEti.Name = "LstLayerEti"
        Me.LstLayerEti.Size = New System.Drawing.Size(272, 21)
        Me.LstLayerEti.TabIndex = 18
        Me.LstLayerEti.Text = "SSPRF_PE_ETIQUETTE"
        '
        'OptLayerEtiq
        '
        Me.OptLayerEtiq.Location = New System.Drawing.Point(392, 74)
        Me.OptLayerEtiq.Name = "OptLayerEtiq"
        Me.OptLayerEtiq.Size = New System.Drawing.Size(116, 20)
        Me.OptLayerEtiq.TabIndex = 19
        Me.OptLayerEtiq.Text = "Dans ce calque"
        '
        'LblTuyau
        '
        Me.LblTuyau.BackColor = System.Drawing.Color.Transparent
        Me.LblTuyau.Location = New System.Drawing.Point(8, 54)
        Me.LblTuyau.Name = "LblTuyau"
        Me.LblTuyau.Size = New System.Drawing.Size(84, 16)
        Me.LblTuyau.TabIndex = 14
        Me.LblTuyau.Text = "Tuyau"
        Me.LblTuyau.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LstLayerTpe
        '
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.LstLayerTpe.Appearance = Appearance7
        Me.LstLayerTpe.BackColor = System.Drawing.SystemColors.Window
        Me.LstLayerTpe.Location = New System.Drawing.Point(96, 50)
        Me.LstLayerTpe.MaxDropDownItems = 20
        Me.LstLayerTpe.Name = "LstLayerTpe"
        Me.LstLayerTpe.Size = New System.Drawing.Size(272, 21)
        Me.LstLayerTpe.TabIndex = 15
        Me.LstLayerTpe.Text = "SSPRF_PE"
        '
        'OptLayerEu
        '
        Me.OptLayerEu.Location = New System.Drawing.Point(392, 50)
        Me.OptLayerEu.Name = "OptLayerEu"
        Me.OptLayerEu.Size = New System.Drawing.Size(116, 20)
        Me.OptLayerEu.TabIndex = 16
        Me.OptLayerEu.Text = "Dans ce calque"
        '
        'CFOptVePe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(523, 265)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.GrpLayers)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFOptVePe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Options de préfabrication des Ventilations"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.CbGrpIsol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLayers.ResumeLayout(False)
        Me.GrpLayers.PerformLayout()
        CType(Me.LstLayerCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLayerEti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstLayerTpe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnLyIsolDlg As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblGrpIsole As System.Windows.Forms.Label
    Friend WithEvents CbGrpIsol As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents GrpLayers As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptSetColor As System.Windows.Forms.CheckBox
    Friend WithEvents LblColorCot As System.Windows.Forms.Label
    Friend WithEvents LblColorEti As System.Windows.Forms.Label
    Friend WithEvents LblColorTpe As System.Windows.Forms.Label
    Friend WithEvents LblCotes As System.Windows.Forms.Label
    Friend WithEvents LstLayerCot As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblEtiq As System.Windows.Forms.Label
    Friend WithEvents LstLayerEti As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptLayerEtiq As System.Windows.Forms.CheckBox
    Friend WithEvents LblTuyau As System.Windows.Forms.Label
    Friend WithEvents LstLayerTpe As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptLayerEu As System.Windows.Forms.CheckBox
    Friend WithEvents OptUseCadNorm As System.Windows.Forms.CheckBox
End Class
