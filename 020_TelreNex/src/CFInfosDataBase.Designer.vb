<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFInfosDataBase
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFInfosDataBase))
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.ChpFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblFileName = New Infragistics.Win.Misc.UltraLabel
        Me.LblVersion = New Infragistics.Win.Misc.UltraLabel
        Me.ChpVersionDataBase = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.GrpInfos = New Infragistics.Win.Misc.UltraGroupBox
        CType(Me.ChpFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpVersionDataBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpInfos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpInfos.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010BackstageNavigationPane
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(339, 100)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 30)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "Ok"
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpFileName
        '
        Me.ChpFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpFileName.Location = New System.Drawing.Point(141, 30)
        Me.ChpFileName.Name = "ChpFileName"
        Me.ChpFileName.ReadOnly = True
        Me.ChpFileName.Size = New System.Drawing.Size(286, 21)
        Me.ChpFileName.TabIndex = 2
        '
        'LblFileName
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblFileName.Appearance = Appearance1
        Me.LblFileName.Location = New System.Drawing.Point(9, 30)
        Me.LblFileName.Name = "LblFileName"
        Me.LblFileName.Size = New System.Drawing.Size(126, 21)
        Me.LblFileName.TabIndex = 1
        Me.LblFileName.Text = "Fichier Datas"
        '
        'LblVersion
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblVersion.Appearance = Appearance2
        Me.LblVersion.Location = New System.Drawing.Point(9, 57)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(126, 21)
        Me.LblVersion.TabIndex = 3
        Me.LblVersion.Text = "Version DataBase"
        '
        'ChpVersionDataBase
        '
        Me.ChpVersionDataBase.Location = New System.Drawing.Point(141, 57)
        Me.ChpVersionDataBase.Name = "ChpVersionDataBase"
        Me.ChpVersionDataBase.ReadOnly = True
        Me.ChpVersionDataBase.Size = New System.Drawing.Size(120, 21)
        Me.ChpVersionDataBase.TabIndex = 4
        '
        'GrpInfos
        '
        Appearance3.BackColor = System.Drawing.Color.Silver
        Me.GrpInfos.ContentAreaAppearance = Appearance3
        Me.GrpInfos.Controls.Add(Me.ChpFileName)
        Me.GrpInfos.Controls.Add(Me.LblVersion)
        Me.GrpInfos.Controls.Add(Me.LblFileName)
        Me.GrpInfos.Controls.Add(Me.ChpVersionDataBase)
        Me.GrpInfos.Location = New System.Drawing.Point(5, 5)
        Me.GrpInfos.Name = "GrpInfos"
        Me.GrpInfos.Size = New System.Drawing.Size(434, 89)
        Me.GrpInfos.TabIndex = 5
        Me.GrpInfos.Text = "Infos..."
        Me.GrpInfos.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        '
        'CFInfosDataBase
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(444, 135)
        Me.Controls.Add(Me.GrpInfos)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(550, 500)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(450, 125)
        Me.Name = "CFInfosDataBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Information Database"
        CType(Me.ChpFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpVersionDataBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpInfos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpInfos.ResumeLayout(False)
        Me.GrpInfos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpFileName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblFileName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblVersion As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpVersionDataBase As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GrpInfos As Infragistics.Win.Misc.UltraGroupBox
End Class
