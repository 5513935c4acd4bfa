<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFInsDlgMateriel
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
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Spécifiez le nom du Matériel", Infragistics.Win.ToolTipImage.Default, "Matériel :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("FolderPath")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFInsDlgMateriel))
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Dossier racine du Matériel", Infragistics.Win.ToolTipImage.Default, "Dossier :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Spécifiez le nom du Calque lors de l'insertion du symbole", Infragistics.Win.ToolTipImage.Default, "Calque : ", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Cochez la case si ce matériel est destiné à être souder (par exemple matériel GEB" & _
        "ERIT PE)", Infragistics.Win.ToolTipImage.Default, "Matériel à souder", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Spécifiez le Lien Internet du Matériel", Infragistics.Win.ToolTipImage.Default, "Matériel :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.ChpMateriel = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChpFolderPath = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblMatériel = New Infragistics.Win.Misc.UltraLabel()
        Me.LblFolderPath = New Infragistics.Win.Misc.UltraLabel()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.CbLayers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblLayerName = New Infragistics.Win.Misc.UltraLabel()
        Me.CkIsSoudure = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.ChpURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblURL = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.ChpMateriel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFolderPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkIsSoudure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpURL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(3, 3)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(88, 28)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "Annuler"
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(343, 3)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(88, 28)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "Ok"
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChpMateriel
        '
        Me.ChpMateriel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpMateriel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ChpMateriel.Location = New System.Drawing.Point(111, 7)
        Me.ChpMateriel.Name = "ChpMateriel"
        Me.ChpMateriel.Size = New System.Drawing.Size(316, 21)
        Me.ChpMateriel.TabIndex = 3
        UltraToolTipInfo1.ToolTipText = "Spécifiez le nom du Matériel"
        UltraToolTipInfo1.ToolTipTitle = "Matériel :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpMateriel, UltraToolTipInfo1)
        '
        'ChpFolderPath
        '
        Me.ChpFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.Gainsboro
        Appearance2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChpFolderPath.Appearance = Appearance2
        Me.ChpFolderPath.BackColor = System.Drawing.Color.Gainsboro
        Appearance3.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton1.Appearance = Appearance3
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        EditorButton1.Key = "FolderPath"
        EditorButton1.Text = ""
        EditorButton1.Width = 21
        Me.ChpFolderPath.ButtonsRight.Add(EditorButton1)
        Me.ChpFolderPath.ImageTransparentColor = System.Drawing.Color.Silver
        Me.ChpFolderPath.Location = New System.Drawing.Point(111, 34)
        Me.ChpFolderPath.Name = "ChpFolderPath"
        Me.ChpFolderPath.ReadOnly = True
        Me.ChpFolderPath.Size = New System.Drawing.Size(316, 21)
        Me.ChpFolderPath.TabIndex = 5
        UltraToolTipInfo2.ToolTipText = "Dossier racine du Matériel"
        UltraToolTipInfo2.ToolTipTitle = "Dossier :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpFolderPath, UltraToolTipInfo2)
        '
        'LblMatériel
        '
        Appearance4.TextVAlignAsString = "Middle"
        Me.LblMatériel.Appearance = Appearance4
        Me.LblMatériel.Location = New System.Drawing.Point(10, 10)
        Me.LblMatériel.Name = "LblMatériel"
        Me.LblMatériel.Size = New System.Drawing.Size(95, 18)
        Me.LblMatériel.TabIndex = 2
        Me.LblMatériel.Text = "Matériel"
        '
        'LblFolderPath
        '
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblFolderPath.Appearance = Appearance5
        Me.LblFolderPath.Location = New System.Drawing.Point(10, 34)
        Me.LblFolderPath.Name = "LblFolderPath"
        Me.LblFolderPath.Size = New System.Drawing.Size(91, 18)
        Me.LblFolderPath.TabIndex = 4
        Me.LblFolderPath.Text = "Dossier"
        '
        'CbLayers
        '
        Me.CbLayers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbLayers.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.CbLayers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CbLayers.HideSelection = False
        Me.CbLayers.ImageTransparentColor = System.Drawing.Color.Gray
        Me.CbLayers.Location = New System.Drawing.Point(111, 61)
        Me.CbLayers.MaxDropDownItems = 30
        Me.CbLayers.Name = "CbLayers"
        Me.CbLayers.Nullable = False
        Me.CbLayers.NullText = "0"
        Me.CbLayers.Size = New System.Drawing.Size(316, 21)
        Me.CbLayers.TabIndex = 7
        Me.CbLayers.Text = "0"
        UltraToolTipInfo3.ToolTipText = "Spécifiez le nom du Calque lors de l'insertion du symbole"
        UltraToolTipInfo3.ToolTipTitle = "Calque : "
        Me.UltraToolTipManager1.SetUltraToolTip(Me.CbLayers, UltraToolTipInfo3)
        '
        'LblLayerName
        '
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblLayerName.Appearance = Appearance6
        Me.LblLayerName.Location = New System.Drawing.Point(10, 61)
        Me.LblLayerName.Name = "LblLayerName"
        Me.LblLayerName.Size = New System.Drawing.Size(91, 18)
        Me.LblLayerName.TabIndex = 6
        Me.LblLayerName.Text = "Calque d'insertion"
        '
        'CkIsSoudure
        '
        Me.CkIsSoudure.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkIsSoudure.Location = New System.Drawing.Point(111, 88)
        Me.CkIsSoudure.Name = "CkIsSoudure"
        Me.CkIsSoudure.Size = New System.Drawing.Size(316, 20)
        Me.CkIsSoudure.TabIndex = 8
        Me.CkIsSoudure.Text = "Matériel à souder"
        UltraToolTipInfo4.ToolTipText = "Cochez la case si ce matériel est destiné à être souder (par exemple matériel GEB" & _
            "ERIT PE)"
        UltraToolTipInfo4.ToolTipTitle = "Matériel à souder"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.CkIsSoudure, UltraToolTipInfo4)
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'ChpURL
        '
        Me.ChpURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpURL.Location = New System.Drawing.Point(111, 116)
        Me.ChpURL.Name = "ChpURL"
        Me.ChpURL.Size = New System.Drawing.Size(316, 21)
        Me.ChpURL.TabIndex = 10
        UltraToolTipInfo5.ToolTipText = "Spécifiez le Lien Internet du Matériel"
        UltraToolTipInfo5.ToolTipTitle = "Matériel :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpURL, UltraToolTipInfo5)
        '
        'LblURL
        '
        Appearance1.TextVAlignAsString = "Middle"
        Me.LblURL.Appearance = Appearance1
        Me.LblURL.Location = New System.Drawing.Point(10, 118)
        Me.LblURL.Name = "LblURL"
        Me.LblURL.Size = New System.Drawing.Size(91, 18)
        Me.LblURL.TabIndex = 9
        Me.LblURL.Text = "Lien Internet"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ChpMateriel)
        Me.Panel1.Controls.Add(Me.ChpURL)
        Me.Panel1.Controls.Add(Me.ChpFolderPath)
        Me.Panel1.Controls.Add(Me.LblURL)
        Me.Panel1.Controls.Add(Me.LblMatériel)
        Me.Panel1.Controls.Add(Me.CkIsSoudure)
        Me.Panel1.Controls.Add(Me.LblFolderPath)
        Me.Panel1.Controls.Add(Me.LblLayerName)
        Me.Panel1.Controls.Add(Me.CbLayers)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(434, 142)
        Me.Panel1.TabIndex = 11
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnAnnuler)
        Me.Panel2.Controls.Add(Me.BtnOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 145)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(434, 36)
        Me.Panel2.TabIndex = 12
        '
        'CFInsDlgMateriel
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(434, 181)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MaximumSize = New System.Drawing.Size(700, 220)
        Me.MinimumSize = New System.Drawing.Size(450, 220)
        Me.Name = "CFInsDlgMateriel"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CFInsDlgMatériel"
        CType(Me.ChpMateriel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpFolderPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkIsSoudure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpURL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpMateriel As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChpFolderPath As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblMatériel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblFolderPath As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CbLayers As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblLayerName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CkIsSoudure As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents LblURL As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
