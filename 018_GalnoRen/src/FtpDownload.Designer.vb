<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FtpDownload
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
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Rechercher une mise à jour de SELREVEL", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("&Fermer", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Télécharger la version complète de SELREVEL NET 2025 et installer", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Me.BtnDownload = New Infragistics.Win.Misc.UltraButton()
        Me.GrpDownload = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.ProgressBar = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.BtnStop = New Infragistics.Win.Misc.UltraButton()
        Me.LblIdent = New System.Windows.Forms.Label()
        Me.ChpIdent = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.BtnFermer = New Infragistics.Win.Misc.UltraButton()
        Me.Btn2025 = New Infragistics.Win.Misc.UltraButton()
        Me.ToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.GrpDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDownload.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnDownload
        '
        Me.BtnDownload.AcceptsFocus = False
        Me.BtnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDownload.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnDownload.Location = New System.Drawing.Point(5, 132)
        Me.BtnDownload.Name = "BtnDownload"
        Me.BtnDownload.Size = New System.Drawing.Size(100, 27)
        Me.BtnDownload.TabIndex = 0
        Me.BtnDownload.Text = "&Rechercher"
        UltraToolTipInfo2.ToolTipText = "Rechercher une mise à jour de SELREVEL"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnDownload, UltraToolTipInfo2)
        '
        'GrpDownload
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.GrpDownload.ContentAreaAppearance = Appearance8
        Me.GrpDownload.Controls.Add(Me.ChpStatus)
        Me.GrpDownload.Controls.Add(Me.ProgressBar)
        Me.GrpDownload.Location = New System.Drawing.Point(5, 33)
        Me.GrpDownload.Name = "GrpDownload"
        Me.GrpDownload.Size = New System.Drawing.Size(396, 93)
        Me.GrpDownload.TabIndex = 4
        Me.GrpDownload.Text = "Etat de la mise à jour"
        Me.GrpDownload.UseAppStyling = False
        Me.GrpDownload.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.WindowsVista
        '
        'ChpStatus
        '
        Appearance9.ForeColor = System.Drawing.Color.Lime
        Me.ChpStatus.Appearance = Appearance9
        Me.ChpStatus.BackColorInternal = System.Drawing.Color.Black
        Me.ChpStatus.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ChpStatus.Location = New System.Drawing.Point(5, 21)
        Me.ChpStatus.Name = "ChpStatus"
        Me.ChpStatus.Size = New System.Drawing.Size(386, 41)
        Me.ChpStatus.TabIndex = 0
        '
        'ProgressBar
        '
        Me.ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.ProgressBar.FillAppearance = Appearance3
        Me.ProgressBar.Location = New System.Drawing.Point(5, 68)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(386, 19)
        Me.ProgressBar.TabIndex = 1
        Me.ProgressBar.Text = "[Formatted]"
        Me.ProgressBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ProgressBar.Value = 50
        '
        'BtnStop
        '
        Me.BtnStop.AcceptsFocus = False
        Me.BtnStop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStop.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnStop.Location = New System.Drawing.Point(5, 132)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.Size = New System.Drawing.Size(396, 27)
        Me.BtnStop.TabIndex = 1
        Me.BtnStop.Text = "&Stop"
        Me.BtnStop.Visible = False
        '
        'LblIdent
        '
        Me.LblIdent.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblIdent.Location = New System.Drawing.Point(7, 9)
        Me.LblIdent.Name = "LblIdent"
        Me.LblIdent.Size = New System.Drawing.Size(224, 16)
        Me.LblIdent.TabIndex = 2
        Me.LblIdent.Text = "Code d'identification du poste"
        '
        'ChpIdent
        '
        Me.ChpIdent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ForeColor = System.Drawing.Color.Red
        Appearance5.TextHAlignAsString = "Center"
        Appearance5.TextVAlignAsString = "Middle"
        Me.ChpIdent.Appearance = Appearance5
        Me.ChpIdent.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.AlphaNumeric
        Me.ChpIdent.InputMask = ">AAAA AAAA AAAA"
        Me.ChpIdent.Location = New System.Drawing.Point(237, 6)
        Me.ChpIdent.Name = "ChpIdent"
        Me.ChpIdent.NonAutoSizeHeight = 20
        Me.ChpIdent.ReadOnly = True
        Me.ChpIdent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChpIdent.Size = New System.Drawing.Size(164, 20)
        Me.ChpIdent.TabIndex = 3
        Me.ChpIdent.TabStop = False
        Me.ChpIdent.Text = "  "
        Me.ChpIdent.UseAppStyling = False
        '
        'BtnFermer
        '
        Me.BtnFermer.AcceptsFocus = False
        Me.BtnFermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFermer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnFermer.Location = New System.Drawing.Point(301, 132)
        Me.BtnFermer.Name = "BtnFermer"
        Me.BtnFermer.Size = New System.Drawing.Size(100, 27)
        Me.BtnFermer.TabIndex = 5
        Me.BtnFermer.Text = "&Fermer"
        UltraToolTipInfo1.ToolTipText = "&Fermer"
        Me.ToolTipManager.SetUltraToolTip(Me.BtnFermer, UltraToolTipInfo1)
        '
        'Btn2025
        '
        Me.Btn2025.AcceptsFocus = False
        Me.Btn2025.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn2025.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.Btn2025.Location = New System.Drawing.Point(111, 132)
        Me.Btn2025.Name = "Btn2025"
        Me.Btn2025.Size = New System.Drawing.Size(184, 27)
        Me.Btn2025.TabIndex = 6
        Me.Btn2025.Text = "&Tétécharger la version 2025"
        UltraToolTipInfo3.ToolTipText = "Télécharger la version complète de SELREVEL NET 2025 et installer"
        Me.ToolTipManager.SetUltraToolTip(Me.Btn2025, UltraToolTipInfo3)
        Me.Btn2025.Visible = False
        '
        'ToolTipManager
        '
        Me.ToolTipManager.ContainingControl = Me
        '
        'FtpDownload
        '
        Me.AcceptButton = Me.BtnFermer
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(404, 171)
        Me.Controls.Add(Me.Btn2025)
        Me.Controls.Add(Me.BtnFermer)
        Me.Controls.Add(Me.ChpIdent)
        Me.Controls.Add(Me.LblIdent)
        Me.Controls.Add(Me.GrpDownload)
        Me.Controls.Add(Me.BtnDownload)
        Me.Controls.Add(Me.BtnStop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FtpDownload"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mise à jour SELREVEL"
        CType(Me.GrpDownload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDownload.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnDownload As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpDownload As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ProgressBar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents BtnStop As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblIdent As System.Windows.Forms.Label
    Friend WithEvents ChpIdent As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents BtnFermer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Btn2025 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
End Class
