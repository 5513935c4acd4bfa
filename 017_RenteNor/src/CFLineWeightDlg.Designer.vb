<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFLineWeightDlg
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
        Dim UltraListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem(" Par_défaut", Nothing, Nothing)
        Me.BtnAnnuler = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.LwLineWeigth = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.LblTitle = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.LwLineWeigth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 330)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(92, 24)
        Me.BtnAnnuler.TabIndex = 13
        Me.BtnAnnuler.Text = "Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnOk.Location = New System.Drawing.Point(198, 330)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(92, 24)
        Me.BtnOk.TabIndex = 12
        Me.BtnOk.Text = "Ok"
        '
        'LwLineWeigth
        '
        Me.LwLineWeigth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LwLineWeigth.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraListViewItem1.Key = " Par_défaut"
        Me.LwLineWeigth.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem1})
        Me.LwLineWeigth.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.LwLineWeigth.Location = New System.Drawing.Point(12, 35)
        Me.LwLineWeigth.Name = "LwLineWeigth"
        Me.LwLineWeigth.Size = New System.Drawing.Size(278, 280)
        Me.LwLineWeigth.TabIndex = 14
        Me.LwLineWeigth.Text = "UltraListView1"
        Me.LwLineWeigth.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LwLineWeigth.ViewSettingsDetails.ImageSize = New System.Drawing.Size(128, 16)
        Me.LwLineWeigth.ViewSettingsList.ImageSize = New System.Drawing.Size(128, 16)
        Me.LwLineWeigth.ViewSettingsList.MultiColumn = False
        '
        'LblTitle
        '
        Me.LblTitle.Location = New System.Drawing.Point(12, 12)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(220, 17)
        Me.LblTitle.TabIndex = 15
        Me.LblTitle.Text = "Epaisseur de ligne :"
        '
        'CFLineWeightDlg
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(302, 366)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.LwLineWeigth)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFLineWeightDlg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Epaisseur de ligne"
        Me.TopMost = True
        CType(Me.LwLineWeigth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents LwLineWeigth As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents LblTitle As Infragistics.Win.Misc.UltraLabel
End Class
