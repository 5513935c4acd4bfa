Namespace BrateVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFXrecord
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFXrecord))
        Me.LstDic = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnSelEntity = New Infragistics.Win.Misc.UltraButton()
        Me.LstXrecord = New System.Windows.Forms.ListBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        CType(Me.LstDic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LstDic
        '
        Me.LstDic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstDic.AutoSize = True
        Me.LstDic.Location = New System.Drawing.Point(8, 8)
        Me.LstDic.Name = "LstDic"
        Me.LstDic.Size = New System.Drawing.Size(242, 21)
        Me.LstDic.TabIndex = 1
        '
        'BtnSelEntity
        '
        Me.BtnSelEntity.AcceptsFocus = False
        Me.BtnSelEntity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.BtnSelEntity.Appearance = Appearance1
        Me.BtnSelEntity.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnSelEntity.Location = New System.Drawing.Point(254, 8)
        Me.BtnSelEntity.Name = "BtnSelEntity"
        Me.BtnSelEntity.ShowFocusRect = False
        Me.BtnSelEntity.Size = New System.Drawing.Size(20, 20)
        Me.BtnSelEntity.TabIndex = 2
        '
        'LstXrecord
        '
        Me.LstXrecord.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstXrecord.FormattingEnabled = True
        Me.LstXrecord.Location = New System.Drawing.Point(8, 36)
        Me.LstXrecord.Name = "LstXrecord"
        Me.LstXrecord.Size = New System.Drawing.Size(266, 238)
        Me.LstXrecord.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(208, 282)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        '
        'CFXrecord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(282, 315)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.LstXrecord)
        Me.Controls.Add(Me.BtnSelEntity)
        Me.Controls.Add(Me.LstDic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFXrecord"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Liste XRecords"
        CType(Me.LstDic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstDic As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents BtnSelEntity As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LstXrecord As System.Windows.Forms.ListBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class
End Namespace
