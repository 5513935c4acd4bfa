<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcLayerIsolDlg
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
        Dim UltraListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("Groupe 1", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem(Nothing, Nothing)}, Nothing)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Désignation")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcLayerIsolDlg))
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer le Filtre selon la liste", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sauvegarder les valeurs et Fermer", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Exclure les références externes dans l'isolation des calques", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Inverse le sens Activé/Désactivé", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Acualise la liste", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Me.LwGroupe = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.Ds_AcLyIsol = New TelreNex.DsAcLyIsol()
        Me.BdsGroupIsol = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnAppliquerFiltre = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.CkLyXref = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CkInverse = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.LwGroupe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcLyIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsGroupIsol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkLyXref, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkInverse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LwGroupe
        '
        Me.LwGroupe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        UltraListViewItem1.Key = "1"
        Me.LwGroupe.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {UltraListViewItem1})
        Me.LwGroupe.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.LwGroupe.ItemSettings.DefaultImage = My.Resources.Resources.LayerOFF16
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.LwGroupe.ItemSettings.SelectedAppearance = Appearance1
        Me.LwGroupe.Location = New System.Drawing.Point(12, 54)
        Me.LwGroupe.MainColumn.AllowMoving = Infragistics.Win.DefaultableBoolean.[False]
        Me.LwGroupe.MainColumn.AllowSizing = Infragistics.Win.DefaultableBoolean.[False]
        Me.LwGroupe.MainColumn.AllowSorting = Infragistics.Win.DefaultableBoolean.[True]
        Me.LwGroupe.MainColumn.DataType = GetType(String)
        Me.LwGroupe.MainColumn.Key = "Groupe"
        Me.LwGroupe.MainColumn.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
        Me.LwGroupe.MainColumn.Text = "Groupe"
        Me.LwGroupe.MainColumn.Width = 100
        Me.LwGroupe.Name = "LwGroupe"
        Me.LwGroupe.Size = New System.Drawing.Size(364, 164)
        UltraListViewSubItemColumn1.Key = "Désignation"
        Me.LwGroupe.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1})
        Me.LwGroupe.TabIndex = 0
        Me.LwGroupe.Text = "Groupe"
        Me.LwGroupe.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.LwGroupe.ViewSettingsDetails.AllowColumnMoving = False
        Me.LwGroupe.ViewSettingsDetails.AllowColumnSizing = False
        Me.LwGroupe.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.HeadersAndItems
        Me.LwGroupe.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.LwGroupe.ViewSettingsDetails.FullRowSelect = True
        Me.LwGroupe.ViewSettingsList.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        '
        'Ds_AcLyIsol
        '
        Me.Ds_AcLyIsol.DataSetName = "DsAcLyIsol"
        Me.Ds_AcLyIsol.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BdsGroupIsol
        '
        Me.BdsGroupIsol.DataMember = "LyIsol_GroupeName"
        Me.BdsGroupIsol.DataSource = Me.Ds_AcLyIsol
        '
        'BtnAppliquerFiltre
        '
        Me.BtnAppliquerFiltre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnAppliquerFiltre.Appearance = Appearance2
        Me.BtnAppliquerFiltre.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnAppliquerFiltre.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnAppliquerFiltre.Enabled = False
        Me.BtnAppliquerFiltre.Location = New System.Drawing.Point(114, 224)
        Me.BtnAppliquerFiltre.Name = "BtnAppliquerFiltre"
        Me.BtnAppliquerFiltre.Size = New System.Drawing.Size(160, 32)
        Me.BtnAppliquerFiltre.TabIndex = 3
        Me.BtnAppliquerFiltre.Text = "Appliquer le &Filtre"
        UltraToolTipInfo1.ToolTipText = "Appliquer le Filtre selon la liste"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAppliquerFiltre, UltraToolTipInfo1)
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(280, 224)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "O&k"
        UltraToolTipInfo2.ToolTipText = "Sauvegarder les valeurs et Fermer"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo2)
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 224)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 2
        Me.BtnAnnuler.Text = "&Annuler"
        UltraToolTipInfo3.ToolTipText = "Annuler"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo3)
        '
        'CkLyXref
        '
        Me.CkLyXref.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkLyXref.Location = New System.Drawing.Point(12, 12)
        Me.CkLyXref.Name = "CkLyXref"
        Me.CkLyXref.Size = New System.Drawing.Size(317, 15)
        Me.CkLyXref.TabIndex = 4
        Me.CkLyXref.Text = "Exclure les références externes dans l'isolation de Calques"
        UltraToolTipInfo4.ToolTipText = "Exclure les références externes dans l'isolation des calques"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.CkLyXref, UltraToolTipInfo4)
        '
        'CkInverse
        '
        Me.CkInverse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkInverse.Location = New System.Drawing.Point(12, 33)
        Me.CkInverse.Name = "CkInverse"
        Me.CkInverse.Size = New System.Drawing.Size(317, 15)
        Me.CkInverse.TabIndex = 5
        Me.CkInverse.Text = "Inverse le sens Activé/Désactivé"
        UltraToolTipInfo5.ToolTipText = "Inverse le sens Activé/Désactivé"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.CkInverse, UltraToolTipInfo5)
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = My.Resources.Resources.Refresh
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnRefresh.Appearance = Appearance8
        Me.BtnRefresh.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.BtnRefresh.Location = New System.Drawing.Point(335, 12)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(41, 36)
        Me.BtnRefresh.TabIndex = 6
        UltraToolTipInfo6.ToolTipText = "Acualise la liste"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnRefresh, UltraToolTipInfo6)
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'CFAcLayerIsolDlg
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(392, 271)
        Me.Controls.Add(Me.BtnRefresh)
        Me.Controls.Add(Me.CkInverse)
        Me.Controls.Add(Me.CkLyXref)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnAppliquerFiltre)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.LwGroupe)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 800)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "CFAcLayerIsolDlg"
        Me.ShowIcon = False
        Me.Text = "CadNormes - Isolation de groupes de Calques"
        CType(Me.LwGroupe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcLyIsol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsGroupIsol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkLyXref, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkInverse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LwGroupe As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents Ds_AcLyIsol As TelreNex.DsAcLyIsol
    Friend WithEvents BdsGroupIsol As System.Windows.Forms.BindingSource
    Friend WithEvents BtnAppliquerFiltre As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CkLyXref As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CkInverse As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
End Class
