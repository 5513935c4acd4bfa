<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcCtrlLayers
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcCtrlLayers))
        Me.LblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.ProgressBar = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.ProgressBarStatus = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.SuspendLayout()
        '
        'LblStatus
        '
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblStatus.Appearance = Appearance1
        Me.LblStatus.Location = New System.Drawing.Point(12, 12)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(433, 23)
        Me.LblStatus.TabIndex = 0
        Me.LblStatus.Text = "..."
        '
        'ProgressBar
        '
        Me.ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.ProgressBar.Location = New System.Drawing.Point(12, 41)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(433, 25)
        Me.ProgressBar.TabIndex = 1
        Me.ProgressBar.Text = "[Formatted]"
        Me.ProgressBar.Value = 50
        '
        'ProgressBarStatus
        '
        Me.ProgressBarStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarStatus.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ProgressBarStatus.FillAppearance = Appearance2
        Me.ProgressBarStatus.Location = New System.Drawing.Point(12, 72)
        Me.ProgressBarStatus.Name = "ProgressBarStatus"
        Me.ProgressBarStatus.Size = New System.Drawing.Size(433, 20)
        Me.ProgressBarStatus.Step = 1
        Me.ProgressBarStatus.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.SegmentedPartial
        Me.ProgressBarStatus.TabIndex = 47
        Me.ProgressBarStatus.Text = "[Formatted]"
        Me.ProgressBarStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ProgressBarStatus.Value = 50
        '
        'CFAcCtrlLayers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 104)
        Me.ControlBox = False
        Me.Controls.Add(Me.ProgressBarStatus)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.LblStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CFAcCtrlLayers"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Traitement des calques"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ProgressBar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents ProgressBarStatus As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
End Class
