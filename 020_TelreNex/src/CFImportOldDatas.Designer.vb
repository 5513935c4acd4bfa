<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFImportOldDatas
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFImportOldDatas))
        Me.ProgressBar = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Status = New Infragistics.Win.Misc.UltraLabel()
        Me.SuspendLayout()
        '
        'ProgressBar
        '
        Me.ProgressBar.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ProgressBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.ProgressBar.FillAppearance = Appearance1
        Me.ProgressBar.Location = New System.Drawing.Point(10, 46)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(484, 25)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        Me.ProgressBar.TabIndex = 46
        Me.ProgressBar.Text = "[Formatted]"
        Me.ProgressBar.Value = 50
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'Status
        '
        Appearance2.TextVAlignAsString = "Middle"
        Me.Status.Appearance = Appearance2
        Me.Status.Dock = System.Windows.Forms.DockStyle.Top
        Me.Status.Location = New System.Drawing.Point(10, 10)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(484, 23)
        Me.Status.TabIndex = 47
        Me.Status.Text = "Status..."
        '
        'CFImportOldDatas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(504, 81)
        Me.ControlBox = False
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.ProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(520, 120)
        Me.MinimumSize = New System.Drawing.Size(520, 120)
        Me.Name = "CFImportOldDatas"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents Status As Infragistics.Win.Misc.UltraLabel

End Class
