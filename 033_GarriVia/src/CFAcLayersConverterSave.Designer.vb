<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcLayersConverterSave
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcLayersConverterSave))
        Me.LblModelName = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.ChpModelName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.OptSaveItem = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.GrpModel = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        CType(Me.ChpModelName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptSaveItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpModel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpModel.SuspendLayout()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblModelName
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblModelName.Appearance = Appearance1
        Me.LblModelName.Location = New System.Drawing.Point(7, 25)
        Me.LblModelName.Name = "LblModelName"
        Me.LblModelName.Size = New System.Drawing.Size(95, 20)
        Me.LblModelName.TabIndex = 6
        Me.LblModelName.Text = "Nom du Modèle"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 182)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(95, 30)
        Me.BtnAnnuler.TabIndex = 10
        Me.BtnAnnuler.TabStop = False
        Me.BtnAnnuler.Text = "Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(482, 182)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(95, 30)
        Me.BtnOk.TabIndex = 11
        Me.BtnOk.Text = "Ok"
        '
        'ChpModelName
        '
        Me.ChpModelName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpModelName.Location = New System.Drawing.Point(108, 25)
        Me.ChpModelName.Name = "ChpModelName"
        Me.ChpModelName.ReadOnly = True
        Me.ChpModelName.Size = New System.Drawing.Size(454, 21)
        Me.ChpModelName.TabIndex = 12
        '
        'ChpDescription
        '
        Me.ChpDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDescription.Location = New System.Drawing.Point(108, 52)
        Me.ChpDescription.Name = "ChpDescription"
        Me.ChpDescription.ReadOnly = True
        Me.ChpDescription.Size = New System.Drawing.Size(454, 21)
        Me.ChpDescription.TabIndex = 14
        '
        'LblDescription
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblDescription.Appearance = Appearance2
        Me.LblDescription.Location = New System.Drawing.Point(7, 51)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(95, 20)
        Me.LblDescription.TabIndex = 13
        Me.LblDescription.Text = "Description"
        '
        'OptSaveItem
        '
        Me.OptSaveItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.OptSaveItem.Appearance = Appearance3
        Me.OptSaveItem.BackColor = System.Drawing.Color.Transparent
        Me.OptSaveItem.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSaveItem.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.OptSaveItem.CheckedIndex = 0
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.OptSaveItem.ItemAppearance = Appearance4
        Me.OptSaveItem.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Tous les Modèles"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Modèle en cours"
        Me.OptSaveItem.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.OptSaveItem.ItemSpacingVertical = 5
        Me.OptSaveItem.Location = New System.Drawing.Point(7, 25)
        Me.OptSaveItem.Name = "OptSaveItem"
        Me.OptSaveItem.Size = New System.Drawing.Size(555, 49)
        Me.OptSaveItem.TabIndex = 15
        Me.OptSaveItem.Text = "Tous les Modèles"
        '
        'GrpModel
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.GrpModel.ContentAreaAppearance = Appearance5
        Me.GrpModel.Controls.Add(Me.LblModelName)
        Me.GrpModel.Controls.Add(Me.ChpDescription)
        Me.GrpModel.Controls.Add(Me.ChpModelName)
        Me.GrpModel.Controls.Add(Me.LblDescription)
        Appearance6.BackColor = System.Drawing.Color.Silver
        Appearance6.BackColor2 = System.Drawing.Color.Gray
        Appearance6.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpModel.HeaderAppearance = Appearance6
        Me.GrpModel.Location = New System.Drawing.Point(5, 5)
        Me.GrpModel.Name = "GrpModel"
        Me.GrpModel.Size = New System.Drawing.Size(572, 83)
        Me.GrpModel.TabIndex = 16
        Me.GrpModel.Text = "Nom du Modèle en cours"
        Me.GrpModel.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'GrpOptions
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.ContentAreaAppearance = Appearance7
        Me.GrpOptions.Controls.Add(Me.OptSaveItem)
        Appearance8.BackColor = System.Drawing.Color.Silver
        Appearance8.BackColor2 = System.Drawing.Color.Gray
        Appearance8.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Me.GrpOptions.HeaderAppearance = Appearance8
        Me.GrpOptions.Location = New System.Drawing.Point(5, 94)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(572, 82)
        Me.GrpOptions.TabIndex = 17
        Me.GrpOptions.Text = "Options de sauvegarde"
        Me.GrpOptions.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'CFAcLayersConverterSave
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(584, 217)
        Me.Controls.Add(Me.GrpOptions)
        Me.Controls.Add(Me.GrpModel)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(600, 400)
        Me.MinimumSize = New System.Drawing.Size(400, 135)
        Me.Name = "CFAcLayersConverterSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Sauvegarde les données dans un fichier"
        Me.TopMost = True
        CType(Me.ChpModelName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptSaveItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpModel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpModel.ResumeLayout(False)
        Me.GrpModel.PerformLayout()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblModelName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpModelName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptSaveItem As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents GrpModel As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
End Class
